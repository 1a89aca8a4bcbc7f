Imports IO = System.IO
Imports System.Windows.Forms
Imports BelneNix
Imports TeamKernel
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.Logbuch
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Vistanaut

' Tests zu 012: Katalog, Navionics, Tiden, Betriebseinstellungen, Sprache, Schatztruhe,
' Routenoptimierung und Instrumente (ucKurspilot & Co. über clsKurspilot)
Public Class DialogTestsB

    ''' <summary>
    ''' The data folder is filled once per test process by build/data.sh; Datei hands out a separate
    ''' copy of a database for every call.
    ''' </summary>
    Private Shared strDaten As String
    ''' <summary>
    ''' Gathers the messages of errors passed to AppError.ErrorDialog, so tests can assert that no
    ''' error occurred.
    ''' </summary>
    Private ReadOnly lstFehler As New List(Of String)

    Public Sub New()
        ' Records the message and returns False instead of showing an error window, so the tests
        ' never block on one.
        AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                   lstFehler.Add(ex.Message)
                                   Return False
                               End Function
    End Sub

    ''' <summary>Eigene Kopie einer Datenbank aus build/data.sh</summary>
    Private Shared Function Datei(ByVal strName As String) As String
        If strDaten Is Nothing Then
            strDaten = IO.Path.Combine(IO.Path.GetTempPath(), "vn_dlgb_" & Guid.NewGuid().ToString("N"))
            ' Quelle returns this source file's path, so two GetDirectoryName calls give the
            ' repository root, where build/data.sh is run from.
            Dim strRepo As String = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(Quelle()))
            Process.Start(New ProcessStartInfo("bash", "build/data.sh " & strDaten) With {.WorkingDirectory = strRepo, .UseShellExecute = False}).WaitForExit()
        End If
        ' A GUID in front of the name gives every call its own file next to the generated data,
        ' for example "<guid>Vistanaut.mdb".
        Dim strKopie As String = IO.Path.Combine(strDaten, Guid.NewGuid().ToString("N") & strName)
        IO.File.Copy(IO.Path.Combine(strDaten, "Daten", strName), strKopie)
        Return strKopie
    End Function

    Private Shared Function Quelle(<Runtime.CompilerServices.CallerFilePath> Optional ByVal strPfad As String = "") As String
        Return strPfad
    End Function

    Private Shared Function C(ByVal ctl As Control, ByVal strName As String) As Control
        ' Searches all child controls recursively and throws if no control has that name.
        Return ctl.Controls.Find(strName, True)(0)
    End Function

    ''' <summary>Schließt jeden modalen Dialog wie der Benutzer und merkt sich Typ und Meldungstext.</summary>
    Private Shared Function Antworten(ByVal lst As List(Of String)) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                   ' Only visible modal forms are answered. The private _Meldung
                                   ' field is read if the form's type declares it, otherwise the
                                   ' type name is recorded; setting DialogResult closes the modal
                                   ' form, so a ShowDialog in the code under test returns.
                                   If f.Modal AndAlso f.Visible Then
                                       Dim fi As Reflection.FieldInfo = f.GetType.GetField("_Meldung", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       lst.Add(If(fi Is Nothing, f.GetType.Name, CStr(fi.GetValue(f))))
                                       f.DialogResult = DialogResult.Cancel
                                   End If
                               Next
                           End Sub
        ' The timer only ticks while a message loop is running, and the caller must stop it, which
        ' the tests do in Finally.
        t.Start()
        Return t
    End Function

    Private Shared Sub Warte(ByVal intMs As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do While sw.ElapsedMilliseconds < intMs
            ' DoEvents keeps the message pump running so that handlers and timers of the shown
            ' forms fire during the wait.
            Application.DoEvents() : Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Wie frmMain.InitEngine: die Engine auf einem 800 x 600 Panel.</summary>
    Private Shared Function NeueEngine() As cEngine
        ' The global database handles point to fresh copies, so every engine starts from the
        ' generated data.
        Databases.dbKarten = New clsDatabase(Datei("Vistanaut.mdb"))
        Databases.dbWPRouten = New clsDatabase(Datei("WPundRouten.mdb"))
        Dim strDir As String = IO.Path.Combine(strDaten, Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strDir)
        Return New cEngine("", "", strDir, New Panel With {.Size = New Size(800, 600)})
    End Function

    <Fact>
    Public Sub Katalog_AuswahlWirdGespeichert()
        cKatalog.colKataloge.Clear()
        ' The catalog collection is replaced by two known catalogs, keyed by their number as a
        ' string.
        cKatalog.colKataloge.Add(New cKatalog(3, "Ostsee", "", ""), "3")
        cKatalog.colKataloge.Add(New cKatalog(7, "Nordsee", "", ""), "7")
        Using frm As New frmKatalog
            frm.Show()
            CType(C(frm, "grdKataloge"), Grid_DK).Row = 1
            CType(C(frm, "btnOK"), Button).PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        Assert.Equal(7, cKatalog.NrAuswahl)
        ' Reload rereads the stored settings, which proves that the selection was written and not
        ' only held in memory.
        clsDaten.Reload()
        Assert.Equal(7, clsDaten.KatalogNr)
    End Sub

    <Fact>
    Public Sub NavionicsInit_MeldetKeineKarte()
        Using frm As New frmNavionicsInit(NavionicsCharts.getInstance(), "")
            Assert.Equal("Keine Navionics-Karte", C(frm, "lblKartentyp").Text)
            frm.Show()
            ' The wait lets the form's drive search run in the message loop before the result is
            ' checked.
            Warte(300)
            ' Kein Laufwerk mit Navionic\Charts: nichts zu wählen, OK gesperrt
            Assert.Equal(0, CType(C(frm, "cmbDrive"), ComboBox).Items.Count)
            Assert.False(C(frm, "btnOK").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Tiden_ZeigtDieGegebenenZeilen()
        ' With time zone 0, the info label reads "UTC 0 h".
        clsDaten.ZeitzoneKennung = 0
        Dim udtHL As New NavionicsCharts.tideHighsAndLowsData With {.strTideTime_FirstHigh = "04:12:00", .dblDensity_FirstHigh = 2.1}
        Dim aoTiden() As NavionicsCharts.tideData = {New NavionicsCharts.tideData("H", "04:12:00", 2.1), New NavionicsCharts.tideData("L", "10:20:00", 0.4)}
        Using frm As New frmTidenStroemungsInfo(New Date(2024, 5, 1, 12, 0, 0), "Helgoland", udtHL, aoTiden)
            Dim grd As Grid_DK = CType(C(frm, "grdInfo"), Grid_DK)
            ' The header plus the two tide entries; row 2 is the low water at 10:20, whose height
            ' is formatted with one decimal in the current culture.
            Assert.Equal(3, grd.Rows.Count)
            Assert.Equal("10:20:00", grd(2, 0)) : Assert.Equal(0.4.ToString("0.0") & " m", grd(2, 2))
            Assert.Equal("04:12:00", C(frm, "lblFirstHigh_Zeit").Text)
            Assert.Equal("Zeitangaben in Ortszeit (UTC 0 h)", C(frm, "lblInfo").Text)
        End Using
        Dim aoStrom() As NavionicsCharts.currentData = {New NavionicsCharts.currentData("C", "06:00:00", 30, "", 1.5)}
        Using frm As New frmTidenStroemungsInfo(Date.UtcNow, "Elbe 1", aoStrom)
            Dim grd As Grid_DK = CType(C(frm, "grdInfo"), Grid_DK)
            ' Current data gives four columns, with the speed in column 3 formatted to two
            ' decimals, and the tide panel is hidden.
            Assert.Equal(4, grd.Cols.Count) : Assert.Equal(1.5.ToString("0.00"), grd(1, 3))
            Assert.False(C(frm, "panTiden").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Betriebseinstellungen_OKSpeichertAbbrechenStelltWiederHer()
        ' A known baseline is saved first, because Cancel restores saved values and the later
        ' Reload checks what was stored.
        clsDaten.TooltipsAktiv = True : clsDaten.TrackLineWidth = 2 : clsDaten.SchiffGroesse = 0.75 : clsDaten.Save()
        Using frm As New frmBetriebsEinstellungen(Nothing, Nothing)
            frm.Show()
            CType(C(frm, "chkTooltips"), CheckBox).Checked = False
            CType(C(frm, "tbTrackLineWidth"), TrackBar).Value = 5
            ' Changes take effect in clsDaten right away, while the form is still open.
            Assert.False(clsDaten.TooltipsAktiv) : Assert.Equal(5, clsDaten.TrackLineWidth)
            CType(C(frm, "btnCancel"), Button).PerformClick()
        End Using
        Assert.True(clsDaten.TooltipsAktiv) : Assert.Equal(2, clsDaten.TrackLineWidth)

        Using frm As New frmBetriebsEinstellungen(Nothing, Nothing)
            frm.Show()
            ' Laden hat nichts verändert
            Assert.True(CType(C(frm, "chkTooltips"), CheckBox).Checked)
            ' SchiffGroesse 0.75 is shown as "75 %".
            Assert.Equal(0.75F, clsDaten.SchiffGroesse) : Assert.Equal("75 %", C(frm, "lblSchiffGroesse").Text)
            CType(C(frm, "chkTooltips"), CheckBox).Checked = False
            CType(C(frm, "btnSave"), Button).PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        clsDaten.Reload()
        Assert.False(clsDaten.TooltipsAktiv)
        ' The settings persist between tests, so the tooltip setting is turned back on and saved.
        clsDaten.TooltipsAktiv = True : clsDaten.Save()
    End Sub

    <Fact>
    Public Sub Sprachwahl_SpeichertSpracheUndMeldetNeustart()
        Dim lst As New List(Of String)
        ' The timer answers the restart notice, and exactly one modal message is expected.
        Dim t As Timer = Antworten(lst)
        Try
            Using frm As New frmSprachwahl
                frm.Show()
                CType(C(frm, "btnSprache_DK"), Button).PerformClick()
            End Using
            clsDaten.Reload()
            Assert.Equal(DKConst.Sprache_DA_DK, clsDaten.Sprache)
            Assert.Single(lst)
        Finally
            t.Stop()
            ' Put back in Finally, because the chosen language is stored and would affect other
            ' tests.
            clsDaten.Sprache = DKConst.Sprache_DE_DE : clsDaten.Save()
        End Try
    End Sub

    <Fact>
    Public Sub Schatztruhe_OeffnetSeitenUndDialoge()
        cKatalog.colKataloge.Clear()
        cKatalog.colKataloge.Add(New cKatalog(1, "Ostsee", "", ""), "1")
        cKatalog.NrAuswahl = 1
        clsDaten.Sprache = DKConst.Sprache_DE_DE
        ' The GPS is built with "-1" as both ports and installed as the global clsInterfaces.GPS.
        Dim gps As New clsGPS("-1", 4800, "-1", 4800)
        clsInterfaces.GPS = gps
        Dim lst As New List(Of String)
        Dim t As Timer = Antworten(lst)
        Try
            Using frm As New frmSchatztruhe(Nothing, gps, NeueEngine())
                frm.Show()
                Dim astrSeiten() As String = {"VTGebiete", "Warn", "Netz", "Wetterstation", "Wetterkarte", "Wind", "Seegang", "Flaggen", "Wetterlegende", "HafenPicto", "CopyRight"}
                For Each s As String In astrSeiten
                    CType(C(frm, "btnST_" & s), Button).PerformClick()
                Next
                ' Each of the 11 page buttons opens one modal frmSchatztruhe, which the timer
                ' records by its type name and closes.
                Assert.Equal(Enumerable.Repeat("frmSchatztruhe", astrSeiten.Length), lst)
                lst.Clear()
                For Each s As String In {"btnLayout", "btnST_Systemeinst", "btnST_SatInfo", "btnST_KartenImport"}
                    CType(C(frm, s), Button).PerformClick()
                Next
                ' These four buttons open the four named dialogs in this order.
                Assert.Equal({"frmLayout", "frmEinstellungen", "frmSatellitenInfo", "frmSelectDrive"}, lst)
                ' ohne Katalog: nur die Meldung, keine Seite
                cKatalog.colKataloge.Clear() : lst.Clear()
                CType(C(frm, "btnST_Wetterkarte"), Button).PerformClick()
                Assert.Single(lst) : Assert.NotEqual("frmSchatztruhe", lst(0))
                ' Sprachknopf: gespeichert, mit Neustart-Hinweis
                lst.Clear()
                ' Checking the language button alone saves English and brings up one restart
                ' notice.
                CType(C(frm, "btnSprache_E"), TeamControls_V2.Button_T).Checked = True
                Assert.Single(lst)
                clsDaten.Reload()
                Assert.Equal(DKConst.Sprache_EN_GB, clsDaten.Sprache)
            End Using
        Finally
            t.Stop() : gps.Dispose()
            clsDaten.Sprache = DKConst.Sprache_DE_DE : clsDaten.Save()
        End Try
    End Sub

    <Fact>
    Public Sub Routenoptimierung_LaeuftUndZeigtErgebnis()
        Databases.dbLogbuch = New clsDatabase(Datei("Log_Standard.mdb"))
        ' The polar diagram gives a boat speed of 5 for the first five values of a single
        ' parameter set.
        Dim oPD As New clsPolarDiagramm(-1, "")
        Dim oParam As New clsSegelschiffParam(10)
        For j As Integer = 0 To 4
            oParam.Values(j).sngV_Schiff = 5
        Next
        oPD.Parameter_Add(oParam)
        ' And, rather than AndAlso, makes both saves run even when the first one fails.
        Assert.True(oPD.SaveDB() And oPD.SaveDB_Punkte())
        clsDaten.PolardiagrammID = oPD.intID

        Dim oRoute As New cRoute
        oRoute.Add(New cGeoPos(10, 54)) : oRoute.Add(New cGeoPos(10.1, 54)) : oRoute.Add(New cGeoPos(10.1, 54.1))
        Dim datStart As Date
        Using frm As New frmRoutenOptParam(oRoute, Nothing)
            frm.Show()
            ' Startzeit: beim Verlassen des Feldes wird der gezeigte Text übernommen, die Uhrzeit bleibt
            Dim datEdit As DateEdit_DK = CType(C(frm, "datStart"), DateEdit_DK)
            datStart = CDate(datEdit.Value)
            ' Validating the shown text must keep the time of day, so the stored start is compared
            ' to the minute with the "g" format.
            datEdit.ValidateText()
            CType(C(frm, "chkWindConst"), CheckBox).Checked = True
            ' A constant wind from 180 at 10.
            CType(C(frm, "nudPhiWind"), NumericUpDown).Value = 180
            CType(C(frm, "nudVWind"), NumericUpDown).Value = 10
            CType(C(frm, "btnOptimierung"), Button).PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        Assert.True(oRoute.OptimalTrack.blnConstantWind)
        Assert.Equal(datStart.ToString("g"), oRoute.OptimalTrack.datStartDate.ToString("g"))
        Dim intPunkte As Integer = oRoute.OptimalTrack.aoPkt.Length
        Assert.True(intPunkte >= 3)
        Using frm As New frmRoutenOptmierung(oRoute, Nothing)
            Dim grd As Grid_DK = CType(C(frm, "grdPunkte"), Grid_DK)
            ' The grid has two more rows than the optimal track has points; the last row's column
            ' 1 shows the longitude of the track's last point.
            Assert.Equal(2 + intPunkte, grd.Rows.Count)
            Assert.Equal(oRoute.OptimalTrack.aoPkt(intPunkte - 1).geoPos.x_Text, grd(grd.Rows.Count - 1, 1))
            Assert.Equal("10", C(frm, "lblWindV").Text.Substring(0, 2))
        End Using
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Instrumente_ZeigenDieDatenDesKurspiloten()
        Dim oEngine As cEngine = NeueEngine()
        Dim gps As New clsGPS("-1", 4800, "-1", 4800)
        Dim uc As New ucKurspilot, ucNav As New ucKurspilot_NavData, ucAn As New ucKurspilot_Ansteuerung
        Dim ucObj As New ucKurspilot_Objekt, ucAB As New ucAutobahnView
        Try
            ' Koppelnavigation nach Osten, Route mit zwei Punkten im Osten aktiv
            gps.setKN_Position(10, 54) : gps.KN_KueG = 90 : gps.KN_VueG = 6
            gps.NavDatasource = clsGPS.enumGPSDatasource.Koppelnavigation
            oEngine.NavDaten.SetNavDaten(New cGeoPos(10, 54), 90, 6)
            oEngine.Route.Add(New cGeoPos(10.1, 54)) : oEngine.Route.Add(New cGeoPos(10.2, 54))
            oEngine.Route.Aktiv = True
            ' Makes point 0 of the two-point route the target, so the labels show waypoint "1" of
            ' "2".
            oEngine.Route.AnsteuernWegpunkt(oEngine.NavDaten.Position) = 0
            Dim kp As New clsKurspilot(uc, ucNav, ucAn, ucObj, ucAB, gps, oEngine, Nothing)
            kp.Update(True) : kp.Update(True)

            Dim strKurs As String = 90.0.ToString("0.0 °")
            Assert.Equal(strKurs, C(uc, "lblKueG").Text) : Assert.Equal(strKurs, C(ucNav, "lblKueG").Text)
            Assert.Equal(strKurs, C(uc, "lblBRG").Text) : Assert.Equal(strKurs, C(ucAn, "lblBRG").Text)
            Assert.Equal("1", C(uc, "lblWPNr").Text) : Assert.Equal("2", C(uc, "lblRouteAnz").Text)
            Assert.Equal("2", C(ucObj, "lblRouteAnz").Text)
            ' The target lies 0.1° east at 54° N, that is 6 × cos 54° ≈ 3.5 nautical miles.
            Dim strDist As String = (6 * Math.Cos(54 * Math.PI / 180)).ToString("0.0")
            Assert.StartsWith(strDist, C(uc, "lblWPDist").Text) : Assert.StartsWith(strDist, C(ucObj, "lblWPDist").Text)
            ' The course-correction display ends in 0.0°, since the course already points at the
            ' target.
            Assert.EndsWith(0.0.ToString("0.0 °"), C(ucAB, "lblSKK").Text)
            Assert.True(uc.VisibleRoute And ucObj.VisibleRoute)

            ' ohne gültige Daten: Striche
            kp.Update(False)
            Assert.Equal("---", C(uc, "lblKueG").Text) : Assert.False(uc.VisibleRoute)
            Assert.Empty(lstFehler)
        Finally
            ' nicht Dispose: die Timer des Kurspiloten fragen den Port weiter ab
            gps.NavDatasource = clsGPS.enumGPSDatasource.enNo
        End Try
        Using ucW As New ucWindlupe With {.Size = New Size(250, 390)}
            ' Nadel nach Nordost: Punkt (158, 58) auf halber Länge; Neuzeichnen über panBild.Invalidated
            Dim Nadel As Func(Of Boolean) = Function()
                                                Using bmp As New Bitmap(250, 390), g As Graphics = Graphics.FromImage(bmp)
                                                    GetType(ucWindlupe).GetMethod("pan_Paint", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ucW, {Nothing, New PaintEventArgs(g, New Rectangle(0, 0, 250, 390))})
                                                    Return bmp.GetPixel(158, 58).A <> 0
                                                End Using
                                            End Function
            Dim intNeu As Integer
            ' The control is created so that the panel's Invalidated events fire and can be
            ' counted.
            ucW.CreateControl()
            AddHandler C(ucW, "panBild").Invalidated, Sub() intNeu += 1
            ucW.NewWindData(45, 12.5, 60, 10.1, 5.5, 12.3)
            ' The second argument is shown as SWG and the last as the depth, each with one
            ' decimal.
            Assert.Equal(12.5.ToString("0.0"), C(ucW, "lblSWG").Text) : Assert.Equal(12.3.ToString("0.0"), C(ucW, "lblTiefe").Text)
            Assert.True(Nadel())
            ' ohne Daten keine Nadel, mit denselben Daten wieder eine
            ucW.NewWindData()
            Assert.False(Nadel())
            intNeu = 0
            ucW.NewWindData(45, 12.5, 60, 10.1, 5.5, 12.3)
            Assert.True(intNeu > 0 AndAlso Nadel())
            ' Flaute bei gleicher Richtung: die Nadel verschwindet
            intNeu = 0
            ' A speed of 0 with the same direction must still trigger a repaint, but no needle is
            ' drawn.
            ucW.NewWindData(45, 0, 60, 10.1, 5.5, 12.3)
            Assert.True(intNeu > 0 AndAlso Not Nadel())
        End Using
    End Sub

End Class
