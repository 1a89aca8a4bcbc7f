' Main form of the chart program, covering startup, submenu state and GPS status display. The
' constructor sizes the form to the screen, shows the intro panel and prepares databases, layout
' and menus. Init then creates the chart engine (through InitEngine), the GPS object with its port
' checks and the course pilot in that order, because the course pilot needs both, and applies the
' stored settings. The Update* methods read engine state into the submenu buttons, and UpdateMenu
' records which submenu is shown in oProgSettings, which UpdateKreuzpeilungMenu checks. The
' GPSStatus setter turns the data source and status into the icon, the status label, course pilot
' data and route steering.
#Region "Imports"

Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Resources
Imports System.Net.Mail
Imports elvelix.vistanaut.VistaCore.clsGlobal
Imports TEAM_RegCore.RegCore
Imports C1.Win.C1FlexGrid
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.GPS
Imports BelneNix.DKConst

#End Region

Partial Public Class frmMain
    Inherits BelneNix.Form_DK

#Region "Member"

    ''' <summary>
    ''' True when the primary screen's working area is at least 1150 pixels wide. It is computed in
    ''' the constructor and again in Init.
    ''' </summary>
    Private blnKurspilotRechts As Boolean = False

    ''' <summary>
    ''' Holds the current submenu, written by UpdateMenu, and blnZentrumGPS, which Init uses to
    ''' enable the map orientation buttons.
    ''' </summary>
    Private oProgSettings As New clsProgramSettings

    Private intVal As Integer = 0 'Int32 - Zwischenwert für die Übergabe an progressbars
    Private intCount As Integer = 0 'Int32 für Schleifen
    Private intLevel As Integer = 0 'Int32 Ebenen für For-schleifen
    ''' <summary>
    ''' Set by InitEngine when the chart engine cannot be created, so that Init returns before it
    ''' uses oEngine.
    ''' </summary>
    Private blnCloseForm As Boolean = False
    Private blnCancelLoad As Boolean = False

    ''' <summary>
    ''' Both cursors are loaded from resources embedded with the form's type; Init loads them again.
    ''' </summary>
    Private curKarte As New System.Windows.Forms.Cursor(Me.GetType(), "CURSOR_KARTE.CUR")
    Private curKarteNacht As New System.Windows.Forms.Cursor(Me.GetType(), "CURSOR_KARTE_NACHT.CUR")

    ''' <summary>
    ''' Backing field of GPSStatus. It starts at no signal, so the first assignment of any other
    ''' status counts as a change and refreshes the instruments.
    ''' </summary>
    Private udtGPSStatus As enumGPSStatus = enumGPSStatus.enKeinSignal

    Private intTM_Move As Integer = -1

    Private colMnuRoute As New Collection
    Private colMnuPeilung As New Collection
    Private colMnuKreuzpeilung As New Collection
    Private colMnuAlarmzonen As New Collection
    Private colMnuTextmarkierungen As New Collection

#End Region

#Region "Form Create"

    ''' <summary>
    ''' Builds the form and the intro screen. Engine, GPS and course pilot are not created here;
    ''' Init does that.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Uses the full screen bounds, not the working area, so the form covers the whole primary
        ' screen.
        Size = New System.Drawing.Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        blnKurspilotRechts = Screen.PrimaryScreen.WorkingArea.Width >= 1150

        Me.Size_PanelKarte(clsDaten.KurspilotAktiv)

        panIntro.Visible() = False

        lblAppName.Text() = BelneNix.DKConst.ApplicationName_lang
        lblVersion.Text() = My.Resources.LightVersion
        lblStartinfo.Text() = My.Resources.Programmstart

        ' Shown only after the name, version and start text are set, and brought to front so it
        ' covers the other controls during startup.
        panIntro.Visible() = True
        panIntro.BringToFront()

        clsYNP4.setMainForm(Me)

        elvelix.vistanaut.VistaCore.Databases.Init()

        Layouts.clsLayout.SetLayout(clsDaten.LayoutNr)
        panMoveAutobahn.StandardZoom = 2
        Config.clsDaten.Instrumente_KPNavData = True


        InitMenu()

    End Sub

