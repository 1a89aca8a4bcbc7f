Imports IO = System.IO
Imports System.Windows.Forms
Imports Microsoft.DirectX
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.ChartEngine

' Tests der Kartenengine (elvelix) auf dem DirectX-Ersatz, dem OleDb-Ersatz (Datenbanken aus build/data.sh)
' und den nativen Ersätzen für Navionics und den TGF-Decoder.
Public Class EngineTests

    ''' <summary>
    ''' Shared by every test instance, so build/data.sh runs at most once per test process; it stays
    ''' Nothing until the first call to Datei.
    ''' </summary>
    Private Shared strDaten As String
    ''' <summary>
    ''' Collects the messages that the replacement error dialog receives; most tests end by
    ''' asserting that this list is empty.
    ''' </summary>
    Private ReadOnly lstFehler As New List(Of String)
    ''' <summary>
    ''' A fresh temp folder per instance gives each test its own database copies and chart files, so
    ''' File.Copy in Datei does not collide with an earlier copy.
    ''' </summary>
    Private ReadOnly strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "vn_eng_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' Replaces the error dialog with a recorder that returns False and shows nothing, so
        ' engine errors surface through lstFehler instead of a blocking window.
        AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                   lstFehler.Add(ex.Message)
                                   Return False
                               End Function
        IO.Directory.CreateDirectory(strDir)
    End Sub

    ''' <summary>Datenbanken einmal mit build/data.sh bauen, je Test eine eigene Kopie.</summary>
    Private Function Datei(ByVal strName As String) As String
        ' Runs the build script only once and waits for it. Later calls reuse the generated Daten
        ' folder and only copy the requested file.
        If strDaten Is Nothing Then
            ' Quelle returns this source file's path. Taking the directory twice goes from
            ' tests/EngineTests.vb up to the repository root, which is where build/data.sh is
            ' resolved.
            Dim strRepo As String = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(Quelle()))
            Dim strZiel As String = IO.Path.Combine(IO.Path.GetTempPath(), "vn_db_" & Guid.NewGuid().ToString("N"))
            Dim p As Process = Process.Start(New ProcessStartInfo("bash", "build/data.sh " & strZiel) With {.WorkingDirectory = strRepo, .UseShellExecute = False})
            p.WaitForExit()
            strDaten = IO.Path.Combine(strZiel, "Daten")
        End If
        ' Each call copies into strDir. Asking for the same name twice within one test would make
        ' File.Copy throw because the target already exists.
        Dim strKopie As String = IO.Path.Combine(strDir, strName)
        IO.File.Copy(IO.Path.Combine(strDaten, strName), strKopie)
        Return strKopie
    End Function

    ''' <summary>
    ''' CallerFilePath makes the compiler fill in the path of the calling source file, so calling it
    ''' with no argument yields this file's path.
    ''' </summary>
    Private Shared Function Quelle(<Runtime.CompilerServices.CallerFilePath> Optional ByVal strPfad As String = "") As String
        Return strPfad
    End Function

    ''' <summary>Wie frmMain.InitEngine: die Engine auf einem 800 x 600 Panel.</summary>
    Private Function NeueEngine() As cEngine
        ' Both global database handles must point at the per-test copies before the engine is
        ' built, because Neustart reads them.
        Databases.dbKarten = New clsDatabase(Datei("Vistanaut.mdb"))
        Databases.dbWPRouten = New clsDatabase(Datei("WPundRouten.mdb"))
        Return Neustart()
    End Function

    ''' <summary>Engine auf den vorhandenen Datenbanken, wie beim nächsten Programmstart.</summary>
    Private Function Neustart() As cEngine
        ' Builds a new engine on the 800 x 600 panel against the databases that are already set,
        ' so data saved by an earlier engine must be visible to it.
        Return New cEngine("", "", strDir, New Panel With {.Size = New Size(800, 600)})
    End Function

    ''' <summary>Eine Mercator-Kachel (256 x 256), 0,1° breit ab dblOst, 54..54,1 Nord.</summary>
    Private Sub KachelAnlegen(Optional ByVal strName As String = "T1", Optional ByVal dblOst As Double = 10)
        ' Writes a blank 256 x 256 bitmap that the Karten row below references by file name in
        ' strDir.
        Using bmp As New Bitmap(256, 256)
            bmp.Save(IO.Path.Combine(strDir, strName & ".BMP"), Imaging.ImageFormat.Bmp)
        End Using
        ' The corners span 0.1° of longitude and 0.1° of latitude. GradProPixelWO is 0.1 / 256 =
        ' 0.000390625 degrees per pixel, matching the 256-pixel width. InvariantCulture keeps the
        ' decimal point in the SQL.
        Databases.dbKarten.ExecuteCommand(String.Format(Globalization.CultureInfo.InvariantCulture, "INSERT INTO Karten (KartenName, GesamtKartenname, Projektion, Massstab, Masszahl, Aufloesung, " &
            "GeoLaengeOL, GeoBreiteOL, GeoLaengeUR, GeoBreiteUR, GeoLaengeOL_Nav, GeoBreiteOL_Nav, GeoLaengeUR_Nav, GeoBreiteUR_Nav, " &
            "GradProPixelWO, KonstKO, GroesseXinPix, GroesseYinPix) VALUES ('{0}.BMP', 'Test', 'MERCATOR', 50000, 50, 50, " &
            "{1}, 54.1, {2}, 54, {1}, 54.1, {2}, 54, 0.000390625, 4.42, 256, 256)", strName, dblOst, dblOst + 0.1))
    End Sub

    <Fact>
    Public Sub Engine_KlickUmrechnungPasstZurKamera()
        Dim oEngine As cEngine = NeueEngine()
        ' Tilt, rotation and zoom are all changed from their defaults, so the check below covers a
        ' non-trivial camera.
        oEngine.ChartNeigung = 30 : oEngine.ChartRotation = 40 : oEngine.Zoomfaktor = 2
        ' Kamera der Karte (Ebene 0) über die Matrizen des Geräts
        Dim matKamera As Matrix
        ' Captures the view-times-projection matrix while layer 0 is being drawn;
        ' doUpdateImmediate triggers that render synchronously.
        AddHandler oEngine.dxCore.dxRender, Sub(s As Object, n As Integer)
                                                 If n = 0 Then matKamera = oEngine.dxCore.Device.Transform.View * oEngine.dxCore.Device.Transform.Projection
                                             End Sub
        oEngine.doUpdateImmediate()

        Dim sngX, sngY, sngDX, sngDY As Single
        Assert.True(oEngine.dispPix_mapPix(500, 200, sngX, sngY))
        ' Map pixels are scaled by 1/100 before being projected through the captured camera,
        ' giving normalized device coordinates in the range -1..1.
        Dim v As Vector3 = Vector3.TransformCoordinate(New Vector3(sngX / 100, sngY / 100, 0), matKamera)
        ' Converts the x coordinate back to panel pixels. For example, v.X = 0.25 gives (1.25 / 2)
        ' * 800 = 500.
        Assert.Equal(500.0, (v.X + 1) / 2 * 800, 1)
        ' Screen y grows downward while device y grows upward, hence 1 - v.Y. For example, v.Y =
        ' 1/3 gives (2/3 / 2) * 600 = 200.
        Assert.Equal(200.0, (1 - v.Y) / 2 * 600, 1)
        ' The round trip back to display pixels must reproduce the original click at x = 500
        ' within two decimals.
        Assert.True(oEngine.mapPix_dispPix(sngX, sngY, sngDX, sngDY))
        Assert.Equal(500.0!, sngDX, 2)
        ' Menübereich: Ecke oben links trifft, die Rundung innen nicht
        Assert.True(oEngine.MenuArea.Contains(10, 10))
        Assert.False(oEngine.MenuArea.Contains(100, 100))
    End Sub

    <Fact>
    Public Sub Karte_BmpKachelLaden_UndAlarmzone()
        Dim oEngine As cEngine = NeueEngine()
        KachelAnlegen()
        ' Positioning at the tile centre (10.05, 54.05) must select T1.BMP as the first loaded
        ' chart.
        Assert.True(oEngine.setReferencePos(New cGeoPos(10.05, 54.05), "T1.BMP"))
        Assert.Equal("T1.BMP", oEngine.PosKarten.Karte(0).strDateiname)
        Dim posPix As cPixPos = oEngine.mapPix_Geo(New cGeoPos(10.02, 54.03))
        ' Geo to map pixels and back must return the latitude to four decimals.
        Assert.Equal(54.03, oEngine.Geo_mapPix(posPix).y, 4)
        Assert.True(oEngine.isPositioninMap(New cGeoPos(10.05, 54.05)))

        ' Dreieck als Alarmzone: Innen-Test in Kartenpixeln, gespeichert und wieder sichtbar geladen
        oEngine.Alarmzonen.EditIndex = oEngine.Alarmzonen.AddNew()
        Dim oZone As cAlarmZone = oEngine.Alarmzonen.AlarmZoneEdit
        For Each p In {New cGeoPos(10.02, 54.02), New cGeoPos(10.08, 54.04), New cGeoPos(10.04, 54.08)}
            oZone.Add(p)
        Next
        ' Marks the open three-point zone as saved, so the next assertion can show that closing it
        ' clears that flag.
        oZone.Saved = True
        ' Klick auf den Startpunkt schließt die Zone: ungespeichert, Umriss mit Schlusslinie
        oZone.Add(New cGeoPos(10.02, 54.02))
        Assert.True(oZone.Closed)
        Assert.False(oZone.Saved)
        ' oPolygon is private, so reflection is used to read it. Three points after closing means
        ' the repeated start point is not stored as a fourth vertex.
        Dim oPolygon As cPolygon_3D = CType(GetType(cAlarmZone).GetField("oPolygon", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oZone), cPolygon_3D)
        Assert.Equal(3, oPolygon.NoPoints)
        Dim pIn As cPixPos = oEngine.mapPix_Geo(New cGeoPos(10.05, 54.045))
        ' Lies east of the edge from (10.08, 54.04) to (10.04, 54.08), so it is outside the
        ' triangle.
        Dim pAus As cPixPos = oEngine.mapPix_Geo(New cGeoPos(10.079, 54.07))
        Assert.True(oZone.Contains(pIn.x, pIn.y))
        Assert.False(oZone.Contains(pAus.x, pAus.y))
        ' innen nahe der Schlusslinie vom letzten zum ersten Punkt
        Dim pLinks As cPixPos = oEngine.mapPix_Geo(New cGeoPos(10.035, 54.05))
        Assert.True(oZone.Contains(pLinks.x, pLinks.y))
        ' The largest longitude among the vertices is 10.08.
        Assert.Equal(10.08!, oZone.OR.x, 4)
        Assert.True(oZone.SaveDB())
        ' A fresh engine must load the saved zone with its three points from the database copy.
        With Neustart().Alarmzonen
            Assert.Equal(1, .Anzahl)
            Assert.Equal(3, .AlarmZone_ByIndex(0).AnzahlPunkte)
        End With
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Schiff2D_ZeigtNachDemZeichnenSeinBild()
        Dim oEngine As cEngine = NeueEngine()
        Dim oSchiff As New cSchiff_2D(oEngine)
        oEngine.doUpdateImmediate()
        Dim BF As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim oSymbol As Object = GetType(cSchiff_2D).GetField("oSymbol", BF).GetValue(oSchiff)
        Assert.NotNull(GetType(cRectSymbol).GetField("img", BF).GetValue(oSymbol))
    End Sub

    <Fact>
    Public Sub Kacheln256_NachbarkachelWirdMitGeladen()
        Dim oEngine As cEngine = NeueEngine()
        KachelAnlegen() : KachelAnlegen("T2", 10.1)
        ' die Nachbarn trägt der Kartenimport so ein
        Databases.dbKarten.ExecuteCommand("INSERT INTO Nachbarn (Karte, C) VALUES ('T1.BMP', 'T2.BMP')")
        Databases.dbKarten.ExecuteCommand("INSERT INTO Nachbarn (Karte, G) VALUES ('T2.BMP', 'T1.BMP')")
        Assert.True(oEngine.setReferencePos(New cGeoPos(10.05, 54.05), "T1.BMP"))
        ' T2 spans 10.1 to 10.2, so a right edge of 10.2 shows that the neighbour was loaded
        ' alongside T1.
        Assert.Equal(10.2!, oEngine.MapRegionGeoUR.x, 3)
        Assert.True(oEngine.isPositioninMap(New cGeoPos(10.15, 54.05)))
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Route_SpeichernLadenLoeschen()
        NeueEngine()
        ' Der Stand wird als deutsches Datum geschrieben
        Dim oKultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The previous culture is restored in the Finally block, so other tests keep the culture
        ' they started with.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim oRoute As New cRoute With {.Name = "Ostsee"}
            oRoute.Add(New cGeoPos(10.5, 54.2))
            oRoute.Add(New cGeoPos(11.25, 54.5))
            Assert.True(oRoute.SaveDB(False))
            Dim aoRouten() As cRoute = Nothing
            ' LoadDB fills the array and returns the route count. After DeleteDB the count must
            ' drop back to 0.
            Assert.Equal(1, cRoute.LoadDB(aoRouten))
            Assert.Equal(2, aoRouten(0).AnzahlWegpunkte)
            Assert.Equal(11.25!, aoRouten(0).Position(1).x)
            Assert.True(aoRouten(0).DeleteDB())
            Assert.Equal(0, cRoute.LoadDB(aoRouten))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oKultur
        End Try
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Wegpunkt_Umkreissuche_UndTextmarke()
        Dim oEngine As cEngine = NeueEngine()
        Dim wp As New cPunkt(New cGeoPos(10.125, 54.25)) With {.Name = "Boje", .KatalogName = "Ostsee"}
        Assert.True(wp.SaveDB())
        Dim aWP() As cPunkt = Nothing
        ' 3 sm Fangbereich: 0,05° nördlich (3 sm) ja, 0,1° nicht; Grad bleiben Dezimalzahlen
        Assert.Equal(1, cPunkt.LoadDB(aWP, -1, True, True, New cGeoPos(10.125, 54.2), 4))
        Assert.Equal(54.25!, aWP(0).Position.y, 4)
        Assert.Equal(0, cPunkt.LoadDB(aWP, -1, True, True, New cGeoPos(10.125, 54.15), 4))

        Assert.True(oEngine.Textmarkierungen.AddNew(New cGeoPos(10.1, 54.1), "Tonne"))
        ' A fresh engine must read the new text mark from the database.
        Assert.Equal(1, Neustart().Textmarkierungen.Anzahl)
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Navionics_KeineKarte_UndTgfKachelAbgelehnt()
        ' With the native replacement, no card reader is found and no chart loads.
        Assert.Equal("", NavionicsCharts.getInstance.getSerialNumber_CardReader())
        Assert.False(NavionicsCharts.getInstance.loadChart(IO.Path.Combine(strDir, "karte.nv2")))

        Dim strBmp As String = IO.Path.Combine(strDir, "k.bmp"), strTg3 As String = IO.Path.Combine(strDir, "k.tg3")
        Using bmp As New Bitmap(64, 32)
            bmp.Save(strBmp, Imaging.ImageFormat.Bmp)
        End Using
        Dim abyt() As Byte = IO.File.ReadAllBytes(strBmp)
        ' Overwrites the first two header bytes, so the copy no longer starts like the BMP it came
        ' from; the loader must return Nothing for it.
        abyt(0) = AscW("T"c) : abyt(1) = AscW("3"c)
        IO.File.WriteAllBytes(strTg3, abyt)
        ' Der TGF-Decoder-Ersatz muss neben elvelix.dll liegen (xunit ohne AppDomain-Schattenkopie)
        Assert.True(IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(cBitmap).Assembly.Location), "libTVNRtL32.so")))
        Dim oLoader As New cTGFLoader
        ' The plain BMP still loads with its width of 64.
        Assert.Equal(64, oLoader.LoadFromFile(strBmp).Width)
        Assert.Null(oLoader.LoadFromFile(strTg3))
    End Sub

    <Fact>
    Public Sub Kachel8Bit_OhneFarbzahl_NachtsichtPalette()
        ' 8-Bit-Kachel 2 x 2, deren Kopf 0 Farben nennt: die Palette hat trotzdem 256 Einträge
        Dim strBmp As String = IO.Path.Combine(strDir, "k8.bmp")
        Using bw As New IO.BinaryWriter(IO.File.Create(strBmp))
            ' Header fields are written in BMP order. The colour-count field in the info header is
            ' 0, which is the case under test.
            bw.Write(New Byte() {66, 77}) : bw.Write(1086) : bw.Write(0) : bw.Write(1078)
            bw.Write(40) : bw.Write(2) : bw.Write(2) : bw.Write(CShort(1)) : bw.Write(CShort(8))
            bw.Write(0) : bw.Write(8) : bw.Write(0) : bw.Write(0) : bw.Write(0) : bw.Write(0)
            Dim abytPalette(1023) As Byte
            ' Bytes 4 to 6 are palette entry 1 in blue, green, red order (50, 100, 200), which is
            ' Color.FromArgb(200, 100, 50).
            abytPalette(4) = 50 : abytPalette(5) = 100 : abytPalette(6) = 200
            bw.Write(abytPalette)
            ' Two rows of two pixels, each padded to four bytes. Pixels with index 1 use the
            ' colour above.
            bw.Write(New Byte() {1, 1, 0, 0, 1, 1, 0, 0})
        End Using
        Dim colNacht As Color = cTGFLoader.Color_Nachsicht(Color.FromArgb(200, 100, 50))
        Using img As Bitmap = CType(New cTGFLoader().LoadFromFile(strBmp, blnNachtsichtmodus:=True), Bitmap)
            ' Alpha is masked off, so only the RGB values of the night-vision conversion are
            ' compared.
            Assert.Equal(colNacht.ToArgb() And &HFFFFFF, img.GetPixel(0, 0).ToArgb() And &HFFFFFF)
        End Using
    End Sub

    <Fact>
    Public Sub Route_EinWegpunkt_GiltErstBeimPassierenAlsErreicht()
        Dim oEngine As cEngine = NeueEngine()
        ' Kurs Ost, 0,1 sm nördlich am einzigen Wegpunkt vorbei
        oEngine.Route.Add(New cGeoPos(10.1, 54))
        ' 0.0017° of latitude is about 0.1 nm (0.0017 × 60 ≈ 0.102), so the course passes just
        ' north of the waypoint at 10.1.
        oEngine.Route.AnsteuernWegpunkt(New cGeoPos(10.0, 54.0017)) = 0
        ' At 10.05 the ship has not yet reached the waypoint's longitude. At 10.104 it has passed
        ' it and only then counts as reached.
        Assert.False(oEngine.Route.CheckPoint(New cGeoPos(10.05, 54.0017)))
        Assert.True(oEngine.Route.CheckPoint(New cGeoPos(10.104, 54.0017)))
        Assert.Empty(lstFehler)
    End Sub

End Class
