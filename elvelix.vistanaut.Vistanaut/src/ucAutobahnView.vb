' Draws the ship's route in a ship-relative view: the ship sits at the bottom centre of panBild,
' waypoints are placed by distance and by bearing relative to the course over ground, and a red
' line shows the steering correction course. NewData stores position, route, course and
' correction, then CalcScale must run before CreatePixRoute because the latter needs sngPixProSM.
' The resulting pixel points are cached in apntRoute and pntKurs and drawn in panBild_Paint. The
' same scale-then-points sequence reruns when the scale unit changes through the plus/minus
' buttons or panBild is resized, with blnValid gating drawing. pan_SizeChanged scales the label
' fonts and gives panBild the space above them.
Partial Public Class ucAutobahnView

#Region "Public Declarations"

#End Region

#Region "Private Declarations"
    ''' <summary>
    ''' Set only by the two NewData overloads; Paint and panBild_SizeChanged check it before using
    ''' the cached pixel data.
    ''' </summary>
    Private blnValid As Boolean = False
    Private oGeoSchiff As VistaCore.cGeoPos
    Private oRoute As ChartEngine.cRoute_map
    Private sngKueg As Single
    Private dblSKK As Double

    Private Const cintFaktorGeoToPix As Integer = 1000
    Private Const csngScalaUnitSMMin As Single = 1 / 4
    Private Const csngScalaUnitSMMax As Single = 10
    Private Const csngScalaUnitSMStep As Single = 1 / 4
    Private Const cintUnitsCount As Integer = 4

    ''' <summary>
    ''' Sea miles per scale tick, held between 1/4 and 10 by ScalaUnitSM; eight units
    ''' (cintUnitsCount * 2) are fitted to the panel width.
    ''' </summary>
    Private sngScalaUnitSM As Single = csngScalaUnitSMMin
    Private sngPixProSM As Single
    Private sngScalFaktor As Single = 1

    Private rect As Rectangle
    Private pntKurs As Point
    ''' <summary>
    ''' One pixel point per waypoint at the same index as oRoute.Wegpunkt, so AnsteuernWegpunkt
    ''' indexes it directly.
    ''' </summary>
    Private apntRoute() As Point
    ''' <summary>
    ''' Fonts last handed to the labels, kept so the next resize can dispose them.
    ''' </summary>
    Private fontSKKAktuell As Font
    Private fontSKKTitelAktuell As Font

#End Region

#Region "Public Sub"
    Public Sub NewData(ByVal oGeoSchiffInit As VistaCore.cGeoPos, ByVal oRouteInit As ChartEngine.cRoute_map, ByVal sngKuegInit As Single, ByVal dblSKKInit As Double)
        ' Pointer für Daten kopieren

        Try
            sngKueg = sngKuegInit
            dblSKK = dblSKKInit
            oRoute = oRouteInit
            oGeoSchiff = oGeoSchiffInit
            CalcScale()
            CreatePixRoute()
            blnValid = True
            ' A positive correction selects the SB text, zero or negative the BB text; only the
            ' magnitude follows, e.g. -12 gives the BB text plus "12.0 °".
            If dblSKK > 0 Then
                lblSKK.Text = My.Resources.SteuerungsKorrektur_SB
            Else
                lblSKK.Text = My.Resources.SteuerungsKorrektur_BB
            End If
            lblSKK.Text &= " " & Math.Abs(dblSKKInit).ToString("0.0 °")
            ' Pic neu zeichnen
            panBild.Invalidate()
            lblStatus.Visible = False

        Catch ex As Exception
            TeamKernel.AppError.Message(ex, True)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the cached points but clears the flag, so the next paint leaves panBild empty while
    ''' lblStatus is shown.
    ''' </summary>
    Public Sub NewData()
        ' Kein Steuern erforderlich
        blnValid = False
        lblStatus.Visible = True
    End Sub
#End Region

#Region "Private Sub"

    Private Sub CalcScale()
        ' Berechnund der PixRelation aus (rect) und (sngScalaUnitSM)
        Dim oGeoTemp As VistaCore.cGeoPos

        Try
            ' Wiviele Sm passen in ein Ausgabefeld ?
            oGeoTemp = oGeoSchiff.Add_Sm(-(sngScalaUnitSM * cintUnitsCount), 0)
            ' The geo-to-pixel distance of the offset position cancels out, so sngPixProSM ends up
            ' as rect.Width / (sngScalaUnitSM * 8), as long as that distance is not zero; e.g.
            ' width 400 and unit 0.25 give 8 units = 2 sm and 200 pixels per sm.
            sngScalFaktor = rect.Width / (Math.Abs(GeoPosToPix(oGeoSchiff).X - GeoPosToPix(oGeoTemp).X) / (sngScalaUnitSM * cintUnitsCount) * (sngScalaUnitSM * cintUnitsCount * 2))
            ' Pixels pro Sm
            sngPixProSM = (Math.Abs(GeoPosToPix(oGeoSchiff).X - GeoPosToPix(oGeoTemp).X)) / (sngScalaUnitSM * cintUnitsCount) * sngScalFaktor
        Catch ex As Exception
            TeamKernel.AppError.Message(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' Turns each waypoint into a panel point around the ship at bottom centre, then finds where
    ''' the course line ends; needs sngPixProSM from CalcScale and rect.
    ''' </summary>
    Private Sub CreatePixRoute()
        Dim i As Integer
        Dim sngDist As Single
        Dim sngRwk As Single
        Dim linSchiff As TeamKernel.Geometrie2D.Gerade2D
        Dim linKurs As TeamKernel.Geometrie2D.Gerade2D
        Dim vecSchnitt As New TeamKernel.Geometrie2D.Vektor2D

        Try
            ReDim apntRoute(oRoute.AnzahlWegpunkte - 1)
            For i = 0 To oRoute.AnzahlWegpunkte - 1
                sngDist = oGeoSchiff.Distanz_Sm(oRoute.Wegpunkt(i).Position)
                ' Waypoint bearing minus course over ground, lifted by 360 so the difference does
                ' not go negative before Winkel_von_RWK, then converted to radians for Cos and
                ' Sin.
                sngRwk = TeamKernel.TeamTools.GradToRad(VistaCore.cGeoPos.Winkel_von_RWK(oGeoSchiff.Rwk(oRoute.Wegpunkt(i).Position) - sngKueg + 360))
                ' X grows to the right of centre and Y is measured upward from the bottom edge;
                ' e.g. 1 sm at sngRwk = pi/2 with 200 pixels per sm lands at (Width/2,
                ' Height-200). Results are rounded to whole pixels by Point.
                apntRoute(i).X = rect.Width / 2 + sngDist * Math.Cos(sngRwk) * sngPixProSM
                apntRoute(i).Y = rect.Height - sngDist * Math.Sin(sngRwk) * sngPixProSM
            Next i

            ' Kurs-Linie
            sngRwk = TeamKernel.TeamTools.GradToRad(VistaCore.cGeoPos.Winkel_von_RWK(dblSKK))
            ' The course line length is fixed at csngScalaUnitSMMax sea miles whatever scale unit
            ' is shown.
            sngDist = csngScalaUnitSMMax
            pntKurs.X = rect.Width / 2 + sngDist * Math.Cos(sngRwk) * sngPixProSM
            pntKurs.Y = rect.Height - sngDist * Math.Sin(sngRwk) * sngPixProSM


            ' Durchschnott zwischen Kurslinie und Route berechnen
            If oRoute.AnsteuernWegpunkt > 0 And oRoute.AnsteuernWegpunkt < oRoute.AnzahlWegpunkte Then
                i = oRoute.AnsteuernWegpunkt
                linSchiff = New TeamKernel.Geometrie2D.Gerade2D(New TeamKernel.Geometrie2D.Vektor2D(rect.Width / 2, rect.Height), New TeamKernel.Geometrie2D.Vektor2D(pntKurs.X, pntKurs.Y))
                linKurs = New TeamKernel.Geometrie2D.Gerade2D(New TeamKernel.Geometrie2D.Vektor2D(apntRoute(i).X, apntRoute(i).Y), New TeamKernel.Geometrie2D.Vektor2D(apntRoute(i - 1).X, apntRoute(i - 1).Y))
                If TeamKernel.Geometrie2D.GeradenSchnittpunkt(linSchiff, linKurs, vecSchnitt) Then
                    pntKurs.X = vecSchnitt.x
                    pntKurs.Y = vecSchnitt.y
                End If
            End If

        Catch ex As Exception
            TeamKernel.AppError.Message(ex, True)
        End Try
    End Sub

    Private Property ScalaUnitSM() As Single
        ' Gleichzeitig auch eine Fehlerkorrektur
        Get
            Return sngScalaUnitSM
        End Get
        Set(ByVal Value As Single)
            Dim blnSame As Boolean

            ' Wertebereich begrenzen
            Value = Math.Max(Value, csngScalaUnitSMMin)
            Value = Math.Min(Value, csngScalaUnitSMMax)
            blnSame = (sngScalaUnitSM = Value)
            sngScalaUnitSM = Value
            ' Maps-Panel neu zeichnen
            If blnSame = False And (oGeoSchiff Is Nothing = False) And (oRoute Is Nothing = False) Then
                CalcScale()
                CreatePixRoute()
                panBild.Invalidate()
            End If

            ' Buttonstaus
            btnMPlus.Enabled = (sngScalaUnitSM + csngScalaUnitSMStep <= csngScalaUnitSMMax)
            btnMMinus.Enabled = (sngScalaUnitSM - csngScalaUnitSMStep >= csngScalaUnitSMMin)

        End Set
    End Property

    Private Function GeoPosToPix(ByVal oGeo As VistaCore.cGeoPos) As Point
        Dim pntRet As Point

        ' Only the X component is used, by CalcScale, where the factor cancels out.
        pntRet = New Point(oGeo.x * cintFaktorGeoToPix, oGeo.y * cintFaktorGeoToPix)
        Return pntRet
    End Function

    Private Sub btnMMinus_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) Handles btnMMinus.Press
        ' No bound check here; the property setter clamps and updates both buttons.
        ScalaUnitSM -= csngScalaUnitSMStep
    End Sub

    Private Sub btnMPlus_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) Handles btnMPlus.Press
        ScalaUnitSM += csngScalaUnitSMStep
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ScalaUnitSM = sngScalaUnitSM

        ' Init Labels
        lblSKK.Text = "- - - - - -"

        AddHandler panBild.SizeChanged, AddressOf panBild_SizeChanged
        AddHandler panBild.Paint, AddressOf panBild_Paint
        ' Captured once here; afterwards only panBild_SizeChanged refreshes it, and CalcScale
        ' reads it.
        rect = panBild.ClientRectangle
    End Sub

#End Region

#Region "Form Events"

    Private Sub panBild_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Ausgabefeld übernehmen und die Route neu skalieren
        rect = panBild.ClientRectangle
        ' Without valid data there is nothing to rescale; the route is rebuilt on the next
        ' NewData.
        If blnValid Then
            CalcScale()
            CreatePixRoute()
        End If
        panBild.Invalidate()
    End Sub

    Private Sub panBild_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Ohne gültige Daten bleibt das Bild leer
        If Not blnValid Or apntRoute Is Nothing Then Exit Sub
        Dim g As Graphics = e.Graphics
        Dim pntSchiff As New Point(rect.Width \ 2, rect.Height)
        Dim i As Integer
        Dim sngY As Single

        Try
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' Maßstab: ein Strich je sngScalaUnitSM vom Schiff nach oben
            For i = 1 To cintUnitsCount * 2
                sngY = rect.Height - i * sngScalaUnitSM * sngPixProSM
                g.DrawLine(Pens.Gray, 0, sngY, 8, sngY)
            Next i
            g.DrawString(My.Resources.AutobahnMass1Strich & " = " & sngScalaUnitSM.ToString("0.00") & " " & BelneNix.DKText.sm, panBild.Font, Brushes.Gray, 10, 2)

            ' Route mit der angesteuerten Teilstrecke
            If apntRoute.Length > 1 Then
                Using penRoute As New Pen(Color.Blue, 2)
                    g.DrawLines(penRoute, apntRoute)
                End Using
            End If
            ' Same bounds rule as in CreatePixRoute, checked against the cached array length.
            If oRoute.AnsteuernWegpunkt > 0 And oRoute.AnsteuernWegpunkt < apntRoute.Length Then
                Using penAktiv As New Pen(Color.Magenta, 4)
                    g.DrawLine(penAktiv, apntRoute(oRoute.AnsteuernWegpunkt - 1), apntRoute(oRoute.AnsteuernWegpunkt))
                End Using
            End If
            For Each pnt As Point In apntRoute
                g.FillEllipse(Brushes.Blue, pnt.X - 3, pnt.Y - 3, 6, 6)
            Next pnt

            ' Kurslinie und Schiff (unten in der Mitte)
            Using penKurs As New Pen(Color.Red, 2)
                g.DrawLine(penKurs, pntSchiff, pntKurs)
            End Using
            ' Triangle 12 pixels tall and 10 wide with its base on the bottom edge, pointing up
            ' along the course over ground.
            g.FillPolygon(Brushes.Black, New Point() {New Point(pntSchiff.X, pntSchiff.Y - 12), New Point(pntSchiff.X - 5, pntSchiff.Y), New Point(pntSchiff.X + 5, pntSchiff.Y)})

        Catch ex As Exception
            TeamKernel.AppError.Message(ex, True)
        End Try
    End Sub

    Private Sub pan_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pan.SizeChanged
        ' Größe und Position von Label und Box anpassen
        Dim sngResizeFac As Single

        ' Below 100 pixels the resize factor would make the fonts too small to be useful.
        If Me.Width < 100 Or Me.Height < 100 Then Exit Sub

        ' Factor relative to a 150 x 138 layout; e.g. 300 x 276 gives 2, so fonts of 24 and 26
        ' points.
        sngResizeFac = Math.Min(Me.Width / 150, Me.Height / 138)

        Try
            Dim fontSKK As New Font(lblSKK.Font.FontFamily, 12 * sngResizeFac, lblSKK.Font.Style)
            Dim fontSKKTitel As New Font(lblSKK.Font.FontFamily, 12 * sngResizeFac + 2, lblSKK.Font.Style)

            With lblSKK
                ' Labelgröße und Position einstellen
                .Font = fontSKKTitel
                ' lblSKK fills from the title label's left edge to the panel's right and sits on
                ' the bottom edge.
                .Width = pan.Width - lblSKKTitel.Left
                .Left = pan.Width - lblSKK.Width + 4
                .Height = fontSKKTitel.Size * 1.5
                .Top = pan.Height - lblSKK.Height - 1
            End With

            ' Titellabel auf die gleiche Höhe ausrichten
            With lblSKKTitel
                .Font = fontSKK
                ' Top and Height follow lblSKK so both labels share one row.
                .Top = lblSKK.Top - ((lblSKK.Height - lblSKK.Height) / 2)
                .Height = lblSKK.Height
            End With


            ' BildBox etwas verkleineru damit wir Platz haben
            panBild.Height = lblSKK.Top - 2

            ' Zuvor erzeugte Schriften freigeben; bei gleicher Größe behält ein Label die alte
            If lblSKKTitel.Font IsNot fontSKK Then fontSKK.Dispose() : fontSKK = fontSKKAktuell
            If lblSKK.Font IsNot fontSKKTitel Then fontSKKTitel.Dispose() : fontSKKTitel = fontSKKTitelAktuell
            If fontSKKAktuell IsNot Nothing AndAlso fontSKKAktuell IsNot fontSKK Then fontSKKAktuell.Dispose()
            If fontSKKTitelAktuell IsNot Nothing AndAlso fontSKKTitelAktuell IsNot fontSKKTitel Then fontSKKTitelAktuell.Dispose()
            fontSKKAktuell = fontSKK
            fontSKKTitelAktuell = fontSKKTitel

        Catch ex As Exception
            TeamKernel.AppError.Message(ex, True)
        End Try

    End Sub


#End Region

End Class
