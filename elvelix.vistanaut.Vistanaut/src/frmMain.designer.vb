Partial Class frmMain
    Inherits BelneNix.Form_DK

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TimerInit = New System.Windows.Forms.Timer(Me.components)
        Me.btnDetailplan = New BelneNix.ButtonMenu_DK
        Me.btnWegpunkte = New BelneNix.ButtonMenu_DK
        Me.btnPeilung = New BelneNix.ButtonMenu_DK
        Me.btnKurspilot = New BelneNix.ButtonMenu_DK
        Me.btnHafenhandbuch = New BelneNix.ButtonMenu_DK
        Me.btnRouten = New BelneNix.ButtonMenu_DK
        Me.btnGPS = New BelneNix.ButtonMenu_DK
        Me.btnKoppelNav = New BelneNix.ButtonMenu_DK
        Me.btnSatelliten = New BelneNix.ButtonMenu_DK
        Me.btnLogbuch = New BelneNix.ButtonMenu_DK
        Me.BtnMOB = New BelneNix.ButtonMenu_DK
        Me.btnVollbild = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_VuegMM = New BelneNix.ButtonMenu_DK
        Me.btnMassstabPlus = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_KuegM = New BelneNix.ButtonMenu_DK
        Me.btnStandby = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_VuegM = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_KuegP = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_VuegP = New BelneNix.ButtonMenu_DK
        Me.btnMassstabAkt = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_KuegPP = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_KuegMM = New BelneNix.ButtonMenu_DK
        Me.btnKoppel_VuegPP = New BelneNix.ButtonMenu_DK
        Me.btnKarteDrehen_links = New BelneNix.ButtonMenu_DK
        Me.btnZoomMinus = New BelneNix.ButtonMenu_DK
        Me.btnKarteDrehen_rechts = New BelneNix.ButtonMenu_DK
        Me.btnKarteNeigungAb = New BelneNix.ButtonMenu_DK
        Me.btnZoomPlus = New BelneNix.ButtonMenu_DK
        Me.btnKarteNeigungAuf = New BelneNix.ButtonMenu_DK
        Me.btnKatalogLaden = New BelneNix.ButtonMenu_DK
        Me.btnKatalogWahl = New BelneNix.ButtonMenu_DK
        Me.btnNavKarte = New BelneNix.ButtonMenu_DK
        Me.BtnMassstabMinus = New BelneNix.ButtonMenu_DK
        Me.btnEnde = New BelneNix.ButtonMenu_DK
        Me.btnKurs_Up = New BelneNix.ButtonMenu_DK
        Me.btnRoute_PktDel = New BelneNix.ButtonMenu_DK
        Me.btnESC = New BelneNix.ButtonMenu_DK
        Me.btnKarteZentr = New BelneNix.ButtonMenu_DK
        Me.btnWetterStroemung = New BelneNix.ButtonMenu_DK
        Me.btnNachtsichtModus = New BelneNix.ButtonMenu_DK
        Me.btnAIS = New BelneNix.ButtonMenu_DK
        Me.panWegpunkte = New BelneNix.PanelMenu_DK
        Me.btnWP_Add = New BelneNix.ButtonMenu_DK
        Me.btnWP_Save = New BelneNix.ButtonMenu_DK
        Me.btnWP_Load = New BelneNix.ButtonMenu_DK
        Me.btnPositionWP = New BelneNix.ButtonMenu_DK
        Me.btnWP_Aus = New BelneNix.ButtonMenu_DK
        Me.panPeilung = New BelneNix.PanelMenu_DK
        Me.btnPeilungPlanortBezug = New BelneNix.ButtonMenu_DK
        Me.btnPeilungGPSBezug = New BelneNix.ButtonMenu_DK
        Me.btnPeilungKursAus = New BelneNix.ButtonMenu_DK
        Me.btnPeilungWinkel = New BelneNix.ButtonMenu_DK
        Me.btnPeilungWinkelMaus = New BelneNix.ButtonMenu_DK
        Me.panRouten = New BelneNix.PanelMenu_DK
        Me.btnRoute_PktAddEnd = New BelneNix.ButtonMenu_DK
        Me.btnRoute_PktAddMdl = New BelneNix.ButtonMenu_DK
        Me.btnRoute_PktMove = New BelneNix.ButtonMenu_DK
        Me.btnRoute_PktAddLoad = New BelneNix.ButtonMenu_DK
        Me.btnRoute_Info = New BelneNix.ButtonMenu_DK
        Me.btnRoute_Save = New BelneNix.ButtonMenu_DK
        Me.btnRoute_PktAddPos = New BelneNix.ButtonMenu_DK
        Me.btnRoute_Load = New BelneNix.ButtonMenu_DK
        Me.btnRoute_Aus = New BelneNix.ButtonMenu_DK
        Me.panKarte = New BelneNix.PanelMenu_DK
        Me.panMovePlanortControl = New BelneNix.PanelMenuMove_DK
        Me.CBtnMove = New BelneNix.CellButtonMenu_DK
        Me.panMoveKP_Objekt = New BelneNix.PanelMenuMove_DK
        Me.UcKP_Objekt = New elvelix.vistanaut.Vistanaut.ucKurspilot_Objekt
        Me.panMoveWindlupe = New BelneNix.PanelMenuMove_DK
        Me.UcWindControl = New elvelix.vistanaut.Vistanaut.ucWindlupe
        Me.panMoveInfo = New BelneNix.PanelMenuMove_DK
        Me.btnAIS_Liste = New BelneNix.ButtonMenu_DK
        Me.btnCloseAIS = New BelneNix.ButtonMenu_DK
        Me.grdInfo = New BelneNix.Grid_DK
        Me.panMoveGRIB = New BelneNix.PanelMenuMove_DK
        Me.btnGRIB_Time_Minus = New BelneNix.ButtonMenu_DK
        Me.lblGRIB_Datum = New BelneNix.LabelMenu_DK
        Me.btnGRIB_Time_Plus = New BelneNix.ButtonMenu_DK
        Me.lblGRIB_Uhrzeit = New BelneNix.LabelMenu_DK
        Me.btnMnuObenAus = New BelneNix.ButtonMenu_DK
        Me.btnNavionics = New BelneNix.ButtonMenu_DK
        Me.panMoveKP_NavData = New BelneNix.PanelMenuMove_DK
        Me.UcKP_NavData = New elvelix.vistanaut.Vistanaut.ucKurspilot_NavData
        Me.panFilm = New BelneNix.PanelMenu_DK
        Me.btnFilm_TagBack = New BelneNix.ButtonMenu_DK
        Me.btnFilm_TagNext = New BelneNix.ButtonMenu_DK
        Me.lblTrack_Datum = New BelneNix.LabelMenu_DK
        Me.btnFilmStop = New BelneNix.ButtonMenu_DK
        Me.btnFilmStart = New BelneNix.ButtonMenu_DK
        Me.hscTrackPosition = New System.Windows.Forms.HScrollBar
        Me.lblTrack_Uhrzeit = New BelneNix.LabelMenu_DK
        Me.tbFilmSpeed = New System.Windows.Forms.TrackBar
        Me.btnChartObjekteAnAus = New BelneNix.ButtonMenu_DK
        Me.btnDRingeMinus = New BelneNix.ButtonMenu_DK
        Me.panAlarmzonen = New BelneNix.PanelMenu_DK
        Me.btnAZ_Aus = New BelneNix.ButtonMenu_DK
        Me.btnAZ_Save = New BelneNix.ButtonMenu_DK
        Me.btnAZ_Close = New BelneNix.ButtonMenu_DK
        Me.btnAZ_Load = New BelneNix.ButtonMenu_DK
        Me.btnAZ_AddMdl = New BelneNix.ButtonMenu_DK
        Me.btnAZ_Move = New BelneNix.ButtonMenu_DK
        Me.btnAZ_Del = New BelneNix.ButtonMenu_DK
        Me.btnAZ_AddEnd = New BelneNix.ButtonMenu_DK
        Me.btnAT_AddPos = New BelneNix.ButtonMenu_DK
        Me.panTextmarkierungen = New BelneNix.PanelMenu_DK
        Me.btnTM_Change = New BelneNix.ButtonMenu_DK
        Me.btnTM_Move = New BelneNix.ButtonMenu_DK
        Me.btnTM_Neu = New BelneNix.ButtonMenu_DK
        Me.btnTM_Info = New BelneNix.ButtonMenu_DK
        Me.btnTM_NeuPos = New BelneNix.ButtonMenu_DK
        Me.btnTM_Del = New BelneNix.ButtonMenu_DK
        Me.C1DateEdit1 = New C1.Win.C1Input.C1DateEdit
        Me.btnMessen = New BelneNix.ButtonMenu_DK
        Me.panKreuzPeilung = New BelneNix.PanelMenu_DK
        Me.btnKreuzPeilung2Koppel = New BelneNix.ButtonMenu_DK
        Me.btnKPeilung_PosMaus = New BelneNix.ButtonMenu_DK
        Me.btnKPeilung1 = New BelneNix.ButtonMenu_DK
        Me.btnKPeilung2 = New BelneNix.ButtonMenu_DK
        Me.btnKPeilungAus = New BelneNix.ButtonMenu_DK
        Me.btnKPeilungWinkel = New BelneNix.ButtonMenu_DK
        Me.btnKPeilungWinkelMaus = New BelneNix.ButtonMenu_DK
        Me.lblKreuzPeilungPosBg = New BelneNix.LabelMenu_DK
        Me.lblKreuzPeilungPosLg = New BelneNix.LabelMenu_DK
        Me.btnMaximaizeUL = New BelneNix.ButtonMenu_DK
        Me.btnMaximaizeUR = New BelneNix.ButtonMenu_DK
        Me.btnMaximaizeOR = New BelneNix.ButtonMenu_DK
        Me.btnMaximaizeOL = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeUR_v = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeUR_h = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeOR_v = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeOR_h = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeUL_v = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeUL_h = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeOL_v = New BelneNix.ButtonMenu_DK
        Me.btnMinimizeOL_h = New BelneNix.ButtonMenu_DK
        Me.btnAlarmZonen = New BelneNix.ButtonMenu_DK
        Me.btnTextmarkierungen = New BelneNix.ButtonMenu_DK
        Me.panKoppelNav = New BelneNix.PanelMenu_DK
        Me.btnPosition_Koppel = New BelneNix.ButtonMenu_DK
        Me.LblVueG = New BelneNix.LabelMenu_DK
        Me.LblKueG = New BelneNix.LabelMenu_DK
        Me.fgridBuffer = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnBetriebsEinstellungen = New BelneNix.ButtonMenu_DK
        Me.panKoppelNavPosWahl = New BelneNix.PanelMenu_DK
        Me.btnKoppelNavPosWahlEnde = New BelneNix.ButtonMenu_DK
        Me.lblPositionWaehlen = New BelneNix.LabelMenu_DK
        Me.btnNorth_Up = New BelneNix.ButtonMenu_DK
        Me.btnSchatztruhe = New BelneNix.ButtonMenu_DK
        Me.btnOptionen = New BelneNix.ButtonMenu_DK
        Me.panOptionen = New BelneNix.PanelMenu_DK
        Me.btnInstrPlanort = New BelneNix.ButtonMenu_DK
        Me.btnInstrWindlupe = New BelneNix.ButtonMenu_DK
        Me.btnInstrAutobahn = New BelneNix.ButtonMenu_DK
        Me.btnInstrKPObj = New BelneNix.ButtonMenu_DK
        Me.btnInstrKPAnsteuerung = New BelneNix.ButtonMenu_DK
        Me.btnInstrKPNav = New BelneNix.ButtonMenu_DK
        Me.btnKreuzPeilung = New BelneNix.ButtonMenu_DK
        Me.btnPosition = New BelneNix.ButtonMenu_DK
        Me.dxLabelGPSStatus = New elvelix.vistanaut.ChartEngine.dxLabel
        Me.lblDistRinge = New BelneNix.LabelMenu_DK
        Me.panMoveKP_SKK = New BelneNix.PanelMenuMove_DK
        Me.UcKP_Ansteuerung = New elvelix.vistanaut.Vistanaut.ucKurspilot_Ansteuerung
        Me.panMoveAutobahn = New BelneNix.PanelMenuMove_DK
        Me.UcAutobahnViewControl = New elvelix.vistanaut.Vistanaut.ucAutobahnView
        Me.btnDRingePlus = New BelneNix.ButtonMenu_DK
        Me.panKPParent = New BelneNix.PanelMenu_DK
        Me.panIntro = New BelneNix.PanelMenu_DK
        Me.panIntroBild = New BelneNix.Panel_DK
        Me.lblStartinfo = New BelneNix.Label_DK
        Me.lblVersion = New BelneNix.Label_DK
        Me.lblAppName = New BelneNix.Label_DK
        Me.ToolTip_DK1 = New BelneNix.ToolTip_DK
        Me.UcKP = New elvelix.vistanaut.Vistanaut.ucKurspilot
        Me.panWegpunkte.SuspendLayout()
        Me.panPeilung.SuspendLayout()
        Me.panRouten.SuspendLayout()
        Me.panKarte.SuspendLayout()
        Me.panMovePlanortControl.SuspendLayout()
        Me.panMoveKP_Objekt.SuspendLayout()
        Me.panMoveWindlupe.SuspendLayout()
        Me.panMoveInfo.SuspendLayout()
        CType(Me.grdInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMoveGRIB.SuspendLayout()
        Me.panMoveKP_NavData.SuspendLayout()
        Me.panFilm.SuspendLayout()
        CType(Me.tbFilmSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAlarmzonen.SuspendLayout()
        Me.panTextmarkierungen.SuspendLayout()
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panKreuzPeilung.SuspendLayout()
        Me.panKoppelNav.SuspendLayout()
        CType(Me.fgridBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panKoppelNavPosWahl.SuspendLayout()
        Me.panOptionen.SuspendLayout()
        Me.panMoveKP_SKK.SuspendLayout()
        Me.panMoveAutobahn.SuspendLayout()
        Me.panIntro.SuspendLayout()
        Me.panIntroBild.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDetailplan
        '
        Me.btnDetailplan.AccessibleDescription = Nothing
        Me.btnDetailplan.AccessibleName = Nothing
        Me.btnDetailplan.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnDetailplan.AlwaysDisabled = True
        resources.ApplyResources(Me.btnDetailplan, "btnDetailplan")
        Me.btnDetailplan.BackgroundImage = Nothing
        Me.btnDetailplan.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnDetailplan.BorderColor = System.Drawing.Color.LightGray
        Me.btnDetailplan.BorderWidth3D = 4
        Me.btnDetailplan.CheckButton = False
        Me.btnDetailplan.Checked = False
        Me.btnDetailplan.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDetailplan.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDetailplan.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDetailplan.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDetailplan.CornerRoundness = 100
        Me.btnDetailplan.FaktorHeight = 1.0!
        Me.btnDetailplan.FaktorWidth = 1.0!
        Me.btnDetailplan.ForeColor = System.Drawing.Color.Navy
        Me.btnDetailplan.IlluminationAngle = 90
        Me.btnDetailplan.Image = My.Resources.Resources.DetailPlaene
        Me.btnDetailplan.ImageChecked = Nothing
        Me.btnDetailplan.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnDetailplan.InverseColors = False
        Me.btnDetailplan.LocationX = 2.0!
        Me.btnDetailplan.LocationY = 0.0!
        Me.btnDetailplan.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnDetailplan.MenuElement = False
        Me.btnDetailplan.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDetailplan.Name = "btnDetailplan"
        Me.btnDetailplan.Opacity = 100
        Me.btnDetailplan.OpacityOnChecked = 100
        Me.btnDetailplan.OpacityOnMouseMove = 100
        Me.btnDetailplan.PressButton = False
        Me.btnDetailplan.PressButtonDelayFirstEvent = True
        Me.btnDetailplan.PressButtonIntervall = 100
        Me.btnDetailplan.RadioButton = False
        Me.btnDetailplan.RadioButtonKennung = ""
        Me.btnDetailplan.StandardBlendMode = True
        Me.btnDetailplan.StandardBorderSize = True
        Me.btnDetailplan.StandardBorderWidth3D = True
        Me.btnDetailplan.StandardCornerRoundness = True
        Me.btnDetailplan.StandardForeColor = True
        Me.btnDetailplan.StandardIlluminationAngle = True
        Me.btnDetailplan.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnDetailplan, resources.GetString("btnDetailplan.ToolTip"))
        Me.btnDetailplan.UseVisualStyleBackColor = True
        '
        'btnWegpunkte
        '
        Me.btnWegpunkte.AccessibleDescription = Nothing
        Me.btnWegpunkte.AccessibleName = Nothing
        Me.btnWegpunkte.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnWegpunkte.AlwaysDisabled = True
        resources.ApplyResources(Me.btnWegpunkte, "btnWegpunkte")
        Me.btnWegpunkte.BackgroundImage = Nothing
        Me.btnWegpunkte.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnWegpunkte.BorderColor = System.Drawing.Color.LightGray
        Me.btnWegpunkte.BorderWidth3D = 4
        Me.btnWegpunkte.CheckButton = True
        Me.btnWegpunkte.Checked = False
        Me.btnWegpunkte.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWegpunkte.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWegpunkte.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWegpunkte.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWegpunkte.CornerRoundness = 100
        Me.btnWegpunkte.FaktorHeight = 1.0!
        Me.btnWegpunkte.FaktorWidth = 1.0!
        Me.btnWegpunkte.ForeColor = System.Drawing.Color.Navy
        Me.btnWegpunkte.IlluminationAngle = 90
        Me.btnWegpunkte.Image = My.Resources.Resources.WP
        Me.btnWegpunkte.ImageChecked = Nothing
        Me.btnWegpunkte.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnWegpunkte.InverseColors = False
        Me.btnWegpunkte.LocationX = 1.0!
        Me.btnWegpunkte.LocationY = 2.0!
        Me.btnWegpunkte.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnWegpunkte.MenuElement = False
        Me.btnWegpunkte.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWegpunkte.Name = "btnWegpunkte"
        Me.btnWegpunkte.Opacity = 100
        Me.btnWegpunkte.OpacityOnChecked = 100
        Me.btnWegpunkte.OpacityOnMouseMove = 100
        Me.btnWegpunkte.PressButton = False
        Me.btnWegpunkte.PressButtonDelayFirstEvent = True
        Me.btnWegpunkte.PressButtonIntervall = 100
        Me.btnWegpunkte.RadioButton = False
        Me.btnWegpunkte.RadioButtonKennung = ""
        Me.btnWegpunkte.StandardBlendMode = True
        Me.btnWegpunkte.StandardBorderSize = True
        Me.btnWegpunkte.StandardBorderWidth3D = True
        Me.btnWegpunkte.StandardCornerRoundness = True
        Me.btnWegpunkte.StandardForeColor = True
        Me.btnWegpunkte.StandardIlluminationAngle = True
        Me.btnWegpunkte.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnWegpunkte, resources.GetString("btnWegpunkte.ToolTip"))
        Me.btnWegpunkte.UseVisualStyleBackColor = True
        '
        'btnPeilung
        '
        Me.btnPeilung.AccessibleDescription = Nothing
        Me.btnPeilung.AccessibleName = Nothing
        Me.btnPeilung.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnPeilung.AlwaysDisabled = True
        resources.ApplyResources(Me.btnPeilung, "btnPeilung")
        Me.btnPeilung.BackgroundImage = Nothing
        Me.btnPeilung.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnPeilung.BorderColor = System.Drawing.Color.LightGray
        Me.btnPeilung.BorderWidth3D = 4
        Me.btnPeilung.CheckButton = True
        Me.btnPeilung.Checked = False
        Me.btnPeilung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPeilung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPeilung.CornerRoundness = 100
        Me.btnPeilung.FaktorHeight = 1.0!
        Me.btnPeilung.FaktorWidth = 1.0!
        Me.btnPeilung.ForeColor = System.Drawing.Color.Navy
        Me.btnPeilung.IlluminationAngle = 90
        Me.btnPeilung.Image = My.Resources.Resources.Kurs
        Me.btnPeilung.ImageChecked = Nothing
        Me.btnPeilung.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPeilung.InverseColors = False
        Me.btnPeilung.LocationX = 3.0!
        Me.btnPeilung.LocationY = 0.0!
        Me.btnPeilung.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnPeilung.MenuElement = False
        Me.btnPeilung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPeilung.Name = "btnPeilung"
        Me.btnPeilung.Opacity = 100
        Me.btnPeilung.OpacityOnChecked = 100
        Me.btnPeilung.OpacityOnMouseMove = 100
        Me.btnPeilung.PressButton = False
        Me.btnPeilung.PressButtonDelayFirstEvent = True
        Me.btnPeilung.PressButtonIntervall = 100
        Me.btnPeilung.RadioButton = False
        Me.btnPeilung.RadioButtonKennung = ""
        Me.btnPeilung.StandardBlendMode = True
        Me.btnPeilung.StandardBorderSize = True
        Me.btnPeilung.StandardBorderWidth3D = True
        Me.btnPeilung.StandardCornerRoundness = True
        Me.btnPeilung.StandardForeColor = True
        Me.btnPeilung.StandardIlluminationAngle = True
        Me.btnPeilung.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPeilung, resources.GetString("btnPeilung.ToolTip"))
        Me.btnPeilung.UseVisualStyleBackColor = True
        '
        'btnKurspilot
        '
        Me.btnKurspilot.AccessibleDescription = Nothing
        Me.btnKurspilot.AccessibleName = Nothing
        Me.btnKurspilot.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnKurspilot.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKurspilot, "btnKurspilot")
        Me.btnKurspilot.BackgroundImage = Nothing
        Me.btnKurspilot.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnKurspilot.BorderColor = System.Drawing.Color.LightGray
        Me.btnKurspilot.BorderWidth3D = 4
        Me.btnKurspilot.CheckButton = True
        Me.btnKurspilot.Checked = False
        Me.btnKurspilot.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKurspilot.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKurspilot.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKurspilot.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKurspilot.CornerRoundness = 100
        Me.btnKurspilot.FaktorHeight = 1.0!
        Me.btnKurspilot.FaktorWidth = 1.0!
        Me.btnKurspilot.ForeColor = System.Drawing.Color.Navy
        Me.btnKurspilot.IlluminationAngle = 90
        Me.btnKurspilot.Image = My.Resources.Resources.Kurspilot
        Me.btnKurspilot.ImageChecked = Nothing
        Me.btnKurspilot.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKurspilot.InverseColors = False
        Me.btnKurspilot.LocationX = 0.0!
        Me.btnKurspilot.LocationY = 1.0!
        Me.btnKurspilot.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnKurspilot.MenuElement = False
        Me.btnKurspilot.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKurspilot.Name = "btnKurspilot"
        Me.btnKurspilot.Opacity = 100
        Me.btnKurspilot.OpacityOnChecked = 100
        Me.btnKurspilot.OpacityOnMouseMove = 100
        Me.btnKurspilot.PressButton = False
        Me.btnKurspilot.PressButtonDelayFirstEvent = True
        Me.btnKurspilot.PressButtonIntervall = 100
        Me.btnKurspilot.RadioButton = False
        Me.btnKurspilot.RadioButtonKennung = ""
        Me.btnKurspilot.StandardBlendMode = True
        Me.btnKurspilot.StandardBorderSize = True
        Me.btnKurspilot.StandardBorderWidth3D = True
        Me.btnKurspilot.StandardCornerRoundness = True
        Me.btnKurspilot.StandardForeColor = True
        Me.btnKurspilot.StandardIlluminationAngle = True
        Me.btnKurspilot.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKurspilot, resources.GetString("btnKurspilot.ToolTip"))
        Me.btnKurspilot.UseVisualStyleBackColor = True
        '
        'btnHafenhandbuch
        '
        Me.btnHafenhandbuch.AccessibleDescription = Nothing
        Me.btnHafenhandbuch.AccessibleName = Nothing
        Me.btnHafenhandbuch.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnHafenhandbuch.AlwaysDisabled = True
        resources.ApplyResources(Me.btnHafenhandbuch, "btnHafenhandbuch")
        Me.btnHafenhandbuch.BackgroundImage = Nothing
        Me.btnHafenhandbuch.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnHafenhandbuch.BorderColor = System.Drawing.Color.LightGray
        Me.btnHafenhandbuch.BorderWidth3D = 4
        Me.btnHafenhandbuch.CheckButton = False
        Me.btnHafenhandbuch.Checked = False
        Me.btnHafenhandbuch.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnHafenhandbuch.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnHafenhandbuch.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnHafenhandbuch.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnHafenhandbuch.CornerRoundness = 100
        Me.btnHafenhandbuch.FaktorHeight = 1.0!
        Me.btnHafenhandbuch.FaktorWidth = 1.0!
        Me.btnHafenhandbuch.ForeColor = System.Drawing.Color.Navy
        Me.btnHafenhandbuch.IlluminationAngle = 90
        Me.btnHafenhandbuch.Image = My.Resources.Resources.HafenHandbuch
        Me.btnHafenhandbuch.ImageChecked = Nothing
        Me.btnHafenhandbuch.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnHafenhandbuch.InverseColors = False
        Me.btnHafenhandbuch.LocationX = 1.0!
        Me.btnHafenhandbuch.LocationY = 0.0!
        Me.btnHafenhandbuch.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnHafenhandbuch.MenuElement = False
        Me.btnHafenhandbuch.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnHafenhandbuch.Name = "btnHafenhandbuch"
        Me.btnHafenhandbuch.Opacity = 100
        Me.btnHafenhandbuch.OpacityOnChecked = 100
        Me.btnHafenhandbuch.OpacityOnMouseMove = 100
        Me.btnHafenhandbuch.PressButton = False
        Me.btnHafenhandbuch.PressButtonDelayFirstEvent = True
        Me.btnHafenhandbuch.PressButtonIntervall = 100
        Me.btnHafenhandbuch.RadioButton = False
        Me.btnHafenhandbuch.RadioButtonKennung = ""
        Me.btnHafenhandbuch.StandardBlendMode = True
        Me.btnHafenhandbuch.StandardBorderSize = True
        Me.btnHafenhandbuch.StandardBorderWidth3D = True
        Me.btnHafenhandbuch.StandardCornerRoundness = True
        Me.btnHafenhandbuch.StandardForeColor = True
        Me.btnHafenhandbuch.StandardIlluminationAngle = True
        Me.btnHafenhandbuch.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnHafenhandbuch, resources.GetString("btnHafenhandbuch.ToolTip"))
        Me.btnHafenhandbuch.UseVisualStyleBackColor = True
        '
        'btnRouten
        '
        Me.btnRouten.AccessibleDescription = Nothing
        Me.btnRouten.AccessibleName = Nothing
        Me.btnRouten.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnRouten.AlwaysDisabled = True
        resources.ApplyResources(Me.btnRouten, "btnRouten")
        Me.btnRouten.BackgroundImage = Nothing
        Me.btnRouten.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnRouten.BorderColor = System.Drawing.Color.LightGray
        Me.btnRouten.BorderWidth3D = 4
        Me.btnRouten.CheckButton = True
        Me.btnRouten.Checked = False
        Me.btnRouten.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRouten.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRouten.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRouten.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRouten.CornerRoundness = 100
        Me.btnRouten.FaktorHeight = 1.0!
        Me.btnRouten.FaktorWidth = 1.0!
        Me.btnRouten.ForeColor = System.Drawing.Color.Navy
        Me.btnRouten.IlluminationAngle = 90
        Me.btnRouten.Image = My.Resources.Resources.Routen
        Me.btnRouten.ImageChecked = Nothing
        Me.btnRouten.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRouten.InverseColors = False
        Me.btnRouten.LocationX = 0.0!
        Me.btnRouten.LocationY = 2.0!
        Me.btnRouten.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnRouten.MenuElement = False
        Me.btnRouten.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRouten.Name = "btnRouten"
        Me.btnRouten.Opacity = 100
        Me.btnRouten.OpacityOnChecked = 100
        Me.btnRouten.OpacityOnMouseMove = 100
        Me.btnRouten.PressButton = False
        Me.btnRouten.PressButtonDelayFirstEvent = True
        Me.btnRouten.PressButtonIntervall = 100
        Me.btnRouten.RadioButton = False
        Me.btnRouten.RadioButtonKennung = ""
        Me.btnRouten.StandardBlendMode = True
        Me.btnRouten.StandardBorderSize = True
        Me.btnRouten.StandardBorderWidth3D = True
        Me.btnRouten.StandardCornerRoundness = True
        Me.btnRouten.StandardForeColor = True
        Me.btnRouten.StandardIlluminationAngle = True
        Me.btnRouten.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRouten, resources.GetString("btnRouten.ToolTip"))
        Me.btnRouten.UseVisualStyleBackColor = True
        '
        'btnGPS
        '
        Me.btnGPS.AccessibleDescription = Nothing
        Me.btnGPS.AccessibleName = Nothing
        Me.btnGPS.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnGPS.AlwaysDisabled = False
        resources.ApplyResources(Me.btnGPS, "btnGPS")
        Me.btnGPS.BackgroundImage = Nothing
        Me.btnGPS.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnGPS.BorderColor = System.Drawing.Color.LightGray
        Me.btnGPS.BorderWidth3D = 4
        Me.btnGPS.CheckButton = True
        Me.btnGPS.Checked = False
        Me.btnGPS.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnGPS.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGPS.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGPS.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnGPS.CornerRoundness = 100
        Me.btnGPS.FaktorHeight = 1.0!
        Me.btnGPS.FaktorWidth = 1.0!
        Me.btnGPS.ForeColor = System.Drawing.Color.Navy
        Me.btnGPS.IlluminationAngle = 90
        Me.btnGPS.Image = My.Resources.Resources.GPS
        Me.btnGPS.ImageChecked = Nothing
        Me.btnGPS.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnGPS.InverseColors = False
        Me.btnGPS.LocationX = 7.0!
        Me.btnGPS.LocationY = 1.0!
        Me.btnGPS.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnGPS.MenuElement = False
        Me.btnGPS.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnGPS.Name = "btnGPS"
        Me.btnGPS.Opacity = 100
        Me.btnGPS.OpacityOnChecked = 100
        Me.btnGPS.OpacityOnMouseMove = 100
        Me.btnGPS.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.West
        Me.btnGPS.PressButton = False
        Me.btnGPS.PressButtonDelayFirstEvent = True
        Me.btnGPS.PressButtonIntervall = 100
        Me.btnGPS.RadioButton = False
        Me.btnGPS.RadioButtonKennung = ""
        Me.btnGPS.StandardBlendMode = True
        Me.btnGPS.StandardBorderSize = True
        Me.btnGPS.StandardBorderWidth3D = True
        Me.btnGPS.StandardCornerRoundness = True
        Me.btnGPS.StandardForeColor = True
        Me.btnGPS.StandardIlluminationAngle = True
        Me.btnGPS.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnGPS, resources.GetString("btnGPS.ToolTip"))
        Me.btnGPS.UseVisualStyleBackColor = True
        '
        'btnKoppelNav
        '
        Me.btnKoppelNav.AccessibleDescription = Nothing
        Me.btnKoppelNav.AccessibleName = Nothing
        Me.btnKoppelNav.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnKoppelNav.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppelNav, "btnKoppelNav")
        Me.btnKoppelNav.BackgroundImage = Nothing
        Me.btnKoppelNav.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnKoppelNav.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppelNav.BorderWidth3D = 4
        Me.btnKoppelNav.CheckButton = True
        Me.btnKoppelNav.Checked = False
        Me.btnKoppelNav.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppelNav.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppelNav.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppelNav.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppelNav.CornerRoundness = 100
        Me.btnKoppelNav.FaktorHeight = 1.0!
        Me.btnKoppelNav.FaktorWidth = 1.0!
        Me.btnKoppelNav.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppelNav.IlluminationAngle = 90
        Me.btnKoppelNav.Image = My.Resources.Resources.Koppelnav
        Me.btnKoppelNav.ImageChecked = Nothing
        Me.btnKoppelNav.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppelNav.InverseColors = False
        Me.btnKoppelNav.LocationX = 7.0!
        Me.btnKoppelNav.LocationY = 0.0!
        Me.btnKoppelNav.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnKoppelNav.MenuElement = False
        Me.btnKoppelNav.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppelNav.Name = "btnKoppelNav"
        Me.btnKoppelNav.Opacity = 100
        Me.btnKoppelNav.OpacityOnChecked = 100
        Me.btnKoppelNav.OpacityOnMouseMove = 100
        Me.btnKoppelNav.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.South
        Me.btnKoppelNav.PressButton = False
        Me.btnKoppelNav.PressButtonDelayFirstEvent = True
        Me.btnKoppelNav.PressButtonIntervall = 100
        Me.btnKoppelNav.RadioButton = False
        Me.btnKoppelNav.RadioButtonKennung = ""
        Me.btnKoppelNav.StandardBlendMode = True
        Me.btnKoppelNav.StandardBorderSize = True
        Me.btnKoppelNav.StandardBorderWidth3D = True
        Me.btnKoppelNav.StandardCornerRoundness = True
        Me.btnKoppelNav.StandardForeColor = True
        Me.btnKoppelNav.StandardIlluminationAngle = True
        Me.btnKoppelNav.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppelNav, resources.GetString("btnKoppelNav.ToolTip"))
        Me.btnKoppelNav.UseVisualStyleBackColor = True
        '
        'btnSatelliten
        '
        Me.btnSatelliten.AccessibleDescription = Nothing
        Me.btnSatelliten.AccessibleName = Nothing
        Me.btnSatelliten.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnSatelliten.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSatelliten, "btnSatelliten")
        Me.btnSatelliten.BackgroundImage = Nothing
        Me.btnSatelliten.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnSatelliten.BorderColor = System.Drawing.Color.LightGray
        Me.btnSatelliten.BorderWidth3D = 4
        Me.btnSatelliten.CheckButton = False
        Me.btnSatelliten.Checked = False
        Me.btnSatelliten.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSatelliten.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSatelliten.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSatelliten.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSatelliten.CornerRoundness = 100
        Me.btnSatelliten.FaktorHeight = 1.0!
        Me.btnSatelliten.FaktorWidth = 1.0!
        Me.btnSatelliten.ForeColor = System.Drawing.Color.Navy
        Me.btnSatelliten.IlluminationAngle = 90
        Me.btnSatelliten.Image = My.Resources.Resources.SAT_Info_kl
        Me.btnSatelliten.ImageChecked = Nothing
        Me.btnSatelliten.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnSatelliten.InverseColors = False
        Me.btnSatelliten.LocationX = 1.0!
        Me.btnSatelliten.LocationY = 1.0!
        Me.btnSatelliten.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kein_DK
        Me.btnSatelliten.MenuElement = False
        Me.btnSatelliten.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSatelliten.Name = "btnSatelliten"
        Me.btnSatelliten.Opacity = 100
        Me.btnSatelliten.OpacityOnChecked = 100
        Me.btnSatelliten.OpacityOnMouseMove = 100
        Me.btnSatelliten.PressButton = False
        Me.btnSatelliten.PressButtonDelayFirstEvent = True
        Me.btnSatelliten.PressButtonIntervall = 100
        Me.btnSatelliten.RadioButton = False
        Me.btnSatelliten.RadioButtonKennung = ""
        Me.btnSatelliten.StandardBlendMode = True
        Me.btnSatelliten.StandardBorderSize = True
        Me.btnSatelliten.StandardBorderWidth3D = True
        Me.btnSatelliten.StandardCornerRoundness = True
        Me.btnSatelliten.StandardForeColor = True
        Me.btnSatelliten.StandardIlluminationAngle = True
        Me.btnSatelliten.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnSatelliten, resources.GetString("btnSatelliten.ToolTip"))
        Me.btnSatelliten.UseVisualStyleBackColor = True
        '
        'btnLogbuch
        '
        Me.btnLogbuch.AccessibleDescription = Nothing
        Me.btnLogbuch.AccessibleName = Nothing
        Me.btnLogbuch.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.btnLogbuch.AlwaysDisabled = True
        resources.ApplyResources(Me.btnLogbuch, "btnLogbuch")
        Me.btnLogbuch.BackgroundImage = Nothing
        Me.btnLogbuch.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.btnLogbuch.BorderColor = System.Drawing.Color.LightGray
        Me.btnLogbuch.BorderWidth3D = 4
        Me.btnLogbuch.CheckButton = False
        Me.btnLogbuch.Checked = False
        Me.btnLogbuch.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLogbuch.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogbuch.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogbuch.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLogbuch.CornerRoundness = 100
        Me.btnLogbuch.FaktorHeight = 1.0!
        Me.btnLogbuch.FaktorWidth = 1.0!
        Me.btnLogbuch.ForeColor = System.Drawing.Color.Navy
        Me.btnLogbuch.IlluminationAngle = 90
        Me.btnLogbuch.Image = My.Resources.Resources.Logbuch
        Me.btnLogbuch.ImageChecked = My.Resources.Resources.LogAufnahme
        Me.btnLogbuch.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLogbuch.InverseColors = False
        Me.btnLogbuch.LocationX = 1.0!
        Me.btnLogbuch.LocationY = 1.0!
        Me.btnLogbuch.MenuBereich = BelneNix.DKConst.enumMenuBereich.Peilung_Marker
        Me.btnLogbuch.MenuElement = False
        Me.btnLogbuch.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLogbuch.Name = "btnLogbuch"
        Me.btnLogbuch.Opacity = 100
        Me.btnLogbuch.OpacityOnChecked = 100
        Me.btnLogbuch.OpacityOnMouseMove = 100
        Me.btnLogbuch.PressButton = False
        Me.btnLogbuch.PressButtonDelayFirstEvent = True
        Me.btnLogbuch.PressButtonIntervall = 100
        Me.btnLogbuch.RadioButton = False
        Me.btnLogbuch.RadioButtonKennung = ""
        Me.btnLogbuch.StandardBlendMode = True
        Me.btnLogbuch.StandardBorderSize = True
        Me.btnLogbuch.StandardBorderWidth3D = True
        Me.btnLogbuch.StandardCornerRoundness = True
        Me.btnLogbuch.StandardForeColor = True
        Me.btnLogbuch.StandardIlluminationAngle = True
        Me.btnLogbuch.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnLogbuch, resources.GetString("btnLogbuch.ToolTip"))
        Me.btnLogbuch.UseVisualStyleBackColor = True
        '
        'BtnMOB
        '
        Me.BtnMOB.AccessibleDescription = Nothing
        Me.BtnMOB.AccessibleName = Nothing
        Me.BtnMOB.Aktion = BelneNix.DKConst.enumProgrammState.Kein_DK
        Me.BtnMOB.AlwaysDisabled = True
        resources.ApplyResources(Me.BtnMOB, "BtnMOB")
        Me.BtnMOB.BackgroundImage = Nothing
        Me.BtnMOB.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Screen
        Me.BtnMOB.BorderColor = System.Drawing.Color.LightGray
        Me.BtnMOB.BorderWidth3D = 4
        Me.BtnMOB.CheckButton = False
        Me.BtnMOB.Checked = False
        Me.BtnMOB.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.BtnMOB.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.BtnMOB.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.BtnMOB.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.BtnMOB.CornerRoundness = 100
        Me.BtnMOB.FaktorHeight = 1.0!
        Me.BtnMOB.FaktorWidth = 2.0!
        Me.BtnMOB.ForeColor = System.Drawing.Color.Navy
        Me.BtnMOB.IlluminationAngle = 90
        Me.BtnMOB.Image = My.Resources.Resources.Mob_Anker
        Me.BtnMOB.ImageChecked = Nothing
        Me.BtnMOB.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BtnMOB.InverseColors = False
        Me.BtnMOB.LocationX = 0.0!
        Me.BtnMOB.LocationY = 0.0!
        Me.BtnMOB.MenuBereich = BelneNix.DKConst.enumMenuBereich.Karte
        Me.BtnMOB.MenuElement = False
        Me.BtnMOB.MouseOverColor = System.Drawing.Color.Yellow
        Me.BtnMOB.Name = "BtnMOB"
        Me.BtnMOB.Opacity = 100
        Me.BtnMOB.OpacityOnChecked = 100
        Me.BtnMOB.OpacityOnMouseMove = 100
        Me.BtnMOB.PressButton = False
        Me.BtnMOB.PressButtonDelayFirstEvent = True
        Me.BtnMOB.PressButtonIntervall = 100
        Me.BtnMOB.RadioButton = False
        Me.BtnMOB.RadioButtonKennung = ""
        Me.BtnMOB.StandardBlendMode = True


        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()


    End Sub


End Class
