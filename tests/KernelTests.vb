Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms
Imports TeamKernel
Imports TeamKernel.Geometrie2D

' Tests für TeamKernel (Geometrie, Spline, TeamTools) und TeamControlsV2 (Zeichnen)
Public Class KernelTests

    <Fact>
    Public Sub GeradenSchnittpunkt_SchneidetUndParallel()
        Dim v As New Vektor2D(9, 9)
        ' The diagonals of the square (0,0)–(4,4) cross at (2,2); v starts at (9,9), so the check
        ' proves the call overwrote it.
        Assert.True(GeradenSchnittpunkt(New Gerade2D(0, 0, 4, 4), New Gerade2D(0, 4, 4, 0), v))
        Assert.Equal(2.0, v.x, 9) : Assert.Equal(2.0, v.y, 9)
        ' Parallele Geraden: kein Schnitt, Nullvektor
        Assert.False(GeradenSchnittpunkt(New Gerade2D(0, 0, 1, 1), New Gerade2D(0, 1, 1, 2), v))
        ' Both lines have slope 1 and lie one unit apart, so the call returns False and resets v
        ' to the null vector.
        Assert.True(v.IsNull)
    End Sub

    <Fact>
    Public Sub GeradeParameterForm_LiefertRichtungUndAufpunkt()
        ' y = 2x + 3: Richtung (1, 2), Aufpunkt auf der y-Achse (0, 3)
        Dim p, q As Vektor2D
        Assert.True(Gerade2D.ParameterForm(New Gerade2D(2.0, 3.0), p, q))
        Assert.Equal(1.0, p.x, 9) : Assert.Equal(2.0, p.y, 9)
        Assert.Equal(0.0, q.x, 9) : Assert.Equal(3.0, q.y, 9)
    End Sub

    <Fact>
    Public Sub EllipsenSektorStauchen_SeitenSchneidenSichAusserhalbInnenkreis()
        ' Viertelsektor ohne Loch: die eingerückten Seiten schneiden sich nahe der Mitte, beide Innenecken fallen darauf
        Dim es As New EllipsenSektor(New Vektor2D(0, 0), 0, 90, 100, 100, 0)
        ' The two sides of the quarter sector lie on the x and y axes; moved inward by 10 they
        ' become x = 10 and y = 10, which meet at (10,10).
        Dim r As EllipsenSektor = EllipsenSektorStauchen(es, 0, 0, 10)
        Assert.Equal(10.0, r.StartInnenpunkt.x, 6) : Assert.Equal(10.0, r.StartInnenpunkt.y, 6)
        Assert.True(r.StartInnenpunkt = r.EndInnenpunkt)
        ' The outer corner keeps the full radius of 100.
        Assert.Equal(100.0, r.StartAussenpunkt.Betrag, 6)
    End Sub

    <Fact>
    Public Sub Spline_InterpoliertGeradeUndKnoten()
        Dim sp As New clsSpline(New Double() {0, 1, 2, 3}, New Double() {0, 2, 4, 6})
        Assert.True(sp.Valid)
        ' The knots lie on y = 2x, so the value at 1.5 must be 3.
        Assert.Equal(3.0, sp.CalcY(1.5, 1), 6)
        Dim x(), y() As Double
        Assert.True(sp.Interpolation_Y2X(x, y))
        Assert.Equal(61, y.Length)
        ' 61 samples over 0..3 give a step of 0.05, so index 30 falls on 1.5 and index 40 on 2.0.
        Assert.Equal(2.0, x(40), 9) : Assert.Equal(1.5, x(30), 6)
        ' Polardiagramm mit 0 kn beim ersten Winkel: wiederholter Punkt (0, 0), Kurve ohne NaN
        sp = New clsSpline(New Double() {0, 0, 3, 0}, New Double() {0, 0, 4, -5})
        Assert.True(sp.Interpolation_Y2X(x, y))
        ' The sample at index 10 must be exactly 0, not NaN, despite the repeated knot.
        Assert.Equal(0.0, x(10), 9)
    End Sub

    <Fact>
    Public Sub Farbe_RotBleibtBeimAbdunkelnRot()
        ' Punktfarbe im Polardiagramm: Farbton 0 darf nicht zu 360 (Magenta) werden
        Dim col As Color = TeamTools.Color_Abdunkeln(TeamTools.Color_SaettigungPlus(Color.IndianRed, 20), 50)
        ' R = 155 with G = B = 58 keeps hue 0, a darkened red.
        Assert.Equal(Color.FromArgb(155, 58, 58).ToArgb(), col.ToArgb())
    End Sub

    <Fact>
    Public Sub NMEA_PositionInDeutscherKultur()
        Dim alt As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            ' de-DE uses a comma as decimal separator; the expected strings need a point whatever
            ' the culture is.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
            ' 48.5° is 48° 30.0000'; -8.25° turns into W with the degrees padded to three digits
            ' and 15.0000 minutes.
            Assert.Equal("N4830.0000", TeamTools.DoubleToNMEABreite(48.5))
            Assert.Equal("W00815.0000", TeamTools.DoubleToNMEALaenge(-8.25))
        Finally
            ' Restores the thread culture even if an assertion fails, so later tests run under the
            ' culture they expect.
            Thread.CurrentThread.CurrentCulture = alt
        End Try
    End Sub

    <Fact>
    Public Sub Zeitzonen_HinUndZurueck()
        Dim utc As New Date(2010, 6, 1, 1, 0, 0)
        Dim mesz As Date = TeamTools.UTCToDatesetting(utc, TeamTools.enumTimezone.MESZ)
        ' MESZ is UTC+2, so 01:00 UTC becomes 03:00.
        Assert.Equal(3, mesz.Hour)
        Assert.Equal(utc, TeamTools.DatesettingToUTC(mesz, TeamTools.enumTimezone.MESZ))
    End Sub

    <Fact>
    Public Sub Einheiten_KnotenBeaufortKilometer()
        Assert.Equal("1-2", TeamTools.Convert_Kn2Bft(3))
        Assert.Equal(3.0!, TeamTools.Convert_MS2Bft(5))
        ' 10 m/s × 3600 / 1852 ≈ 19.438 kn.
        Assert.Equal(19.438, TeamTools.Convert_ms2kn(10), 2)
        ' A round trip km → sm → km of 1 must come back to 1 within four decimals.
        Assert.Equal(1.0!, TeamTools.Convert_km2sm(TeamTools.Convert_sm2km(1)), 4)
    End Sub

    <Fact>
    Public Sub DBTimestamp_RundreiseUndFehlerwert()
        Dim d As New Date(2011, 12, 31, 23, 59, 58)
        ' Timestamps are written as yyyyMMddHHmmss.
        Assert.Equal("20111231235958", TeamTools.DateToDBTimestamp(d))
        Assert.Equal(d, TeamTools.DBTimestampToDate(TeamTools.DateToDBTimestamp(d)))
        ' A string too short to parse gives the fallback date 1 January 2000.
        Assert.Equal(New Date(2000, 1, 1), TeamTools.DBTimestampToDate("2011"))
    End Sub

    <Fact>
    Public Sub Panel_T_RandUndGroupBox_T_Ueberschrift()
        Using p As New TeamControls_V2.Panel_T With {.Size = New Size(40, 30), .BackColor = Color.White, .BorderColor = Color.Red, .BorderStyle = BorderStyle.FixedSingle}
            Using bmp As New Bitmap(40, 30)
                p.DrawToBitmap(bmp, New Rectangle(0, 0, 40, 30))
                ' The pixel in the middle of the left edge must carry the red border colour.
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(0, 15).ToArgb())
            End Using
        End Using
        Using gb As New TeamControls_V2.GroupBox_T With {.Size = New Size(120, 60), .BackColor = Color.White, .ForeColor = Color.Black, .Text = "Wind", .TextAlign = ContentAlignment.TopLeft}
            Using bmp As New Bitmap(120, 60)
                gb.DrawToBitmap(bmp, New Rectangle(0, 0, 120, 60))
                ' Die Überschrift steht über dem Rahmen, rechts der Ecke
                Dim blnText As Boolean = False
                For x As Integer = 10 To 60
                    ' Searches the band of one font height at the top, from x = 10 to 60, for any
                    ' dark pixel; on a white background that can only be the black heading text.
                    For y As Integer = 0 To gb.Font.Height - 1
                        If bmp.GetPixel(x, y).R < 128 Then blnText = True
                    Next
                Next
                Assert.True(blnText)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MultipleCirleButton_GesperrterSektorWirdGesperrtGezeichnet()
        Using b As New TeamControls_V2.MultipleCirleButton With {.Size = New Size(100, 100)}
            Dim aNormal As Integer() = Bild(b)
            ' Ein freigegebener Sektor sieht aus wie vorher, ein gesperrter anders
            b.SectorEnabled(1) = True
            ' An enabled sector must draw exactly like the default state, pixel for pixel.
            Assert.Equal(aNormal, Bild(b))
            b.SectorEnabled(1) = False
            Assert.NotEqual(aNormal, Bild(b))
        End Using
    End Sub

    Private Shared Function Bild(ByVal ctl As Control) As Integer()
        Using bmp As New Bitmap(ctl.Width, ctl.Height)
            ctl.DrawToBitmap(bmp, New Rectangle(0, 0, ctl.Width, ctl.Height))
            ' Flattens the image column by column (x outside, y inside) into ARGB values, so two
            ' renderings can be compared with Assert.Equal.
            Return (From x In Enumerable.Range(0, ctl.Width) From y In Enumerable.Range(0, ctl.Height) Select bmp.GetPixel(x, y).ToArgb()).ToArray()
        End Using
    End Function

End Class
