Imports IO = System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.Vistanaut
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.GPS

' Tests des Hauptprogramms: Startpfad wie frmStart/frmMain und die Aufgaben des Hauptfensters
' über seine eigenen Handler. Das Hauptfenster entsteht einmal (Startpfad) auf einem frischen
' Benutzerordner; GPS liest eine aufgezeichnete NMEA-Folge am Port COM1 des Port-Ersatzes.
Public Class MainStart
    Implements IDisposable

    ''' <summary>
    ''' The main window shared by every test through the class fixture; Haupt builds a new one
    ''' whenever a test has closed or hidden it.
    ''' </summary>
    Public frm As frmMain
    ''' <summary>
    ''' Start-path results captured in the constructor and asserted later: blnFrisch is true when
    ''' the user folder was missing, and blnNeu and blnDateien hold what Path reported after Init.
    ''' </summary>
    Public blnFrisch, blnNeu, blnDateien As Boolean
    ''' <summary>
    ''' Receives the message of every exception passed to the application's error dialog, because
    ''' the constructor replaces that dialog with a delegate that records the message instead of
    ''' showing a window.
    ''' </summary>
    Public ReadOnly lstFehler As New List(Of String)
    ''' <summary>
    ''' User documents folder whose absence marks a fresh start; it is checked before Path.Init so
    ''' the welcome message can be answered in advance.
    ''' </summary>
    Private ReadOnly strLight As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "DK_Navigation", "VistanautLight")
    ''' <summary>
    ''' A unique temporary application folder per fixture, so database copies and the port folder
    ''' never collide between runs; Dispose deletes it recursively.
    ''' </summary>
    Private ReadOnly strApp As String = IO.Path.Combine(IO.Path.GetTempPath(), "vn_app_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' The repository root is two directory levels above this source file, taken from the
        ' caller path the compiler supplies; the data script runs from there, and the constructor
        ' waits until it has filled strApp.
        Dim strRepo As String = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(Quelle()))
        Process.Start(New ProcessStartInfo("bash", "build/data.sh " & strApp) With {.WorkingDirectory = strRepo, .UseShellExecute = False}).WaitForExit()
        Dim strCom As String = IO.Path.Combine(strApp, "com")
        IO.Directory.CreateDirectory(strCom)
        ' The sentence pair is repeated 2000 times into the COM1 file; the tests later expect a
        ' course starting with 45, a speed starting with 6.0 and a latitude starting with 054°03
        ' from it.
        Const RMC As String = "$GPRMC,100000.00,A,5403.0000,N,01003.0000,E,6.0,45.0,150626,,,A*6E" & vbCrLf & "$GPVTG,45.0,T,,M,6.0,N,11.1,K,A*0B" & vbCrLf
        IO.File.WriteAllText(IO.Path.Combine(strCom, "COM1"), String.Concat(Enumerable.Repeat(RMC, 2000)))
        ' Set before Haupt runs, so the folder holding the COM1 file is already known when the
        ' main window's init starts GPS.
        Environment.SetEnvironmentVariable("VN_COMDIR", strCom)
        ' With this delegate no modal error window can block the UI thread; each exception only
        ' adds its message to lstFehler, and False is returned to the caller.
        TeamKernel.AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                              lstFehler.Add(ex.Message)
                                              Return False
                                          End Function

        ' frmStart: auf einem frischen Benutzerordner erst die Willkommensmeldung, dann Vorlagen kopieren
        blnFrisch = Not IO.Directory.Exists(strLight)
        ' The welcome message is modal, so its answer is queued on a timer first; when the folder
        ' already exists no message is expected and nothing is queued.
        If blnFrisch Then MainTests.Antworte("Button1")
        ' blnFrisch is read before Init so it reflects the folder as it was before the start path
        ' ran.
        Path.Init(strApp)
        blnNeu = Path.IsNewInstallation
        blnDateien = Path.CheckFiles()
        ' Kachel VNMAIN (10..10,1 Ost / 54..54,1 Nord) im Katalog "Testbucht", in der Kartendatenbank dieses Tests
        Using bmp As New Bitmap(256, 256), fs As IO.FileStream = IO.File.Create(Path.Karten & "\VNMAIN.BMP")
            ' The 256 by 256 bitmap matches GroesseXinPix and GroesseYinPix in the row inserted
            ' below, and its file name matches KartenName and the catalog entry.
            bmp.Save(fs, Imaging.ImageFormat.Bmp)
        End Using
        ' Each DB call opens a new clsDatabase on this fixture's own copy under strApp\Daten, so
        ' these inserts stay within the copy.
        With DB("Vistanaut.mdb")
            ' The tile spans 10 to 10.1 east and 54 to 54.1 north; 0.000390625 degrees per pixel
            ' is 0.1 divided by 256, which ties the tile's width in degrees to the bitmap width.
            .ExecuteCommand("INSERT INTO Karten (KartenName, GesamtKartenname, Projektion, Massstab, Masszahl, Aufloesung, GeoLaengeOL, GeoBreiteOL, GeoLaengeUR, GeoBreiteUR, " &
                "GeoLaengeOL_Nav, GeoBreiteOL_Nav, GeoLaengeUR_Nav, GeoBreiteUR_Nav, GradProPixelWO, KonstKO, GroesseXinPix, GroesseYinPix) VALUES " &
                "('VNMAIN.BMP', 'Testbucht', 'MERCATOR', 50000, 50, 50, 10, 54.1, 10.1, 54, 10, 54.1, 10.1, 54, 0.000390625, 4.42, 256, 256)")
            ' Catalog 99 named Testbucht points at the tile; the catalog test selects it by that
            ' name and expects Auswahl.Nummer to be 99.
            .ExecuteCommand("INSERT INTO Katalog VALUES (99, 'Testbucht', '', 'VNMAIN.BMP')")
        End With
        ' COM1 is the name of the port file written above; Dispose later stores -1 as the port
        ' name again.
        clsDaten.GPSPortName = "COM1" : clsDaten.KurspilotAktiv = False
        ' Each MainTests constructor calls Haupt as well; after this first call it returns the
        ' existing window unless a test has closed or hidden it.
        Haupt()
    End Sub

    ''' <summary>Wie modmain: Hauptfenster erzeugen und zeigen; sein TimerInit ruft Init (Engine, GPS, Kurspilot).
    ''' Karten und Wegpunkte liegen in Kopien dieses Tests.</summary>
    Public Function Haupt() As frmMain
        ' A new window is built when none exists, the old one is disposed, or it is hidden, which
        ' is the state the end test leaves after a confirmed end.
        If frm Is Nothing OrElse frm.IsDisposed OrElse Not frm.Visible Then
            ' The old course pilot's send timer is stopped before a new window is built, so it no
            ' longer fires against the GPS port released on closing.
            SendetaktAus()
            frm = New frmMain
            ' New database objects for each window, because closing a window closes the previous
            ' ones, as the end test asserts for dbKarten.
            Databases.dbKarten = DB("Vistanaut.mdb") : Databases.dbWPRouten = DB("WPundRouten.mdb")
            frm.Show()
            ' TimerInit_Tick is called directly instead of waiting for the timer, so engine, GPS
            ' and course pilot exist as soon as Haupt returns.
            MainTests.Rufe(frm, "TimerInit_Tick", Nothing, EventArgs.Empty)
            ' 10.05 E / 54.05 N is the centre of the test tile, so the chart starts on VNMAIN.BMP;
            ' the recorded fix, 54°03' N, is also 54.05.
            CType(MainTests.Rufe(frm, "get_oEngine"), cEngine).setReferencePos(New cGeoPos(10.05!, 54.05!), "VNMAIN.BMP")
        End If
        Return frm
    End Function

    ''' <summary>Im Programm endet mit dem Hauptfenster der Prozess; hier liefe der Sendetakt des Kurspiloten
    ''' gegen den beim Schließen freigegebenen GPS-Port weiter.</summary>
    Private Sub SendetaktAus()
        ' Two chained reflection calls reach the course pilot and then its send timer; before the
        ' first window is built nothing is stopped.
        If frm IsNot Nothing Then CType(MainTests.Rufe(MainTests.Rufe(frm, "get_oKurspilot"), "get_timerSendGPS"), Timer).Stop()
    End Sub

    Private Function DB(ByVal strName As String) As TeamKernel.clsDatabase
        ' Each call returns a new clsDatabase object on the named file in the fixture's Daten
        ' folder.
        Return New TeamKernel.clsDatabase(IO.Path.Combine(strApp, "Daten", strName))
    End Function

    Private Shared Function Quelle(<Runtime.CompilerServices.CallerFilePath> Optional ByVal strPfad As String = "") As String
        ' The compiler fills strPfad with the full path of this source file at the call site, so
        ' the repository is found without a configured root.
        Return strPfad
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' When the window still exists it is ended like a user would, with the confirmation queued
        ' as Button1 before the End button is clicked.
        If Not frm.IsDisposed Then
            MainTests.Antworte("Button1")
            CType(MainTests.Rufe(frm, "get_btnEnde"), Button).PerformClick()
        End If
        SendetaktAus()
        clsDaten.GPSPortName = "-1" : clsDaten.Save()
        ' The tile lies in the chart folder Path.Karten rather than under strApp, so it is deleted
        ' separately.
        IO.File.Delete(Path.Karten & "\VNMAIN.BMP")
        IO.Directory.Delete(strApp, True)
    End Sub
End Class

Public Class MainTests
    Implements IClassFixture(Of MainStart)

    Private ReadOnly st As MainStart
    Private ReadOnly frm As frmMain
    ''' <summary>
    ''' Reaches both public and non-public instance members, which Rufe, Feld and Druecke need for
    ''' event handlers, protected mouse methods and getters such as get_oEngine.
    ''' </summary>
    Private Const BF As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New(ByVal oStart As MainStart)
        ' xUnit creates a new MainTests for each test but shares one MainStart, so calling Haupt
        ' here gives every test a visible window, even after the end test closed it.
        st = oStart : frm = st.Haupt()
    End Sub

#Region "Hilfen"
    ''' <summary>Führt act aus, sobald im Fenster des Typs strTyp der Knopf strKnopf sichtbar ist (modale Dialoge).</summary>
    Public Shared Sub ImDialog(ByVal strTyp As String, ByVal strKnopf As String, ByVal act As Action(Of Form))
        ' Polls every 100 ms instead of blocking, because the next call of the test shows the
        ' dialog modally and its message loop keeps this timer ticking.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType.Name = strTyp AndAlso x.Visible)
                               ' Waits until a visible form of that type shows the named button
                               ' somewhere in its control tree; until then each tick returns
                               ' without acting.
                               If f Is Nothing OrElse Not f.Controls.Find(strKnopf, True).Any(Function(c) c.Visible) Then Exit Sub
                               ' Stops and disposes the timer on the first match, so one ImDialog
                               ' call handles exactly one dialog.
                               t.Stop() : t.Dispose()
                               ' BeginInvoke defers act until the tick handler has returned, so
                               ' act runs on the dialog's message loop and may itself wait in
                               ' Warte or queue a nested dialog.
                               f.BeginInvoke(New MethodInvoker(Sub() act(f)))
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Beantwortet die nächste Meldung (Msg_DK): Button1 = OK/Ja, Button2 = Nein.</summary>
    Public Shared Sub Antworte(ByVal strKnopf As String)
        ' Must be called before the action that shows the message, since it only arms a timer that
        ' looks for the next visible frmDialog.
        ImDialog("frmDialog", strKnopf, Sub(f) Klick(f, strKnopf))
    End Sub

    Public Shared Function Ctl(Of T As Control)(ByVal f As Control, ByVal strName As String) As T
        ' Searches all nested controls and uses the first match; a missing name raises
        ' IndexOutOfRangeException on the empty result.
        Return CType(f.Controls.Find(strName, True)(0), T)
    End Function

    Public Shared Sub Klick(ByVal f As Control, ByVal strName As String)
        Ctl(Of Button)(f, strName).PerformClick()
    End Sub

    Public Shared Function Rufe(ByVal o As Object, ByVal strName As String, ParamArray aArgs() As Object) As Object
        ' Finds the method by exact name, so property getters are called as get_Name; exceptions
        ' thrown by the called method arrive wrapped in TargetInvocationException.
        Return o.GetType.GetMethod(strName, BF).Invoke(o, aArgs)
    End Function

    ''' <summary>Maustaste auf einem Menüknopf wie vom Benutzer (Vorab-Ereignis, Umschalten, Press), dann Maus weg:
    ''' das hält den Wiederholtakt an, der sonst nach dem Schließen des Fensters weiterliefe.</summary>
    Private Sub Druecke(ByVal strName As String)
        Dim btn As Control = Feld(Of Control)(strName)
        Dim ea As New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
        ' The mouse methods are protected members of Control and are looked up on Control itself,
        ' so this works for any derived button class.
        GetType(Control).GetMethod("OnMouseDown", BF).Invoke(btn, {ea})
        GetType(Control).GetMethod("OnMouseUp", BF).Invoke(btn, {ea})
        GetType(Control).GetMethod("OnMouseLeave", BF).Invoke(btn, {EventArgs.Empty})
    End Sub

    Private Sub KlickM(ByVal strName As String)
        Feld(Of Button)(strName).PerformClick()
    End Sub

    Private Function Feld(Of T)(ByVal strName As String) As T
        ' Goes through the generated getter get_Name, which serves designer controls and ordinary
        ' properties alike.
        Return CType(Rufe(frm, "get_" & strName), T)
    End Function

    Private ReadOnly Property Engine() As cEngine
        Get
            Return Feld(Of cEngine)("oEngine")
        End Get
    End Property

    Private Shared Function Warte(ByVal fn As Func(Of Boolean)) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew
        ' Gives up after 8 seconds and pumps messages every 20 ms, so timers and GPS updates on
        ' the UI thread can run while waiting.
        Do Until fn() OrElse sw.ElapsedMilliseconds > 8000
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
        ' Returns the condition evaluated once more, so a timeout yields False and the caller's
        ' assertion fails.
        Return fn()
    End Function