#End Region

    ''' <summary>
    ''' Only runs while the cross bearing submenu is shown. The angle buttons are enabled when the
    ''' checked bearing is active. If the checked bearing is not active, mouse position mode is
    ''' selected instead. Example: bearing 1 checked and inactive gives disabled angle buttons and
    ''' checks btnKPeilung_PosMaus.
    ''' </summary>
    Private Sub UpdateKreuzpeilungMenu()
        If oProgSettings.udtSubmenu <> enumSubmenu.enKreuzpeilung Then Exit Sub

        Dim blnPeilung_aktiv As Boolean = (oEngine.KreuzPeilung1.Aktiv And btnKPeilung1.Checked) Or (oEngine.KreuzPeilung2.Aktiv And btnKPeilung2.Checked)

        btnKPeilungWinkel.Enabled = blnPeilung_aktiv
        btnKPeilungWinkelMaus.Enabled = blnPeilung_aktiv

        If (Not oEngine.KreuzPeilung1.Aktiv And btnKPeilung1.Checked) Or (Not oEngine.KreuzPeilung2.Aktiv And btnKPeilung2.Checked) Then
            btnKPeilung_PosMaus.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Time buttons and labels are set only when weather data exist and a time index is set. If
    ''' Time is Nothing, the buttons keep their earlier state. Example: five time entries (upper
    ''' bound 4) with TimeID 4 enable minus and disable plus.
    ''' </summary>
    Private Sub UpdateGRIBMenue()

        If oEngine.Wetter.TimeID >= 0 And oEngine.Wetter.Exist Then
            If Not oEngine.Wetter.Time Is Nothing Then
                btnGRIB_Time_Minus.Enabled = oEngine.Wetter.TimeID > 0
                btnGRIB_Time_Plus.Enabled = oEngine.Wetter.TimeID < oEngine.Wetter.Time.GetUpperBound(0)
                Dim dblDate As Date = CType(oEngine.Wetter.Time(oEngine.Wetter.TimeID), Date)
                ' The time entry is shown as day.month.year and as 24-hour time on two labels.
                lblGRIB_Datum.Text = dblDate.ToString("dd.MM.yyyy")
                lblGRIB_Uhrzeit.Text = dblDate.ToString("HH:mm:ss")
            End If
        Else
            btnGRIB_Time_Minus.Enabled = False
            btnGRIB_Time_Plus.Enabled = False
            lblGRIB_Datum.Text = "--.--.----"
            lblGRIB_Uhrzeit.Text = "--:--:--"
        End If

    End Sub

    ''' <summary>
    ''' Point-count thresholds for the alarm zone being edited: save and insert-middle need 2
    ''' points, move and delete need 1, and close needs 3. Example: 2 points enable save, insert,
    ''' move and delete, but not close. A closed zone blocks appending at the end and adding the
    ''' position.
    ''' </summary>
    Private Sub UpdateAlarmzonenMenu()

        Dim blnAzEdit As Boolean = Not oEngine.Alarmzonen.AlarmZoneEdit Is Nothing

        btnAZ_Aus.Enabled = blnAzEdit
        btnAZ_Move.Enabled = blnAzEdit
        btnAZ_Del.Enabled = blnAzEdit
        btnAZ_Close.Enabled = blnAzEdit
        btnAZ_AddMdl.Enabled = blnAzEdit
        btnAZ_Save.Enabled = blnAzEdit

        If blnAzEdit Then
            btnAZ_Save.Enabled = oEngine.Alarmzonen.AlarmZoneEdit.AnzahlPunkte >= 2
            btnAZ_AddMdl.Enabled = oEngine.Alarmzonen.AlarmZoneEdit.AnzahlPunkte >= 2
            btnAZ_Move.Enabled = oEngine.Alarmzonen.AlarmZoneEdit.AnzahlPunkte >= 1
            btnAZ_Del.Enabled = oEngine.Alarmzonen.AlarmZoneEdit.AnzahlPunkte >= 1
            btnAZ_Close.Enabled = oEngine.Alarmzonen.AlarmZoneEdit.AnzahlPunkte >= 3
            btnAZ_Close.Checked = oEngine.Alarmzonen.AlarmZoneEdit.Closed
            btnAZ_AddEnd.Enabled = Not oEngine.Alarmzonen.AlarmZoneEdit.Closed
            btnAT_AddPos.Enabled = Not oEngine.Alarmzonen.AlarmZoneEdit.Closed

        Else
            btnAZ_Close.Checked = False
            btnAZ_AddEnd.Enabled = True
            btnAT_AddPos.Enabled = True

        End If

        ' Runs after the enabling above, so a mode button that has just been disabled cannot stay
        ' as the selected mode.
        CheckAZMenu(btnAZ_Del)
        CheckAZMenu(btnAZ_Move)
        CheckAZMenu(btnAZ_AddMdl)

    End Sub

    ''' <summary>
    ''' If the given button is checked but disabled, append-at-end mode is checked instead, which
    ''' keeps a usable edit mode selected.
    ''' </summary>
    Private Sub CheckAZMenu(ByRef btn As BelneNix.ButtonMenu_DK)
        If Not btn.Enabled And btn.Checked Then
            btnAZ_AddEnd.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the new submenu and shows only its panel. The dead reckoning and film panels follow
    ''' the navigation data source, not the submenu, so they can be visible next to any submenu.
    ''' </summary>
    Private Sub UpdateMenu(ByVal udtNewSubmenu As enumSubmenu)

        '1. Submenu anzeigen
        oProgSettings.udtSubmenu = udtNewSubmenu

        ' Navigation data display is turned off on every submenu switch.
        oEngine.NavDaten.Aktiv = False

        panRouten.Visible = (udtNewSubmenu = enumSubmenu.enRouten)
        panWegpunkte.Visible = (udtNewSubmenu = enumSubmenu.enWegpunkt)
        panPeilung.Visible = (udtNewSubmenu = enumSubmenu.enPeilung)
        panKreuzPeilung.Visible = (udtNewSubmenu = enumSubmenu.enKreuzpeilung)
        panOptionen.Visible = (udtNewSubmenu = enumSubmenu.enOptionen)
        panKoppelNavPosWahl.Visible = (udtNewSubmenu = enumSubmenu.enInfoKoppelnav)
        panAlarmzonen.Visible = (udtNewSubmenu = enumSubmenu.enAlarmzonen)
        panTextmarkierungen.Visible = (udtNewSubmenu = enumSubmenu.enTextmarkierungen)

        panKoppelNav.Visible = (oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.enKoppelNav)
        panFilm.Visible = (oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.Film)

    End Sub

    ''' <summary>
    ''' Acts only when an edited alarm zone exists and is not saved. A zone with no points is
    ''' deleted without asking. Otherwise the user is asked, and the extra text is put on a new line
    ''' of the message. If the answer is No or saving fails, a new zone (DB_ID -1) is deleted and an
    ''' existing zone reloads its points from the database, which discards the edits.
    ''' </summary>
    Private Sub CheckAlarmzonenSaved(ByVal strZusatzText As String)
        '1. Wenn Alarmzonenbearbeitung abbrechen -> Alarmzonen nicht speichern 
        '   Datenbyteme - Wenn ID = -1

        If Not oEngine.Alarmzonen.AlarmZoneEdit Is Nothing AndAlso Not oEngine.Alarmzonen.AlarmZoneEdit.Saved Then

            If oEngine.Alarmzonen.AlarmZoneEdit.AnzahlPunkte = 0 Then
                oEngine.Alarmzonen.Delete(oEngine.Alarmzonen.AlarmZoneEdit.DB_ID)
                Exit Sub
            End If


            Dim strMsg As String = My.Resources.AlarmZonenSave
            Dim strName As String = oEngine.Alarmzonen.AlarmZoneEdit.Name
            ' The name is quoted only when it is non-empty, so an unnamed zone leaves no empty
            ' quotes in the message.
            If Not strName = "" Then strName = "'" & strName & "'"
            strMsg = strMsg.Replace("%i", strName)
            strMsg = strMsg.Replace("%j", vbNewLine & strZusatzText)

            Dim blnOK As Boolean = False

            Dim msg As System.Windows.Forms.DialogResult = BelneNix.Msg_DK.Message(strMsg, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1)

            If msg = Windows.Forms.DialogResult.Yes Then
                ' DB_ID -1 marks a zone that is not yet in the database. Only an existing zone is
                ' written directly; a new one goes through AlarmzonseSave, whose result decides
                ' whether the edits are kept.
                If Not oEngine.Alarmzonen.AlarmZoneEdit.DB_ID = -1 Then
                    oEngine.Alarmzonen.AlarmZoneEdit.SaveDB()
                    blnOK = True
                Else
                    blnOK = AlarmzonseSave()
                End If
            End If

            If Not blnOK Then
                If oEngine.Alarmzonen.AlarmZoneEdit.DB_ID = -1 Then
                    oEngine.Alarmzonen.Delete(-1)
                Else
                    oEngine.Alarmzonen.AlarmZoneEdit.LoadPunkteDB()
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' The setter stores the status first but notes beforehand whether it changed. With the GPS
    ''' source, icon and label follow the status, and the course pilot's GPS data are reset for no
    ''' signal and invalid data. Dead reckoning and film report valid data to the course pilot. Any
    ''' other source reports no signal. Exceptions are swallowed, so the setter may stop partway.
    ''' </summary>
    Private Property GPSStatus() As enumGPSStatus
        Set(ByVal udtGPS As enumGPSStatus)
            Try
                Dim blnZustand_neu As Boolean = udtGPSStatus <> udtGPS

                Dim strZusatz As String = ""
                udtGPSStatus = udtGPS

                If oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.enGPS Then

                    Select Case udtGPS
                        Case enumGPSStatus.enKeinSignal
                            strZusatz = My.Resources.GPSStatus_Kein
                            btnGPS.Image() = My.Resources.GPS_NoSign
                            oKurspilot.setGPSDaten()
                        Case enumGPSStatus.enInvalidGPSDaten
                            strZusatz = My.Resources.GPSStatus_Void
                            btnGPS.Image() = My.Resources.GPS_SignUng
                            oKurspilot.setGPSDaten()
                        Case enumGPSStatus.enValidGPSDaten
                            strZusatz = ""
                            btnGPS.Image = My.Resources.GPS_Akt
                    End Select
                    oKurspilot(clsGPS.enumGPSDatasource.enGPS) = udtGPS
                ElseIf oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.enKoppelNav Then
                    strZusatz = ""
                    btnGPS.Image() = My.Resources.GPS_NoSign
                    oKurspilot(clsGPS.enumGPSDatasource.enKoppelNav) = enumGPSStatus.enValidGPSDaten
                ElseIf oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.Film Then
                    strZusatz = ""
                    btnGPS.Image = My.Resources.GPS_NoSign
                    oKurspilot(clsGPS.enumGPSDatasource.Film) = enumGPSStatus.enValidGPSDaten
                Else
                    btnGPS.Image() = My.Resources.GPS_NoSign
                    oKurspilot.setGPSDaten()
                    oKurspilot(clsGPS.enumGPSDatasource.enGPS) = enumGPSStatus.enKeinSignal
                End If

                ' The status label is shown only when there is a text, and visibility is changed
                ' only when it differs.
                If strZusatz.Length > 0 Then
                    dxLabelGPSStatus.Text() = strZusatz
                    If Not dxLabelGPSStatus.Visible() Then dxLabelGPSStatus.Visible() = True
                ElseIf dxLabelGPSStatus.Visible() Then
                    dxLabelGPSStatus.Visible() = False
                End If



                ' The second "=" is a comparison, so route steering is switched on only when the
                ' stored status is valid GPS data, whatever the source.
                oEngine.Route.AnsteuerungAktiv(oEngine.NavDaten.Position, clsDaten.WPErreicht_nach_Ortho, clsDaten.WPErreicht_nach_Distanz, clsDaten.WPErreichtDistanz_sm) = udtGPSStatus = enumGPSStatus.enValidGPSDaten
                ' Instruments are refreshed and positioned only on a real status change, which
                ' avoids rebuilding them on every repeated report.
                If blnZustand_neu Then
                    UpdateInstrumente()
                    If btnKurspilot.Checked Then PositioniereInstrumente()
                End If
            Catch ex As Exception

            End Try
        End Set

        Get
            GPSStatus = udtGPSStatus
        End Get

    End Property

    ''' <summary>
    ''' Converts a screen pixel into a geographic position through the engine's display
    ''' transformation.
    ''' </summary>
    Private Function GeoPosFromPixel(ByVal intX As Integer, ByVal intY As Integer) As elvelix.vistanaut.VistaCore.cGeoPos
        Dim oPI_aktuell As New elvelix.vistanaut.VistaCore.cPixPos(CType(intX, Single), CType(intY, Single))
        Return oEngine.geoPos_dispPix(oPI_aktuell)
    End Function

#Region "Init"


    ''' <summary>
    ''' Runs after construction. Objects that already exist are reused, so calling it again does not
    ''' recreate the engine, GPS or course pilot.
    ''' </summary>
    Private Sub Init()

        If oEngine Is Nothing Then
            InitEngine()
            If blnCloseForm Then Exit Sub
        End If

        curKarte = New System.Windows.Forms.Cursor(Me.GetType(), "CURSOR_KARTE.CUR")
        curKarteNacht = New System.Windows.Forms.Cursor(Me.GetType(), "CURSOR_KARTE_NACHT.CUR")

        oEngine.NavDaten.Aktiv = False

        Dim strMobPortName_nichtvorhanden As String
        Dim strGPSPortName_nichtvorhanden As String

        ' A port name of "-1" or an empty name means no port is configured, and the check is
        ' skipped. An AIS name of "1000" is skipped as well. A GPS port that cannot be opened
        ' shows a message with the port name and then opens port selection. For AIS, only the
        ' message is shown.
        If oGPS Is Nothing Then
            oGPS = New elvelix.vistanaut.GPS.clsGPS(clsDaten.GPSPortName, clsDaten.GPSBaudrate, clsDaten.AISPortName, clsDaten.AISBaudrate)

            If Not oGPS.PortGPS.PortName = "-1" And Not oGPS.PortGPS.PortName = "" Then
                If Not oGPS.canOpenPortGPS Then
                    strGPSPortName_nichtvorhanden = My.Resources.Msg_GPSPort_Ungueltig
                    strGPSPortName_nichtvorhanden = strGPSPortName_nichtvorhanden.Replace("%1", clsDaten.GPSPortName)
                    BelneNix.Msg_DK.Message(strGPSPortName_nichtvorhanden, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    oGPS.SelectPort_GPS()
                End If
            End If

            If Not oGPS.PortAIS.PortName = "-1" And Not oGPS.PortAIS.PortName = "" And Not oGPS.PortAIS.PortName = "1000" Then
                If Not oGPS.canOpenPortAIS Then
                    strMobPortName_nichtvorhanden = My.Resources.Msg_AISPort_Ungueltig
                    strMobPortName_nichtvorhanden = strMobPortName_nichtvorhanden.Replace("%1", clsDaten.AISPortName)
                    BelneNix.Msg_DK.Message(strMobPortName_nichtvorhanden, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                End If
            End If

        End If

        ' Created after oGPS and oEngine because its constructor receives both.
        If oKurspilot Is Nothing Then
            oKurspilot = New clsKurspilot(UcKP, UcKP_NavData, UcKP_Ansteuerung, UcKP_Objekt, UcAutobahnViewControl, _
                                          oGPS, oEngine, oLog)
            oKurspilot.Update(False)
        End If

        ' A configured GPS port makes GPS the data source and turns on map centering.
        If Not oGPS.PortGPS.PortName = "-1" Then
            oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.enGPS
            btnKarteZentr.Checked = True
        End If

        blnKurspilotRechts = Screen.PrimaryScreen.WorkingArea.Width >= 1150

        'Kurspilot
        btnKurspilot.Checked = clsDaten.KurspilotAktiv

        'Textmarkierungen
        oEngine.Textmarkierungen.Aktiv = clsDaten.Textmarkierungen

        'Alarmzonen
        oEngine.Alarmzonen.Aktiv = clsDaten.Alarmzonen

        UpdateBetriebseinstellungen()

        UpdateInstrumente()
        PositioniereInstrumente()
        SetSchiffDaten()

        ' When weather data exist, the time index is reset to the first entry for the current map
        ' region, and UpdateGRIBMenue shows it.
        If oEngine.Wetter.Exist Then
            oEngine.Wetter.TimeID(oEngine.MapRegionGeoOL, oEngine.MapRegionGeoUR) = 0
        End If


        UpdateGRIBMenue()

        btnVollbild.Checked = False

        ' Menu areas are bit flags combined with Or, so one call adjusts four areas.
        MenuAnpassen(enumMenuBereich.enMenu Or enumMenuBereich.enMaximizeOL Or enumMenuBereich.enWeg Or enumMenuBereich.enRichtung)

        btnMaximaizeOL.Visible = False
        btnMaximaizeOR.Visible = False
        btnMaximaizeUR.Visible = False
        btnMaximaizeUL.Visible = False

        'Schiff ausblenden
        btnChartObjekteAnAus.Checked = clsDaten.SchiffsobjekteAnzeige

        If oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.enGPS Then btnGPS.Checked = True

        oEngine.Standby(True) = False

        elvelix.vistanaut.ChartEngine.cKatalog.NrAuswahl = clsDaten.KatalogNr


        btnKarteZentr.Enabled = Not (oGPS.NavDatasource(Nothing) = clsGPS.enumGPSDatasource.enKeinSignal)


        If Not elvelix.vistanaut.ChartEngine.cKatalog.Auswahl Is Nothing Then
            With elvelix.vistanaut.ChartEngine.cKatalog.Auswahl
                oEngine.Wegpunkt.KatalogNr = .Nummer
                oEngine.Wegpunkt.KatalogName = .Name
            End With
        End If

        ' If a MOB waypoint loads, the map starts at its position. Otherwise it starts at a fixed
        ' default position.
        If oEngine.Load_MOBWP() Then
            oEngine.setReferencePos_MassstabMin(oEngine.Wegpunkt.Position)
        Else
            Dim oPos As New elvelix.vistanaut.VistaCore.cGeoPos(12.0, 54.0)
            oEngine.setReferencePos_MassstabMin(oPos)
        End If

        btnPeilungPlanortBezug.Checked = True
        btnKPeilung1.Checked = True

        ' Course-up and north-up work only while the map is centred on GPS. Manual rotation is
        ' enabled when neither of these modes is checked or when the map is not centred.
        btnKurs_Up.Enabled = oProgSettings.blnZentrumGPS
        btnNorth_Up.Enabled = oProgSettings.blnZentrumGPS
        btnKarteDrehen_links.Enabled = (Not btnNorth_Up.Checked And Not btnKurs_Up.Checked) Or Not oProgSettings.blnZentrumGPS
        btnKarteDrehen_rechts.Enabled = (Not btnNorth_Up.Checked And Not btnKurs_Up.Checked) Or Not oProgSettings.blnZentrumGPS

    End Sub

    ''' <summary>
    ''' Scales the panel by the width and height factors and then repositions the controls. Each
    ''' call scales again, so a panel must be scaled only once.
    ''' </summary>
    Private Sub SetPanelSize(ByVal pan As Panel)
        With pan
            .Width = CType(.Width * sngWidthFaktor, Integer)
            .Height = CType(.Height * sngHeightFaktor, Integer)
        End With
        PositioniereControls()
    End Sub

    ''' <summary>
    ''' Walks the whole control tree recursively and scales the standard size of every menu button.
    ''' A failure on one control is ignored and the loop goes on.
    ''' </summary>
    Private Sub SetMenuButtonsSize(ByVal cPar As Control)

        Dim cCurrent As Control
        Dim btn As BelneNix.ButtonMenu_DK
        For Each cCurrent In cPar.Controls
            Try
                If TypeOf (cCurrent) Is BelneNix.ButtonMenu_DK Then
                    btn = DirectCast(cCurrent, BelneNix.ButtonMenu_DK)
                    With btn
                        btn.StandardSize = New System.Drawing.Size(CType(btn.StandardSize.Width * sngWidthFaktor, Integer), CType(btn.StandardSize.Height * sngHeightFaktor, Integer))
                    End With

                End If
                ' A non-zero count is treated as True, so recursion only enters controls that have
                ' children.
                If cCurrent.Controls.Count Then
                    SetMenuButtonsSize(cCurrent)
                End If
            Catch ex As Exception

            End Try

        Next

    End Sub

    ''' <summary>
    ''' If the engine constructor throws, an error message is shown, blnCloseForm is set and the
    ''' method returns. The menu area is disabled while its four regions get the same roundness
    ''' (100) and curve points (20), and it is only then enabled, updated and shown.
    ''' </summary>
    Private Sub InitEngine()

        Try
            oEngine = New elvelix.vistanaut.ChartEngine.cEngine(elvelix.vistanaut.VistaCore.Path.DB_Karten, _
                                                                  elvelix.vistanaut.VistaCore.Path.DB_Workgroup, _
                                                                  elvelix.vistanaut.VistaCore.Path.Karten, Me.panKarte)
        Catch ex As Exception
            MsgBox(My.Resources.DirectXError, MsgBoxStyle.Critical)
            blnCloseForm = True
        End Try


        If blnCloseForm Then Exit Sub

        Me.Enabled = True

        With oEngine.MenuArea
            .LineWidth = BelneNix.DKConst.MenuAreaLineWidth
            .FillColor = BelneNix.DKConst.MenuAreaBackColor
            .LineColor = BelneNix.DKConst.MenuAreaLineColor
            .Enabled = False
            .KurspilotHeight = 0
            .RoundnessFaktorHeight(BelneNix.DKConst.enumMenuBereich.enMenu) = 100
            .RoundnessFaktorWidth(BelneNix.DKConst.enumMenuBereich.enMenu) = 100
            .CurvePoints(BelneNix.DKConst.enumMenuBereich.enMenu) = 20

            .RoundnessFaktorHeight(BelneNix.DKConst.enumMenuBereich.enMaximizeOL) = 100
            .RoundnessFaktorWidth(BelneNix.DKConst.enumMenuBereich.enMaximizeOL) = 100
            .CurvePoints(BelneNix.DKConst.enumMenuBereich.enMaximizeOL) = 20

            .RoundnessFaktorHeight(BelneNix.DKConst.enumMenuBereich.enRichtung) = 100
            .RoundnessFaktorWidth(BelneNix.DKConst.enumMenuBereich.enRichtung) = 100
            .CurvePoints(BelneNix.DKConst.enumMenuBereich.enRichtung) = 20

            .RoundnessFaktorHeight(BelneNix.DKConst.enumMenuBereich.enWeg) = 100
            .RoundnessFaktorWidth(BelneNix.DKConst.enumMenuBereich.enWeg) = 100
            .CurvePoints(BelneNix.DKConst.enumMenuBereich.enWeg) = 20

            .Enabled = True
            .Update()
            .Visible = True

        End With

        InitGridWetterInfo()

        FormatMaxMinButtons()

        ' The controls are scaled individually only when SetMenuSize returns False.
        If Not SetMenuSize() Then
            SetControlsSize()
        End If

    End Sub

    ''' <summary>
    ''' Scales the menu area, each submenu panel and all menu buttons, then places the
    ''' minimise/maximise buttons, which is why those buttons come last. Every call scales all of
    ''' these again.
    ''' </summary>
    Private Sub SetControlsSize()
        SetMenuAreaSize()
        SetPanelSize(panAlarmzonen)
        SetPanelSize(panKoppelNav)
        SetPanelSize(panFilm)
        SetPanelSize(panKoppelNavPosWahl)
        SetPanelSize(panKreuzPeilung)
        SetPanelSize(panOptionen)
        SetPanelSize(panPeilung)
        SetPanelSize(panMovePlanortControl)
        SetPanelSize(panRouten)
        SetPanelSize(panTextmarkierungen)
        SetPanelSize(panWegpunkte)
        Me.SetMenuButtonsSize(Me)
        PositioniereMinMaxButtons()

    End Sub


#End Region


End Class
