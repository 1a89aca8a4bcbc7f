Imports System.Windows.Forms
Imports BelneNix
Imports TeamKernel
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Vistanaut
Imports IO = System.IO
Imports Tests.MainTests

' Tests der Dialoge aus 012: Routen, Wegpunkte, Alarmzonen, Textmarkierungen, AIS-Liste, Position, RWK.
' Jeder Dialog wird modal geöffnet wie vom Hauptfenster und über einen Timer bedient.
Public Class DialogTestsA
    Implements IDisposable

    Private Shared strDaten As String
    ''' <summary>
    ''' The data folder is shared by every instance and filled only once per test process by
    ''' build/data.sh; each instance then copies the two databases out of it into its own strDir, so
    ''' a test's writes never reach another test.
    ''' </summary>
    Private ReadOnly strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "vn_dlg_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' This field initializer runs before the constructor body switches the thread to de-DE, so it
    ''' holds the culture that was active before the test, and Dispose puts that culture back.
    ''' </summary>
    Private ReadOnly oKultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Holds the text of each frmDialog message that the Dialog helper answers, in the order they
    ''' were answered; tests compare these texts exactly against resource strings.
    ''' </summary>
    Private ReadOnly lstMeldung As New List(Of String)
    ''' <summary>
    ''' Filled by the replaced AppError.ErrorDialog, so an error inside a dialog shows up here
    ''' instead of opening a blocking box; several tests end by asserting that it is empty.
    ''' </summary>
    Private ReadOnly lstFehler As New List(Of String)
    Private ReadOnly oEngine As cEngine

    Public Sub New()
        ' Die Routen speichern ihren Stand als deutsches Datum
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        ' Records the message and returns False without showing anything, so no error window can
        ' stall the modal loop of a dialog under test.
        AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                   lstFehler.Add(ex.Message)
                                   Return False
                               End Function
        IO.Directory.CreateDirectory(strDir)
        ' Only the first instance in the process runs the script; later instances reuse the same
        ' generated folder.
        If strDaten Is Nothing Then
            strDaten = IO.Path.Combine(IO.Path.GetTempPath(), "vn_dlgdb_" & Guid.NewGuid().ToString("N"))
            ' Quelle returns this source file's path (tests/DialogTestsA.vb), so applying
            ' GetDirectoryName twice gives the repository root, where the relative script path
            ' resolves; WaitForExit ensures the databases exist before they are copied.
            Process.Start(New ProcessStartInfo("bash", "build/data.sh " & strDaten) With {.WorkingDirectory = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(Quelle())), .UseShellExecute = False}).WaitForExit()
        End If
        For Each s In {"Vistanaut.mdb", "WPundRouten.mdb"}
            ' File.Copy is called without overwrite, which works because strDir is new for every
            ' instance.
            IO.File.Copy(IO.Path.Combine(strDaten, "Daten", s), IO.Path.Combine(strDir, s))
        Next
        ' The global database handles are repointed to this instance's copies, and every load and
        ' save in the tests goes through them.
        Databases.dbKarten = New clsDatabase(IO.Path.Combine(strDir, "Vistanaut.mdb"))
        Databases.dbWPRouten = New clsDatabase(IO.Path.Combine(strDir, "WPundRouten.mdb"))
        ' Katalog 3 und eine Kachel 10..10,1 Ost / 54..54,1 Nord, damit "Karte" den Bezugspunkt setzen kann
        Databases.dbKarten.ExecuteCommand("INSERT INTO Katalog VALUES (3, 'Ostsee', '', '')")
        ' A blank 256 x 256 image stands in as the tile file T1.BMP named in the Karten row below.
        Using bmp As New Bitmap(256, 256)
            bmp.Save(IO.Path.Combine(strDir, "T1.BMP"), Imaging.ImageFormat.Bmp)
        End Using
        ' The tile spans 10 to 10.1 east and 54 to 54.1 north, with the top-left corner at (10,
        ' 54.1); GradProPixelWO is 0.1 / 256 = 0.000390625 degrees per pixel, matching the
        ' 256-pixel width.
        Databases.dbKarten.ExecuteCommand("INSERT INTO Karten (KartenName, GesamtKartenname, Projektion, Massstab, Masszahl, Aufloesung, " &
            "GeoLaengeOL, GeoBreiteOL, GeoLaengeUR, GeoBreiteUR, GeoLaengeOL_Nav, GeoBreiteOL_Nav, GeoLaengeUR_Nav, GeoBreiteUR_Nav, " &
            "GradProPixelWO, KonstKO, GroesseXinPix, GroesseYinPix) VALUES ('T1.BMP', 'Test', 'MERCATOR', 50000, 50, 50, " &
            "10, 54.1, 10.1, 54, 10, 54.1, 10.1, 54, 0.000390625, 4.42, 256, 256)")
        ' wie frmMain: Engine auf einem Panel, aus dem Standby (öffnet die Kartendatenbank, liest die Kataloge)
        oEngine = New cEngine("", "", strDir, New Panel With {.Size = New Size(800, 600)})
        ' Leaving standby here is what opens the chart database and reads the catalogs, so it must
        ' come after the Katalog and Karten inserts above.
        oEngine.Standby(True) = False
        ' Selects catalog 3, the one inserted above, so the waypoint dialogs show "Ostsee" and
        ' save into that catalog.
        cKatalog.NrAuswahl = 3
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test; it only restores the culture taken in oKultur.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = oKultur
    End Sub

    ''' <summary>
    ''' Because the compiler fills in the caller's file path and the only call comes from this file
    ''' without an argument, the result is the path of this source file at build time.
    ''' </summary>
    Private Shared Function Quelle(<Runtime.CompilerServices.CallerFilePath> Optional ByVal strPfad As String = "") As String
        Return strPfad
    End Function

#Region "Bedienung"
    ''' <summary>Öffnet den Dialog; sobald T sichtbar ist, läuft aktion. Msg_DK-Meldungen werden notiert und mit dem ersten Knopf beantwortet.</summary>
    Private Sub Dialog(Of T As Form)(ByVal oeffnen As Action, ByVal aktion As Action(Of T))
        ' blnGelaufen makes sure aktion runs only once even though the timer keeps ticking, and
        ' exFehler carries an exception out of the tick handler so that it can be rethrown after
        ' ShowDialog returns.
        Dim blnGelaufen As Boolean, exFehler As Exception = Nothing
        ' zwei Timer: Monos Timer tickt nicht erneut, solange sein Handler läuft
        Dim tmrMeldung As New Timer With {.Interval = 50}, tmr As New Timer With {.Interval = 50}
        ' Measures the time for the 60-second emergency close in the message timer.
        Dim sw As Stopwatch = Stopwatch.StartNew()
        AddHandler tmrMeldung.Tick, Sub()
                                        ' Notbremse: nach 60 s wird alles geschlossen, damit kein Dialog offen bleibt
                                        If sw.ElapsedMilliseconds > 60000 Then Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close())
                                        ' Button1 must exist on every frmDialog, because
                                        ' Find(...)(0) throws otherwise; the private _Meldung
                                        ' field is read by reflection before the click, so the
                                        ' text is recorded even though clicking closes the box.
                                        For Each f As frmDialog In Application.OpenForms.OfType(Of frmDialog).ToList()
                                            Dim btn As Control = f.Controls.Find("Button1", True)(0)
                                            If btn.Visible Then
                                                lstMeldung.Add(CStr(GetType(frmDialog).GetField("_Meldung", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                                CType(btn, Button).PerformClick()
                                            End If
                                        Next
                                    End Sub
        AddHandler tmr.Tick, Sub()
                                 ' Waits for the first open form of type T to become visible,
                                 ' because the timer can tick before ShowDialog has shown the
                                 ' form.
                                 Dim frm As T = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                 If blnGelaufen OrElse frm Is Nothing OrElse Not frm.Visible Then Exit Sub
                                 blnGelaufen = True
                                 Try
                                     aktion(frm)
                                 Catch ex As Exception
                                     exFehler = ex
                                 End Try
                                 ' Closes the form if aktion left it open, for example when it
                                 ' only checked values, so that the modal call in oeffnen returns;
                                 ' the Visible check avoids a second close after a button has
                                 ' already closed it.
                                 If frm.Visible Then frm.Close()
                             End Sub
        ' Both timers are started before oeffnen because oeffnen blocks inside ShowDialog's modal
        ' loop, and the ticks are delivered only within that loop.
        tmrMeldung.Start()
        tmr.Start()
        Try
            oeffnen()
        Finally
            ' The timers are stopped in Finally so that no handler keeps ticking into the next
            ' test when oeffnen throws.
            tmr.Stop() : tmrMeldung.Stop()
        End Try
        ' The exception is rethrown on the test's own path with the original as InnerException,
        ' because an exception thrown inside the tick handler would otherwise not fail the test.
        If exFehler IsNot Nothing Then Throw New Exception(exFehler.Message, exFehler)
        ' Fails when the dialog never became visible, for example if oeffnen returned without
        ' opening the form.
        Assert.True(blnGelaufen)
    End Sub

    Private Shared Function Res(ByVal strName As String) As String
        ' Looks the name up in the resource set of the assembly that holds frmRouten, for the
        ' current UI culture, so the expected message texts match exactly what the dialogs build.
        Return New Resources.ResourceManager("elvelix.vistanaut.Vistanaut.Resources", GetType(frmRouten).Assembly).GetString(strName)
    End Function

    Private Shared Function Zeile(ByVal grd As Grid_DK, ByVal strText As String, Optional ByVal intCol As Integer = 0) As Integer
        ' Searches column intCol, starting at the first row after the fixed header rows, and
        ' returns the index of the row that holds strText.
        Return grd.FindRow(strText, grd.Rows.Fixed, intCol, False, True, False)
    End Function

    ''' <summary>
    ''' The values are taken as (longitude, latitude) pairs, so Route("Belt", 10.5, 54.2, 11, 54.6)
    ''' yields two waypoints; an odd count would throw at asng(i + 1).
    ''' </summary>
    Private Shared Function Route(ByVal strName As String, ByVal ParamArray asng() As Single) As cRoute
        Dim r As New cRoute With {.Name = strName}
        For i As Integer = 0 To asng.Length - 1 Step 2
            r.Add(New cGeoPos(asng(i), asng(i + 1)))
        Next
        r.Aktiv = True
        Return r
    End Function

    Private Function Routen() As cRoute()
        Dim ao() As cRoute = Nothing
        ' LoadDB fills the array by reference; its return value is not used here.
        cRoute.LoadDB(ao)
        Return ao
    End Function

    ''' <summary>GPS am Port COM7 des Port-Ersatzes (Ordner strDir), geöffnet</summary>
    Private Function GPS(ByVal enTyp As clsGPSTyp.enumGPSTyp) As clsGPS
        ' Following the port replacement, the port is an empty file named COM7 in strDir, and
        ' VN_COMDIR must be set before clsGPS is created and opened; what is sent ends up in
        ' COM7.out.
        IO.File.WriteAllText(IO.Path.Combine(strDir, "COM7"), "")
        Environment.SetEnvironmentVariable("VN_COMDIR", strDir)
        Dim oGPS As New clsGPS("COM7", 4800, "-1", 4800) With {.GPSTyp = enTyp}
        oGPS.PortGPS.Open()
        Return oGPS
    End Function

    Private Function Gesendet() As String
        ' The tests call this only after disposing the GPS.
        Return IO.File.ReadAllText(IO.Path.Combine(strDir, "COM7.out"))
    End Function

    Private Sub AufKarte(ByVal x As Single, ByVal y As Single)
        ' Checks, to three decimal places, that the engine's reference point was moved to the
        ' given point by a "Karte" button.
        Assert.Equal(x, oEngine.geoRefpunkt.x, 3)
        Assert.Equal(y, oEngine.geoRefpunkt.y, 3)
    End Sub
#End Region

    <Fact>
    Public Sub Routen_LadenUmkehrenDruckenLoeschen()
        ' Called before printing; the test later reads Route_Ostsee.pdf from Path.Dokumente.
        LogbuchTests.Benutzerordner(strDir)
        Route("Belt", 10.5, 54.2, 11, 54.6).SaveDB(False)
        Route("Ostsee", 10.5, 54.2, 11, 54.6, 11.5, 54.4).SaveDB(False)
        ' The form is kept in a variable so that DialogResult and oRoute can be read after it has
        ' closed.
        Dim frm As New frmRouten(frmRouten.enumTyp.enLoad, oEngine.Route, Nothing, oEngine, Nothing)
        Dialog(Of frmRouten)(Sub() frm.ShowDialog(),
            Sub(f)
                Dim grdR As Grid_DK = Ctl(Of Grid_DK)(f, "grdRouten"), grdP As Grid_DK = Ctl(Of Grid_DK)(f, "grdPunkte")
                ' Three rows are the header plus the two saved routes; Ostsee's three points
                ' likewise give four rows in grdP.
                Assert.Equal(3, grdR.Rows.Count)
                grdR.Row = Zeile(grdR, "Ostsee")
                Assert.Equal(4, grdP.Rows.Count)
                Klick(f, "btnPrint")
                ' Deletes the selected route Ostsee, which leaves the header and Belt.
                Klick(f, "btnDelete")
                Assert.Equal(2, grdR.Rows.Count)
                grdR.Row = 1
                ' Column 6 holds the longitude text, and row 2 is Belt's last point; once the
                ' order is reversed, that text must appear in row 1.
                Dim strLetzte As String = grdP(2, 6).ToString
                Ctl(Of CheckBox)(f, "chkInverse").Checked = True
                Assert.Equal(strLetzte, grdP(1, 6))
                Klick(f, "btnLoad")
            End Sub)
        Assert.Equal(DialogResult.OK, frm.DialogResult)
        Assert.Equal("Belt", frm.oRoute.Name)
        ' The route was loaded in reversed order, so its first waypoint is Belt's former last
        ' point at 11 east.
        Assert.Equal(11, frm.oRoute.Wegpunkt(0).Position.x, 4)
        Assert.StartsWith("%PDF", IO.File.ReadAllText(Path.Dokumente & "\Route_Ostsee.pdf"))
        ' Only Belt is left in the database, which shows that the delete was written.
        Assert.Equal("Belt", Routen().Single().Name)
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Routen_SpeichernUndUeberschreiben()
        ' An existing two-point route "Alt" is saved first so that the second dialog has a route
        ' to overwrite.
        Route("Alt", 10, 54, 10.2, 54.1).SaveDB(False)
        Route("", 10.5, 54.2, 11, 54.6, 11.5, 54.4).CopyTo(oEngine.Route)
        Dialog(Of frmRouten)(Sub() Call New frmRouten(frmRouten.enumTyp.enSave, oEngine.Route, Nothing, oEngine, Nothing).ShowDialog(),
            Sub(f)
                ' Saving stays disabled until a name has been entered.
                Assert.False(Ctl(Of Button)(f, "btnSave").Enabled)
                ' Column 8 of the first point row is the waypoint name, and it must be saved
                ' together with the route.
                Ctl(Of Grid_DK)(f, "grdPunkte")(1, 8) = "Start"
                Ctl(Of TextBox)(f, "txtName").Text = "Neu"
                Klick(f, "btnSave")
            End Sub)
        Dim oNeu As cRoute = Routen().Single(Function(r) r.Name = "Neu")
        Assert.Equal(3, oNeu.AnzahlWegpunkte)
        Assert.Equal("Start", oNeu.Wegpunkt(0).Name)

        Dialog(Of frmRouten)(Sub() Call New frmRouten(frmRouten.enumTyp.enSave, oEngine.Route, Nothing, oEngine, Nothing).ShowDialog(),
            Sub(f)
                Dim grdR As Grid_DK = Ctl(Of Grid_DK)(f, "grdRouten")
                grdR.Row = Zeile(grdR, "Alt")
                ' Overwriting "Alt" keeps two routes in total, but "Alt" now has the three points
                ' of the engine route.
                Klick(f, "btnOverwrite")
            End Sub)
        Assert.Equal(2, Routen().Length)
        Assert.Equal(3, Routen().Single(Function(r) r.Name = "Alt").AnzahlWegpunkte)
    End Sub

    <Fact>
    Public Sub Routen_UmkehrenUndAbbrechen_RouteBleibtWieSie()
        Route("Belt", 10.5, 54.2, 11, 54.6).SaveDB(False)
        Route("", 10, 54, 10.2, 54.1, 10.4, 54.2).CopyTo(oEngine.Route)
        ' Names are given to the points so the test can detect whether the dialog reversed or
        ' renamed the engine route.
        For i As Integer = 0 To 2 : oEngine.Route.Wegpunkt(i).Name = "P" & i : Next
        ' Laden: die Box dreht nur die gespeicherten Routen, Speichern: Namen bleiben bei ihren Punkten
        For Each enTyp In {frmRouten.enumTyp.enLoad, frmRouten.enumTyp.enSave}
            ' In both modes, checking the reverse box and then cancelling must leave the engine
            ' route unchanged: its first point stays at 10 east with the name P0.
            Dialog(Of frmRouten)(Sub() Call New frmRouten(enTyp, oEngine.Route, Nothing, oEngine, Nothing).ShowDialog(),
                Sub(f)
                    Ctl(Of CheckBox)(f, "chkInverse").Checked = True
                    Klick(f, "btnCancel")
                End Sub)
            Assert.Equal(10, oEngine.Route.Wegpunkt(0).Position.x, 4)
            Assert.Equal("P0", oEngine.Route.Wegpunkt(0).Name)
        Next
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Routen_InfoSchenkelUndZumGPS()
        ' Nord 30 sm, dann Ost: Kursänderung 90° nach Steuerbord
        Route("Info", 10, 54, 10, 54.5, 10.5, 54.5).CopyTo(oEngine.Route)
        ' With the Raymarine type, the sentences sent carry the EC talker prefix, as the
        ' assertions below expect.
        Dim oGPS As clsGPS = GPS(clsGPSTyp.enumGPSTyp.Raymarine)
        ' The waypoint numbers sent start at 2 and the route number is 4, so the three points go
        ' out as 002, 003 and 004 on route 004.
        clsDaten.SendToGPS_Route_WPNr = 2 : clsDaten.SendToGPS_Route_Nr = 4
        Dialog(Of frmRouten)(Sub() Call New frmRouten(frmRouten.enumTyp.enInfo, oEngine.Route, oGPS, oEngine, Nothing).ShowDialog(),
            Sub(f)
                Dim grdP As Grid_DK = Ctl(Of Grid_DK)(f, "grdPunkte")
                ' Decimal commas come from the de-DE culture; the first leg runs 0.5° north, which
                ' at 60 nautical miles per degree of latitude gives 30,0 sm both as the leg and as
                ' the running total.
                Assert.Equal("1|0,0||30,0 sm|30,0 sm|N 54° 00,0000' ", String.Join("|", Enumerable.Range(0, 6).Select(Function(c) CStr(grdP(1, c)))))
                Assert.Equal(Res("SteuerungsKorrektur_SB") & "  90,0", grdP(2, 2))
                ' The second leg is 0.5° east at 54.5° N, that is 30 × cos(54.5°) ≈ 17.4 sm, so
                ' the running total reaches 30 + 17.4 = 47,4 sm.
                Assert.Equal("47,4 sm", grdP(2, 4))
                Assert.Equal("E 010° 30,0000' ", grdP(3, 6))
                Assert.Equal("20,0", grdP(2, 7))
                Klick(f, "btnZumGPS")
            End Sub)
        oGPS.Dispose()
        Dim strOut As String = Gesendet()
        ' The first point, 54° 00.00' N and 010° 00.00' E, is written in NMEA ddmm.mm form as
        ' waypoint 002.
        Assert.True(strOut.Contains("$ECWPL,5400.00,N,01000.00,E,002"), strOut)
        Assert.True(strOut.Contains("RTE,1,1,c,004,002,003,004"), strOut)
    End Sub

    <Fact>
    Public Sub Wegpunkte_FilterLoeschenZumGPSLaden()
        ' Two own waypoints in catalog 3: Nah close to the reference position (10, 54) and Fern
        ' far away from it.
        For Each wp In {New cPunkt(New cGeoPos(10.05, 54.05)) With {.Name = "Nah"}, New cPunkt(New cGeoPos(11, 55)) With {.Name = "Fern"}}
            wp.KatalogNr = 3 : wp.KatalogName = "Ostsee" : wp.SaveDB()
        Next
        ' Two chart points are inserted directly with wp_eigene 0: Tonne in catalog '3/' and
        ' Leuchtfeuer in '5/'; the values run number, name, latitude, longitude, catalog.
        For Each s In {"1, 'Tonne', 54.06, 10.06, '3/'", "2, 'Leuchtfeuer', 54, 12, '5/'"}
            Databases.dbWPRouten.ExecuteCommand("INSERT INTO Wegpunkte (wp_nummer, wp_name, wp_breite_grad, wp_laenge_grad, Katalog, wp_karte, wp_eigene) VALUES (" & s & ", 'Karte', 0)")
        Next
        Dim oGPS As clsGPS = GPS(clsGPSTyp.enumGPSTyp.Garmin)
        Dim frm As New frmWegpunkt(frmWegpunkt.enumTyp.enLoad, oEngine.Wegpunkt, oEngine, oGPS, New cGeoPos(10, 54))
        Dialog(Of frmWegpunkt)(Sub() frm.ShowDialog(),
            Sub(f)
                Dim grd As Grid_DK = Ctl(Of Grid_DK)(f, "grdPunkte")
                ' Five rows are the header plus all four points.
                Assert.Equal(5, grd.Rows.Count)
                Ctl(Of ComboBox)(f, "cmbKataloge").SelectedIndex = 0
                Assert.Equal(4, grd.Rows.Count)
                Ctl(Of NumericUpDown)(f, "nudDistanz").Value = 5
                Ctl(Of CheckBox)(f, "chkDistanz").Checked = True
                ' Only Nah and Tonne remain, at about 3.5 and 4.2 nautical miles from (10, 54);
                ' Fern and Leuchtfeuer lie more than 60 away.
                Assert.Equal(3, grd.Rows.Count)
                ' ein Kartenpunkt kann nicht gelöscht werden, ein eigener schon
                grd.Row = Zeile(grd, "Tonne", 1)
                ' Tonne comes from the chart, so it cannot be deleted.
                Assert.False(Ctl(Of Button)(f, "btnDelete").Enabled)
                Ctl(Of CheckBox)(f, "chkEigene").Checked = True
                ' Showing only own points leaves the header and Nah, which is then deleted.
                Assert.Equal(2, grd.Rows.Count)
                Klick(f, "btnDelete")
                Assert.Equal(1, grd.Rows.Count)
                Ctl(Of CheckBox)(f, "chkEigene").Checked = False
                grd.Row = Zeile(grd, "Tonne", 1)
                ' The number chosen here is the one the waypoint is sent under and is kept in
                ' clsDaten.SendToGPS_Wegpunkt_Nr.
                Ctl(Of NumericUpDown)(f, "nudWPNr").Value = 7
                Klick(f, "btnKarte")
                AufKarte(10.06, 54.06)
                Klick(f, "btnZumGPS")
                Klick(f, "btnLoad")
            End Sub)
        oGPS.Dispose()
        Assert.Equal("Tonne", frm.Wegpunkt.Name)
        ' 54.06° is 54° 3.6' and 10.06° is 010° 3.6', giving 5403.60 and 01003.60 for waypoint
        ' 007.
        Assert.True(Gesendet().Contains("WPL,5403.60,N,01003.60,E,007"), Gesendet())
        Assert.Equal(7, clsDaten.SendToGPS_Wegpunkt_Nr)
    End Sub

    <Fact>
    Public Sub Wegpunkt_SpeichernInKatalog()
        oEngine.Wegpunkt.Position = New cGeoPos(10.5, 54.5)
        Dialog(Of frmWegpunkt)(Sub() Call New frmWegpunkt(frmWegpunkt.enumTyp.enSave, oEngine.Wegpunkt, oEngine, Nothing).ShowDialog(),
            Sub(f)
                ' The label shows the catalog selected in the constructor (number 3).
                Assert.Equal("Ostsee", Ctl(Of Label)(f, "lblKatalog").Text)
                Ctl(Of TextBox)(f, "txtName").Text = "Boje"
                Klick(f, "btnSave")
            End Sub)
        Dim ao() As cPunkt = Nothing
        ' Loading catalog 3 returns exactly one point, the saved "Boje".
        Assert.Equal(1, cPunkt.LoadDB(ao, 3, True, False))
        Assert.Equal("Boje", ao(0).Name)
    End Sub

    <Fact>
    Public Sub OhneKatalog_WegpunktDannMOB_MOBNachNeustartDa()
        ' frische Installation: kein Kartensatz, also kein Katalog gewählt
        Databases.dbKarten.ExecuteCommand("DELETE FROM Katalog")
        ' Reopens the connection and rebuilds the catalog collection, so cKatalog no longer knows
        ' any catalog.
        Databases.dbKarten.OpenConnection() : cKatalog.CollectionFromDatabase()
        oEngine.Wegpunkt.Position = New cGeoPos(10.5, 54.5)
        Dim oNeu As cEngine = Nothing, blnMOB As Boolean
        Dialog(Of frmWegpunkt)(Sub() Call New frmWegpunkt(frmWegpunkt.enumTyp.enSave, oEngine.Wegpunkt, oEngine, Nothing).ShowDialog(),
            Sub(f)
                ' "??" is shown because no catalog is selected, and saving must still end with OK.
                Assert.Equal("??", Ctl(Of Label)(f, "lblKatalog").Text)
                Ctl(Of TextBox)(f, "txtName").Text = "Boje"
                Klick(f, "btnSave")
                Assert.Equal(DialogResult.OK, f.DialogResult)
                ' wie BtnMOB_Click, dann der nächste Start: die Frage nach dem MOB-Punkt wird mit Ja beantwortet
                oEngine.Wegpunkt.Aktiv = True : oEngine.Wegpunkt.MOB = True : oEngine.Wegpunkt.Name = "MOB"
                Assert.True(oEngine.Wegpunkt.SaveDB())
                ' A second engine on the same folder stands in for a restart; it runs inside
                ' aktion, so the message timer of Dialog answers its MOB question with the first
                ' button.
                oNeu = New cEngine("", "", strDir, New Panel With {.Size = New Size(800, 600)})
                blnMOB = oNeu.Load_MOBWP()
            End Sub)
        Assert.True(blnMOB)
        Assert.Equal("MOB", oNeu.Wegpunkt.Name)
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Alarmzonen_SpeichernListeKarteLoeschen()
        ' The new zone is made the edit zone so that its three points make up the triangle that
        ' the dialog saves.
        oEngine.Alarmzonen.EditIndex = oEngine.Alarmzonen.AddNew()
        For Each p In {New cGeoPos(10.02, 54.02), New cGeoPos(10.08, 54.04), New cGeoPos(10.04, 54.08)}
            oEngine.Alarmzonen.AlarmZoneEdit.Add(p)
        Next
        ' eine zweite, nie gespeicherte Zone erscheint nicht in der Liste
        oEngine.Alarmzonen.AddNew()
        Dialog(Of frmAlarmzonen)(Sub() Call New frmAlarmzonen(oEngine, "").ShowDialog(),
            Sub(f)
                Ctl(Of TextBox)(f, "txtName").Text = "Sperrgebiet"
                Klick(f, "btnSave")
            End Sub)
        Dim frm As New frmAlarmzonen(oEngine)
        Dialog(Of frmAlarmzonen)(Sub() frm.ShowDialog(),
            Sub(f)
                Dim grd As Grid_DK = Ctl(Of Grid_DK)(f, "grdPunkte")
                ' Row 1 holds the saved zone: its name in column 0 and its point count of 3 in
                ' column 3.
                Assert.Equal("Sperrgebiet 3", grd(1, 0).ToString & " " & grd(1, 3).ToString)
                ' The header plus one zone; the second, never saved zone is not listed.
                Assert.Equal(2, grd.Rows.Count)
                Klick(f, "btnKarte")
                ' The map jumps to the zone's first point.
                AufKarte(10.02, 54.02)
                Klick(f, "btnLoad")
            End Sub)
        Assert.Equal(0, frm.intEditIndex)
        ' Reading the zones from the database returns a count of one.
        Assert.Equal(1, oEngine.Alarmzonen.LoadDB())
        Dialog(Of frmAlarmzonen)(Sub() Call New frmAlarmzonen(oEngine).ShowDialog(), Sub(f)
                                                                                        Ctl(Of Grid_DK)(f, "grdPunkte").Row = 1
                                                                                        Klick(f, "btnDelete")
                                                                                    End Sub)
        Assert.Equal(0, oEngine.Alarmzonen.LoadDB())
    End Sub

    <Fact>
    Public Sub Textmarkierung_NeuFalscheEingabeListeLoeschen()
        Dim strText As String = "", oPos As New cGeoPos(10.05, 54.05)
        ' FormTextmarkierung returns the text and position through its ByRef arguments, and True
        ' when saved.
        Dialog(Of frmTextmarkierung)(Sub() Assert.True(clsYNP4.FormTextmarkierung(strText, oPos, True)),
            Sub(f)
                Ctl(Of TextBox)(f, "txtText").Text = "Tonne 3"
                Ctl(Of TextBox)(f, "txtBg1").Text = "9"
                Klick(f, "btnSave")
                ' The wrong entry produces exactly one message, made of the latitude error and the
                ' request to repeat the input, joined by a line break.
                Assert.Equal(Res("PositionFalsch_Breite") & vbNewLine & Res("Position_EigabeWiederholen"), lstMeldung.Single())
                Ctl(Of TextBox)(f, "txtBg1").Text = "5"
                Klick(f, "btnSave")
            End Sub)
        Assert.Equal("Tonne 3", strText)
        ' After the corrected entry the latitude is still 54.05.
        Assert.Equal(54.05, oPos.y, 4)
        ' wie frmMain: der Aufrufer legt die Markierung an
        oEngine.Textmarkierungen.AddNew(oPos, strText)
        oEngine.Textmarkierungen.LoadDB()
        Dialog(Of frmTextmarkierung)(Sub() clsYNP4.FormTextmarkierung(oEngine),
            Sub(f)
                Dim grd As Grid_DK = Ctl(Of Grid_DK)(f, "grdPunkte")
                ' Column 2 of row 1 shows the marking's text.
                Assert.Equal("Tonne 3", grd(1, 2))
                grd.Row = 1
                Klick(f, "btnKarte")
                AufKarte(10.05, 54.05)
                Klick(f, "btnDelete")
                Assert.Equal(1, grd.Rows.Count)
            End Sub)
        ' After the delete, the database holds no markings.
        Assert.Equal(0, oEngine.Textmarkierungen.LoadDB())
    End Sub

    <Fact>
    Public Sub AIS_ListeDerEngineUndKarte()
        For Each d In {New cAIS_DynamicData With {.lngMMSIUserID = 211000001, .sngLaenge = 10.04, .sngBreite = 54.03, .sngKueG = 90, .sngVueG = 12.5, .blnPosValid = True},
                       New cAIS_DynamicData With {.lngMMSIUserID = 211000002, .sngLaenge = 10.07, .sngBreite = 54.06, .blnPosValid = True}}
            ' Two ships with valid positions; only the first has a course and a speed.
            oEngine.AISSchiffe.Update_Schiff_DynamicData(d, False)
        Next
        Dialog(Of frmAISObjekte)(Sub() Call New frmAISObjekte(oEngine).ShowDialog(),
            Sub(f)
                Dim grd As Grid_DK = Ctl(Of Grid_DK)(f, "grd")
                ' The header plus the two ships.
                Assert.Equal(3, grd.Rows.Count)
                grd.Row = Zeile(grd, "211000002", 1)
                Klick(f, "btnKarte")
            End Sub)
        ' The selected ship is taken over as the engine's selection, and the map is centred on its
        ' position.
        Assert.Equal(211000002L, oEngine.AISSchiffe.SelectedID)
        AufKarte(10.07, 54.06)
    End Sub

    <Fact>
    Public Sub Position_EingabeUndKoppelnavigation()
        Dim oPos As New cGeoPos(10.5, 54.25)
        Dialog(Of frmPosition)(Sub() Assert.True(clsYNP4.FormPosition(oPos)),
            Sub(f)
                ' "W" in the hemisphere field makes the longitude negative, which turns 10.5 into
                ' -10.5.
                Ctl(Of TextBox)(f, "txtLg0").Text = "W"
                Ctl(Of TextBox)(f, "txtLg2").Text = "x"
                ' The field no longer holds the non-digit "x" but shows "1".
                Assert.Equal("1", Ctl(Of TextBox)(f, "txtLg2").Text)
                Klick(f, "btnOK")
            End Sub)
        Assert.Equal(-10.5, oPos.x, 4)
        Assert.Empty(lstMeldung)

        Dim blnKarte As Boolean, dblKurs As Double = 10, dblFahrt As Double = 4
        Dialog(Of frmPosition)(Sub() Assert.True(clsYNP4.FormPosition(oPos, blnKarte, dblKurs, dblFahrt)),
            Sub(f)
                ' A course of 360 is returned as 0.
                Ctl(Of NumericUpDown)(f, "nudKueG").Value = 360
                Ctl(Of NumericUpDown)(f, "nudVueG").Value = 6.5D
                Ctl(Of TextBox)(f, "txtLg1").Text = "2"
                Klick(f, "btnOK")
                ' The invalid longitude entry yields exactly one message, and the dialog stays
                ' open for the corrected value.
                Assert.Single(lstMeldung)
                Ctl(Of TextBox)(f, "txtLg1").Text = "0"
                Klick(f, "btnOK")
            End Sub)
        Assert.Equal(Res("PositionFalsch_Laenge") & vbNewLine & Res("Position_EigabeWiederholen"), lstMeldung(0))
        Assert.Equal(0, dblKurs)
        Assert.Equal(6.5, dblFahrt)
        Assert.False(blnKarte)
    End Sub

    <Fact>
    Public Sub RWK_WinkelUmlauf()
        Dim sngRWK As Single = 120
        Dialog(Of frmRWK)(Sub() Assert.True(clsYNP4.FormRWK(sngRWK)),
            Sub(f)
                Dim nud As NumericUpDown = Ctl(Of NumericUpDown)(f, "nudRWK")
                Assert.Equal(120D, nud.Value)
                ' Pfeiltasten laufen über 0 und 359 hinweg
                nud.Value = 0 : nud.DownButton()
                Assert.Equal(359D, nud.Value)
                nud.UpButton()
                Klick(f, "btnOK")
            End Sub)
        Assert.Equal(0!, sngRWK)
    End Sub

End Class