#End Region

    <Fact>
    Public Sub Start_FrischerOrdner_HauptfensterMitEngineGPSUndKurspilot()
        ' blnNeu is only required when the folder really was fresh; on a machine that already had
        ' the folder either value is accepted.
        If st.blnFrisch Then Assert.True(st.blnNeu)
        Assert.True(st.blnDateien)
        Assert.Empty(st.lstFehler)
        Assert.True(IO.File.Exists(Path.DB_Karten) AndAlso IO.File.Exists(Path.DB_LogbuchStandard))
        Assert.NotNull(Engine)
        Assert.NotNull(Feld(Of clsGPS)("oGPS").PortGPS)
        Assert.NotNull(Feld(Of clsKurspilot)("oKurspilot"))
        Assert.True(Feld(Of Control)("panKarte").Visible)
        Assert.False(Feld(Of Control)("panIntro").Visible)
        ' Diese Ausgabe: gesperrte Einstiege bleiben gesperrt
        For Each s In {"btnRouten", "btnWegpunkte", "btnPeilung", "btnKreuzPeilung", "btnAlarmZonen", "btnTextmarkierungen", "btnLogbuch",
                       "btnHafenhandbuch", "btnDetailplan", "BtnMOB", "btnWetterStroemung", "btnAIS", "btnNavionics"}
            ' The button name is the assertion message, so a failure names the enabled button.
            Assert.False(Feld(Of Control)(s).Enabled, s)
        Next
    End Sub

    <Fact>
    Public Sub Ansicht_ZoomDrehenNeigenVerschiebenZuruecksetzen()
        ' Centring off, so GPS updates do not move the reference point while the test measures
        ' shifts.
        Feld(Of BelneNix.ButtonMenu_DK)("btnKarteZentr").Checked = False
        Dim e As cEngine = Engine
        ' ESC first resets zoom, rotation and tilt to 1, 0 and 0, so the expected values do not
        ' depend on earlier tests.
        KlickM("btnESC")
        Druecke("btnZoomPlus") : Assert.Equal(1.25!, e.Zoomfaktor, 3)
        ' Each minus divides by 1.25: from 1.25, one step gives 1 and a second gives 0.8.
        Druecke("btnZoomMinus") : Druecke("btnZoomMinus") : Assert.Equal(0.8!, e.Zoomfaktor, 3)
        Druecke("btnKarteDrehen_rechts") : Assert.Equal(1.0!, e.ChartRotation)
        Druecke("btnKarteNeigungAb") : Assert.Equal(1.0!, e.ChartNeigung)
        ' Schiebekreuz nach rechts, Ziffernblock 4 nach links
        Dim x As Single = e.geoRefpunkt.x
        ' The arguments 1, 2, 0 press the right-hand cell of the move cross; a larger x afterwards
        ' shows the move east.
        Rufe(frm, "CBtnMove_Cell_Press", Feld(Of Control)("CBtnMove"), 1, 2, 0)
        Assert.True(e.geoRefpunkt.x > x)
        x = e.geoRefpunkt.x
        Rufe(frm, "frmMain_KeyDown", frm, New KeyEventArgs(Keys.NumPad4))
        Assert.True(e.geoRefpunkt.x < x)
        KlickM("btnESC")
        Assert.Equal({1.0!, 0, 0}, {e.Zoomfaktor, e.ChartRotation, e.ChartNeigung})
    End Sub

    <Fact>
    Public Sub GPS_KurspilotZeigtPositionKursFahrt_FolgenNordKursSatelliten()
        ' Reads the text of a named label anywhere inside the course pilot's navigation data
        ' control.
        Dim Text As Func(Of String, String) = Function(n) Feld(Of Control)("UcKP_NavData").Controls.Find(n, True)(0).Text
        ' Warte is needed because the labels only fill once GPS has parsed sentences from the port
        ' file; the label text is the failure message.
        Assert.True(Warte(Function() Text("lblKueG").StartsWith("45")), Text("lblKueG"))
        Assert.StartsWith("6.0", Text("lblVueg"))
        Assert.StartsWith("054°03", Text("lblBreiteGPS"))
        ' When the pilot is already on, one press turns it off, so the next press always turns it
        ' on.
        If Feld(Of BelneNix.ButtonMenu_DK)("btnKurspilot").Checked Then Druecke("btnKurspilot")
        Druecke("btnKurspilot")
        Assert.True(Feld(Of Control)("panKPParent").Visible)
        ' Showing the pilot must move the navigation data panel into panKPParent.
        Assert.Same(Feld(Of Control)("panKPParent"), Feld(Of Control)("panMoveKP_NavData").Parent)
        ' der Karte folgen, Nord oben, Kurs oben
        Feld(Of BelneNix.ButtonMenu_DK)("btnKarteZentr").Checked = True
        ' With centring on, the engine follows the GPS fix, so the reference y reaches 54.05
        ' within 0.01.
        Assert.True(Warte(Function() Math.Abs(Engine.geoRefpunkt.y - 54.05) < 0.01))
        Druecke("btnNorth_Up") : Assert.Equal(enumKartenausrichtung.caNorth, Engine.NavDaten.Kartenausrichtung)
        Druecke("btnKurs_Up") : Assert.Equal(enumKartenausrichtung.caCourse, Engine.NavDaten.Kartenausrichtung)
        ' A second press on course-up switches on to GPS orientation.
        Druecke("btnKurs_Up") : Assert.Equal(enumKartenausrichtung.caGPS, Engine.NavDaten.Kartenausrichtung)
        ' The satellite dialog is modal, so its handler is queued before the click; Warte then
        ' pumps messages until the RMC field shows something other than "--".
        ImDialog("frmSatellitenInfo", "btnCancel", Sub(f)
                                                      Assert.True(Warte(Function() f.Controls.Find("lblRMC", True).Any(Function(c) c.Text <> "--")))
                                                      Klick(f, "btnCancel")
                                                  End Sub)
        KlickM("btnSatelliten")
    End Sub

    <Fact>
    Public Sub Koppelnavigation_AusDemPositionsdialog_KursUndFahrtTasten()
        Dim gps As clsGPS = Feld(Of clsGPS)("oGPS")
        ImDialog("frmPosition", "btnOK", Sub(f)
                                             ' Course and speed are entered in the position dialog
                                             ' that the dead reckoning button opens.
                                             Ctl(Of NumericUpDown)(f, "nudKueG").Value = 90
                                             Ctl(Of NumericUpDown)(f, "nudVueG").Value = 6
                                             Klick(f, "btnOK")
                                         End Sub)
        Druecke("btnKoppelNav")
        Assert.Equal(clsGPS.enumGPSDatasource.enKoppelNav, gps.NavDatasource(Date.MinValue))
        Assert.Equal({90.0, 6.0}, {gps.KN_KueG, gps.KN_VueG})
        Assert.True(Feld(Of Control)("panKoppelNav").Visible)
        ' KuegPP raises the course from 90 to 100 and VuegM lowers the speed from 6.0 to 5.9; the
        ' speed is rounded because a 0.1 step is not exact in binary floating point.
        Druecke("btnKoppel_KuegPP") : Druecke("btnKoppel_VuegM")
        Assert.Equal({100.0, 5.9}, {gps.KN_KueG, Math.Round(gps.KN_VueG, 1)})
        Assert.Equal("100" & BelneNix.DKText.DG, Feld(Of Control)("LblKueG").Text)
        Druecke("btnGPS")
        Assert.Equal(clsGPS.enumGPSDatasource.enGPS, gps.NavDatasource(Date.MinValue))
        Assert.False(Feld(Of Control)("panKoppelNav").Visible)
    End Sub

    <Fact>
    Public Sub Position_Zentriert_KatalogWaehlenUndLaden()
        ' Centring off, so the position chosen in the dialog is not replaced by the GPS fix.
        Feld(Of BelneNix.ButtonMenu_DK)("btnKarteZentr").Checked = False
        ImDialog("frmPosition", "btnOK", Sub(f)
                                             Ctl(Of ucPositionInput)(f, "UcPositionInput1").GeoPos = New cGeoPos(10.02!, 54.03!)
                                             Klick(f, "btnOK")
                                         End Sub)
        KlickM("btnPosition")
        Assert.Equal(10.02, Engine.geoRefpunkt.x, 3) : Assert.Equal(54.03, Engine.geoRefpunkt.y, 3)
        ImDialog("frmKatalog", "btnOK", Sub(f)
                                            Dim grd As BelneNix.Grid_DK = Ctl(Of BelneNix.Grid_DK)(f, "grdKataloge")
                                            ' Chooses the row whose first column is Testbucht
                                            ' rather than a fixed row index; First throws
                                            ' InvalidOperationException when no row matches.
                                            grd.Row = Enumerable.Range(0, grd.Rows.Count).First(Function(i) CStr(grd(i, 0)) = "Testbucht")
                                            Klick(f, "btnOK")
                                        End Sub)
        KlickM("btnKatalogWahl")
        Assert.Equal(99, cKatalog.Auswahl.Nummer)
        ' 10.02 / 54.03 lies inside the tile's 10 to 10.1 / 54 to 54.1, which is why the position
        ' survives loading the catalog.
        KlickM("btnKatalogLaden")
        ' die Position liegt auf der Karte des Katalogs: sie bleibt, die Kachel ist geladen
        Assert.Equal(10.02, Engine.geoRefpunkt.x, 3)
        Assert.Equal("VNMAIN.BMP", Engine.PosKarten.Karte(0).strDateiname)
    End Sub

    <Fact>
    Public Sub Peilung_WinkelAusDemDialog_AmBezugspunkt()
        ' btnPeilung ist in dieser Ausgabe gesperrt: der Handler des Winkelknopfs im Peilungsmenü direkt
        Feld(Of BelneNix.ButtonMenu_DK)("btnKarteZentr").Checked = False
        ' The bearing is expected at exactly this reference point, checked after the dialog.
        Engine.setReferencePos_KeepChart(New cGeoPos(10.03!, 54.02!))
        ImDialog("frmRWK", "btnOK", Sub(f)
                                        Ctl(Of NumericUpDown)(f, "nudRWK").Value = 120
                                        Klick(f, "btnOK")
                                    End Sub)
        Rufe(frm, "btnPeilungWinkel_Click", Nothing, EventArgs.Empty)
        Assert.Equal(120.0!, Engine.Peilung.RWK, 3)
        Assert.Equal(10.03, Engine.Peilung.Position.x, 3) : Assert.Equal(54.02, Engine.Peilung.Position.y, 3)
    End Sub

    <Fact>
    Public Sub Optionen_InstrumenteDistanzringeKartenobjekte()
        Druecke("btnOptionen")
        Assert.True(Feld(Of Control)("panOptionen").Visible)
        ' The current value is read first, so the toggle is checked against it whatever earlier
        ' tests left.
        Dim blnPlan As Boolean = clsDaten.PlanortControlAktiv
        Druecke("btnInstrPlanort")
        Assert.Equal(Not blnPlan, clsDaten.PlanortControlAktiv)
        Assert.Equal(Not blnPlan, Feld(Of Control)("panMovePlanortControl").Visible)
        ' From a spacing of 1 nm, one plus step is expected to give 1.1 nm.
        clsDaten.DistanzRingeNachZeit = False : clsDaten.DistanzRingeValue = 1
        Druecke("btnDRingePlus")
        Assert.Equal(1.1, Engine.Distanzringe.Abstand_sm, 3)
        ' The comma is replaced so the check also passes where the culture writes 1,1.
        Assert.StartsWith("1.1", Feld(Of Control)("lblDistRinge").Text.Replace(",", "."))
        Druecke("btnChartObjekteAnAus")
        ' Whichever state the toggle ends in, the setting must equal the button's Checked value.
        Assert.Equal(Feld(Of BelneNix.ButtonMenu_DK)("btnChartObjekteAnAus").Checked, clsDaten.SchiffsobjekteAnzeige)
        Druecke("btnOptionen")
        Assert.False(Feld(Of Control)("panOptionen").Visible)
    End Sub

    <Fact>
    Public Sub GRIB_ZeitknoepfeUndDatumUnterDerTitelleiste()
        ' btnWetterStroemung ist in dieser Ausgabe gesperrt: sein Handler zeigt das GRIB-Feld wie der Knopf
        Dim btnW As Control = Feld(Of Control)("btnWetterStroemung")
        ' The handler is called with sender and checked value True; the call with False at the end
        ' hides the panel again.
        Rufe(frm, "btnWetterStroemung_CheckedChange", btnW, True)
        Dim pan As Control = Feld(Of Control)("panMoveGRIB")
        Assert.True(pan.Visible)
        For Each s In {"btnGRIB_Time_Minus", "btnGRIB_Time_Plus", "lblGRIB_Datum"}
            Dim c As Control = Feld(Of Control)(s)
            ' GetChildAtPoint at the control's centre must return the control itself, so no other
            ' child of the panel covers it.
            Assert.Same(c, pan.GetChildAtPoint(New Point(c.Left + c.Width \ 2, c.Top + c.Height \ 2)))
        Next
        Rufe(frm, "btnWetterStroemung_CheckedChange", btnW, False)
    End Sub

    <Fact>
    Public Sub Vollbild_Eckmenues_Nachtmodus_Standby()
        Druecke("btnVollbild")
        Assert.False(Feld(Of Control)("btnZoomPlus").Visible)
        Assert.True(Feld(Of Control)("btnEnde").Visible AndAlso Feld(Of Control)("btnVollbild").Visible)
        Druecke("btnVollbild")
        Assert.True(Feld(Of Control)("btnZoomPlus").Visible)
        ' Minimizing the top-left corner must reveal its maximize button and hide the OL menu area
        ' in the engine.
        KlickM("btnMinimizeOL_h")
        Assert.True(Feld(Of Control)("btnMaximaizeOL").Visible)
        Assert.False(Engine.MenuArea.Visible(BelneNix.DKConst.enumMenuBereich.OL))
        Druecke("btnMaximaizeOL")
        Assert.False(Feld(Of Control)("btnMaximaizeOL").Visible)
        Assert.True(Engine.MenuArea.Visible(BelneNix.DKConst.enumMenuBereich.OL))
        Druecke("btnNachtsichtModus")
        Assert.True(BelneNix.DKConst.NachtsichtModus AndAlso cEngine.isNachsichtmodus)
        Druecke("btnNachtsichtModus")
        Assert.False(BelneNix.DKConst.NachtsichtModus)
        KlickM("btnStandby")
        Assert.True(Engine.Standby)
        ' wieder hergestellt (ohne Fenstermanager unter Xvfb meldet niemand die Größe: der Handler direkt)
        frm.WindowState = FormWindowState.Normal
        ' Standby must end once the resize handler sees the window in normal state again.
        Rufe(frm, "frmMain_Resize", frm, EventArgs.Empty)
        Assert.False(Engine.Standby)
    End Sub

    <Fact>
    Public Sub Eckmenues_MinimierenVerbirgtDieKnoepfeDerEcke_MenueAusBeideOberen()
        ' Ecke unten rechts minimieren: ihre Knöpfe gehen, die der anderen Ecken bleiben
        KlickM("btnMinimizeUR_h")
        Assert.False(Feld(Of Control)("btnZoomPlus").Visible)
        ' The End, satellite and MOB buttons belong to other corners and must stay visible.
        Assert.True(Feld(Of Control)("btnEnde").Visible AndAlso Feld(Of Control)("btnSatelliten").Visible AndAlso Feld(Of Control)("BtnMOB").Visible)
        Druecke("btnMaximaizeUR")
        Assert.True(Feld(Of Control)("btnZoomPlus").Visible)
        ' Menü aus: beide oberen Ecken gehen und kommen wieder
        Druecke("btnMnuObenAus")
        ' Fails if either top button is still visible.
        Assert.False(Feld(Of Control)("btnBetriebsEinstellungen").Visible OrElse Feld(Of Control)("btnSatelliten").Visible)
        Assert.True(Feld(Of Control)("btnZoomPlus").Visible)
        Druecke("btnMnuObenAus")
        Assert.True(Feld(Of Control)("btnBetriebsEinstellungen").Visible AndAlso Feld(Of Control)("btnSatelliten").Visible)
    End Sub

    <Fact>
    Public Sub Schatztruhe_Layout_UndBetriebseinstellungen()
        ' Set inside the dialog handler and read after KlickM returns, which happens only once the
        ' modal dialog has closed.
        Dim blnRefresh As Boolean
        ImDialog("frmSchatztruhe", "btnLayout", Sub(f)
                                                    ' The layout dialog opens from inside the
                                                    ' treasure-chest dialog, so its handler is queued
                                                    ' before the layout button is clicked.
                                                    ImDialog("frmLayout", "btnSave", Sub(g) Klick(g, "btnSave"))
                                                    Klick(f, "btnLayout")
                                                    blnRefresh = CType(f, frmSchatztruhe).blnRefresh
                                                    Klick(f, "btnCancel")
                                                End Sub)
        KlickM("btnSchatztruhe")
        Assert.True(blnRefresh)
        ' Mod 5 + 1 always lies in 1..5 and differs from a current count in that range: 3 gives 4,
        ' 5 gives 1.
        Dim intAnz As Integer = clsDaten.DistanzRingeAnz Mod 5 + 1
        ImDialog("frmBetriebsEinstellungen", "btnSave", Sub(f)
                                                            Ctl(Of NumericUpDown)(f, "nudDRAnzahl").Value = intAnz
                                                            Klick(f, "btnSave")
                                                        End Sub)
        KlickM("btnBetriebsEinstellungen")
        Assert.Equal(intAnz, Engine.Distanzringe.AnzahlKreise)
    End Sub

    <Fact>
    Public Sub Ende_FragtNach_SpeichertUndSchliesstDatenbanken()
        ' Button2 answers No, so the window must stay visible.
        Antworte("Button2")
        KlickM("btnEnde")
        Assert.True(frm.Visible)
        ' After the confirmed end, Reload must read 7 back from the saved settings.
        clsDaten.Bezugsgeschwindigkeit = 7
        Antworte("Button1")
        KlickM("btnEnde")
        Assert.False(frm.Visible)
        Assert.False(Databases.dbKarten.isOpen)
        clsDaten.Reload()
        Assert.Equal(7, clsDaten.Bezugsgeschwindigkeit)
    End Sub
End Class
