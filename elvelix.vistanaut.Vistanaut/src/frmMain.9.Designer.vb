Partial Class frmMain
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'panOptionen
        '
        Me.panOptionen.Font = Nothing
        Me.panOptionen.Image = Nothing
        Me.panOptionen.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panOptionen.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panOptionen.Name = "panOptionen"
        Me.ToolTip_DK1.SetToolTip(Me.panOptionen, resources.GetString("panOptionen.ToolTip"))
        Me.panOptionen.Typ = BelneNix.PanelMenu_DK.enumTyp.panChart
        '
        'btnInstrPlanort
        '
        Me.btnInstrPlanort.AccessibleDescription = Nothing
        Me.btnInstrPlanort.AccessibleName = Nothing
        Me.btnInstrPlanort.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnInstrPlanort.AlwaysDisabled = False
        resources.ApplyResources(Me.btnInstrPlanort, "btnInstrPlanort")
        Me.btnInstrPlanort.BackgroundImage = Nothing
        Me.btnInstrPlanort.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnInstrPlanort.BorderColor = System.Drawing.Color.LightGray
        Me.btnInstrPlanort.BorderWidth3D = 4
        Me.btnInstrPlanort.CheckButton = True
        Me.btnInstrPlanort.Checked = False
        Me.btnInstrPlanort.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnInstrPlanort.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrPlanort.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrPlanort.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnInstrPlanort.CornerRoundness = 100
        Me.btnInstrPlanort.FaktorHeight = 1.0!
        Me.btnInstrPlanort.FaktorWidth = 1.5!
        Me.btnInstrPlanort.ForeColor = System.Drawing.Color.Navy
        Me.btnInstrPlanort.IlluminationAngle = 90
        Me.btnInstrPlanort.Image = My.Resources.Resources.Instr_Planort
        Me.btnInstrPlanort.ImageChecked = Nothing
        Me.btnInstrPlanort.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnInstrPlanort.InverseColors = False
        Me.btnInstrPlanort.LocationX = 7.5!
        Me.btnInstrPlanort.LocationY = 0.0!
        Me.btnInstrPlanort.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuManoever
        Me.btnInstrPlanort.MenuElement = False
        Me.btnInstrPlanort.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnInstrPlanort.Name = "btnInstrPlanort"
        Me.btnInstrPlanort.Opacity = 100
        Me.btnInstrPlanort.OpacityOnChecked = 100
        Me.btnInstrPlanort.OpacityOnMouseMove = 100
        Me.btnInstrPlanort.PressButton = False
        Me.btnInstrPlanort.PressButtonDelayFirstEvent = True
        Me.btnInstrPlanort.PressButtonIntervall = 100
        Me.btnInstrPlanort.RadioButton = False
        Me.btnInstrPlanort.RadioButtonKennung = ""
        Me.btnInstrPlanort.StandardBlendMode = True
        Me.btnInstrPlanort.StandardBorderSize = True
        Me.btnInstrPlanort.StandardBorderWidth3D = True
        Me.btnInstrPlanort.StandardCornerRoundness = True
        Me.btnInstrPlanort.StandardForeColor = True
        Me.btnInstrPlanort.StandardIlluminationAngle = True
        Me.btnInstrPlanort.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnInstrPlanort, resources.GetString("btnInstrPlanort.ToolTip"))
        Me.btnInstrPlanort.UseVisualStyleBackColor = True
        '
        'btnInstrWindlupe
        '
        Me.btnInstrWindlupe.AccessibleDescription = Nothing
        Me.btnInstrWindlupe.AccessibleName = Nothing
        Me.btnInstrWindlupe.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnInstrWindlupe.AlwaysDisabled = True
        resources.ApplyResources(Me.btnInstrWindlupe, "btnInstrWindlupe")
        Me.btnInstrWindlupe.BackgroundImage = Nothing
        Me.btnInstrWindlupe.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnInstrWindlupe.BorderColor = System.Drawing.Color.LightGray
        Me.btnInstrWindlupe.BorderWidth3D = 4
        Me.btnInstrWindlupe.CheckButton = True
        Me.btnInstrWindlupe.Checked = False
        Me.btnInstrWindlupe.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnInstrWindlupe.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrWindlupe.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrWindlupe.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnInstrWindlupe.CornerRoundness = 100
        Me.btnInstrWindlupe.FaktorHeight = 1.0!
        Me.btnInstrWindlupe.FaktorWidth = 1.5!
        Me.btnInstrWindlupe.ForeColor = System.Drawing.Color.Navy
        Me.btnInstrWindlupe.IlluminationAngle = 90
        Me.btnInstrWindlupe.Image = My.Resources.Resources.Instr_Wind
        Me.btnInstrWindlupe.ImageChecked = Nothing
        Me.btnInstrWindlupe.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnInstrWindlupe.InverseColors = False
        Me.btnInstrWindlupe.LocationX = 6.0!
        Me.btnInstrWindlupe.LocationY = 0.0!
        Me.btnInstrWindlupe.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuManoever
        Me.btnInstrWindlupe.MenuElement = False
        Me.btnInstrWindlupe.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnInstrWindlupe.Name = "btnInstrWindlupe"
        Me.btnInstrWindlupe.Opacity = 100
        Me.btnInstrWindlupe.OpacityOnChecked = 100
        Me.btnInstrWindlupe.OpacityOnMouseMove = 100
        Me.btnInstrWindlupe.PressButton = False
        Me.btnInstrWindlupe.PressButtonDelayFirstEvent = True
        Me.btnInstrWindlupe.PressButtonIntervall = 100
        Me.btnInstrWindlupe.RadioButton = False
        Me.btnInstrWindlupe.RadioButtonKennung = ""
        Me.btnInstrWindlupe.StandardBlendMode = True
        Me.btnInstrWindlupe.StandardBorderSize = True
        Me.btnInstrWindlupe.StandardBorderWidth3D = True
        Me.btnInstrWindlupe.StandardCornerRoundness = True
        Me.btnInstrWindlupe.StandardForeColor = True
        Me.btnInstrWindlupe.StandardIlluminationAngle = True
        Me.btnInstrWindlupe.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnInstrWindlupe, resources.GetString("btnInstrWindlupe.ToolTip"))
        Me.btnInstrWindlupe.UseVisualStyleBackColor = True
        '
        'btnInstrAutobahn
        '
        Me.btnInstrAutobahn.AccessibleDescription = Nothing
        Me.btnInstrAutobahn.AccessibleName = Nothing
        Me.btnInstrAutobahn.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnInstrAutobahn.AlwaysDisabled = True
        resources.ApplyResources(Me.btnInstrAutobahn, "btnInstrAutobahn")
        Me.btnInstrAutobahn.BackgroundImage = Nothing
        Me.btnInstrAutobahn.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnInstrAutobahn.BorderColor = System.Drawing.Color.LightGray
        Me.btnInstrAutobahn.BorderWidth3D = 4
        Me.btnInstrAutobahn.CheckButton = True
        Me.btnInstrAutobahn.Checked = False
        Me.btnInstrAutobahn.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnInstrAutobahn.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrAutobahn.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrAutobahn.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnInstrAutobahn.CornerRoundness = 100
        Me.btnInstrAutobahn.FaktorHeight = 1.0!
        Me.btnInstrAutobahn.FaktorWidth = 1.5!
        Me.btnInstrAutobahn.ForeColor = System.Drawing.Color.Navy
        Me.btnInstrAutobahn.IlluminationAngle = 90
        Me.btnInstrAutobahn.Image = My.Resources.Resources.Instr_Autobahn
        Me.btnInstrAutobahn.ImageChecked = Nothing
        Me.btnInstrAutobahn.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnInstrAutobahn.InverseColors = False
        Me.btnInstrAutobahn.LocationX = 4.5!
        Me.btnInstrAutobahn.LocationY = 0.0!
        Me.btnInstrAutobahn.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuManoever
        Me.btnInstrAutobahn.MenuElement = False
        Me.btnInstrAutobahn.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnInstrAutobahn.Name = "btnInstrAutobahn"
        Me.btnInstrAutobahn.Opacity = 100
        Me.btnInstrAutobahn.OpacityOnChecked = 100
        Me.btnInstrAutobahn.OpacityOnMouseMove = 100
        Me.btnInstrAutobahn.PressButton = False
        Me.btnInstrAutobahn.PressButtonDelayFirstEvent = True
        Me.btnInstrAutobahn.PressButtonIntervall = 100
        Me.btnInstrAutobahn.RadioButton = False
        Me.btnInstrAutobahn.RadioButtonKennung = ""
        Me.btnInstrAutobahn.StandardBlendMode = True
        Me.btnInstrAutobahn.StandardBorderSize = True
        Me.btnInstrAutobahn.StandardBorderWidth3D = True
        Me.btnInstrAutobahn.StandardCornerRoundness = True
        Me.btnInstrAutobahn.StandardForeColor = True
        Me.btnInstrAutobahn.StandardIlluminationAngle = True
        Me.btnInstrAutobahn.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnInstrAutobahn, resources.GetString("btnInstrAutobahn.ToolTip"))
        Me.btnInstrAutobahn.UseVisualStyleBackColor = True
        '
        'btnInstrKPObj
        '
        Me.btnInstrKPObj.AccessibleDescription = Nothing
        Me.btnInstrKPObj.AccessibleName = Nothing
        Me.btnInstrKPObj.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnInstrKPObj.AlwaysDisabled = True
        resources.ApplyResources(Me.btnInstrKPObj, "btnInstrKPObj")
        Me.btnInstrKPObj.BackgroundImage = Nothing
        Me.btnInstrKPObj.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnInstrKPObj.BorderColor = System.Drawing.Color.LightGray
        Me.btnInstrKPObj.BorderWidth3D = 4
        Me.btnInstrKPObj.CheckButton = True
        Me.btnInstrKPObj.Checked = False
        Me.btnInstrKPObj.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnInstrKPObj.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrKPObj.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrKPObj.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnInstrKPObj.CornerRoundness = 100
        Me.btnInstrKPObj.FaktorHeight = 1.0!
        Me.btnInstrKPObj.FaktorWidth = 1.5!
        Me.btnInstrKPObj.ForeColor = System.Drawing.Color.Navy
        Me.btnInstrKPObj.IlluminationAngle = 90
        Me.btnInstrKPObj.Image = My.Resources.Resources.Instr_Obj
        Me.btnInstrKPObj.ImageChecked = Nothing
        Me.btnInstrKPObj.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnInstrKPObj.InverseColors = False
        Me.btnInstrKPObj.LocationX = 3.0!
        Me.btnInstrKPObj.LocationY = 0.0!
        Me.btnInstrKPObj.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuManoever
        Me.btnInstrKPObj.MenuElement = False
        Me.btnInstrKPObj.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnInstrKPObj.Name = "btnInstrKPObj"
        Me.btnInstrKPObj.Opacity = 100
        Me.btnInstrKPObj.OpacityOnChecked = 100
        Me.btnInstrKPObj.OpacityOnMouseMove = 100
        Me.btnInstrKPObj.PressButton = False
        Me.btnInstrKPObj.PressButtonDelayFirstEvent = True
        Me.btnInstrKPObj.PressButtonIntervall = 100
        Me.btnInstrKPObj.RadioButton = False
        Me.btnInstrKPObj.RadioButtonKennung = ""
        Me.btnInstrKPObj.StandardBlendMode = True
        Me.btnInstrKPObj.StandardBorderSize = True
        Me.btnInstrKPObj.StandardBorderWidth3D = True
        Me.btnInstrKPObj.StandardCornerRoundness = True
        Me.btnInstrKPObj.StandardForeColor = True
        Me.btnInstrKPObj.StandardIlluminationAngle = True
        Me.btnInstrKPObj.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnInstrKPObj, resources.GetString("btnInstrKPObj.ToolTip"))
        Me.btnInstrKPObj.UseVisualStyleBackColor = True
        '
        'btnInstrKPAnsteuerung
        '
        Me.btnInstrKPAnsteuerung.AccessibleDescription = Nothing
        Me.btnInstrKPAnsteuerung.AccessibleName = Nothing
        Me.btnInstrKPAnsteuerung.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnInstrKPAnsteuerung.AlwaysDisabled = True
        resources.ApplyResources(Me.btnInstrKPAnsteuerung, "btnInstrKPAnsteuerung")
        Me.btnInstrKPAnsteuerung.BackgroundImage = Nothing
        Me.btnInstrKPAnsteuerung.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnInstrKPAnsteuerung.BorderColor = System.Drawing.Color.LightGray
        Me.btnInstrKPAnsteuerung.BorderWidth3D = 4
        Me.btnInstrKPAnsteuerung.CheckButton = True
        Me.btnInstrKPAnsteuerung.Checked = False
        Me.btnInstrKPAnsteuerung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnInstrKPAnsteuerung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrKPAnsteuerung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrKPAnsteuerung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnInstrKPAnsteuerung.CornerRoundness = 100
        Me.btnInstrKPAnsteuerung.FaktorHeight = 1.0!
        Me.btnInstrKPAnsteuerung.FaktorWidth = 1.5!
        Me.btnInstrKPAnsteuerung.ForeColor = System.Drawing.Color.Navy
        Me.btnInstrKPAnsteuerung.IlluminationAngle = 90
        Me.btnInstrKPAnsteuerung.Image = My.Resources.Resources.Instr_SKK
        Me.btnInstrKPAnsteuerung.ImageChecked = Nothing
        Me.btnInstrKPAnsteuerung.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnInstrKPAnsteuerung.InverseColors = False
        Me.btnInstrKPAnsteuerung.LocationX = 1.5!
        Me.btnInstrKPAnsteuerung.LocationY = 0.0!
        Me.btnInstrKPAnsteuerung.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuManoever
        Me.btnInstrKPAnsteuerung.MenuElement = False
        Me.btnInstrKPAnsteuerung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnInstrKPAnsteuerung.Name = "btnInstrKPAnsteuerung"
        Me.btnInstrKPAnsteuerung.Opacity = 100
        Me.btnInstrKPAnsteuerung.OpacityOnChecked = 100
        Me.btnInstrKPAnsteuerung.OpacityOnMouseMove = 100
        Me.btnInstrKPAnsteuerung.PressButton = False
        Me.btnInstrKPAnsteuerung.PressButtonDelayFirstEvent = True
        Me.btnInstrKPAnsteuerung.PressButtonIntervall = 100
        Me.btnInstrKPAnsteuerung.RadioButton = False
        Me.btnInstrKPAnsteuerung.RadioButtonKennung = ""
        Me.btnInstrKPAnsteuerung.StandardBlendMode = True
        Me.btnInstrKPAnsteuerung.StandardBorderSize = True
        Me.btnInstrKPAnsteuerung.StandardBorderWidth3D = True
        Me.btnInstrKPAnsteuerung.StandardCornerRoundness = True
        Me.btnInstrKPAnsteuerung.StandardForeColor = True
        Me.btnInstrKPAnsteuerung.StandardIlluminationAngle = True
        Me.btnInstrKPAnsteuerung.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnInstrKPAnsteuerung, resources.GetString("btnInstrKPAnsteuerung.ToolTip"))
        Me.btnInstrKPAnsteuerung.UseVisualStyleBackColor = True
        '
        'btnInstrKPNav
        '
        Me.btnInstrKPNav.AccessibleDescription = Nothing
        Me.btnInstrKPNav.AccessibleName = Nothing
        Me.btnInstrKPNav.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnInstrKPNav.AlwaysDisabled = False
        resources.ApplyResources(Me.btnInstrKPNav, "btnInstrKPNav")
        Me.btnInstrKPNav.BackgroundImage = Nothing
        Me.btnInstrKPNav.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnInstrKPNav.BorderColor = System.Drawing.Color.LightGray
        Me.btnInstrKPNav.BorderWidth3D = 4
        Me.btnInstrKPNav.CheckButton = True
        Me.btnInstrKPNav.Checked = False
        Me.btnInstrKPNav.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnInstrKPNav.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrKPNav.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnInstrKPNav.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnInstrKPNav.CornerRoundness = 100
        Me.btnInstrKPNav.FaktorHeight = 1.0!
        Me.btnInstrKPNav.FaktorWidth = 1.5!
        Me.btnInstrKPNav.ForeColor = System.Drawing.Color.Navy
        Me.btnInstrKPNav.IlluminationAngle = 90
        Me.btnInstrKPNav.Image = My.Resources.Resources.Instr_KPNav
        Me.btnInstrKPNav.ImageChecked = Nothing
        Me.btnInstrKPNav.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnInstrKPNav.InverseColors = False
        Me.btnInstrKPNav.LocationX = 0.0!
        Me.btnInstrKPNav.LocationY = 0.0!
        Me.btnInstrKPNav.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuManoever
        Me.btnInstrKPNav.MenuElement = False
        Me.btnInstrKPNav.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnInstrKPNav.Name = "btnInstrKPNav"
        Me.btnInstrKPNav.Opacity = 100
        Me.btnInstrKPNav.OpacityOnChecked = 100
        Me.btnInstrKPNav.OpacityOnMouseMove = 100
        Me.btnInstrKPNav.PressButton = False
        Me.btnInstrKPNav.PressButtonDelayFirstEvent = True
        Me.btnInstrKPNav.PressButtonIntervall = 100
        Me.btnInstrKPNav.RadioButton = False
        Me.btnInstrKPNav.RadioButtonKennung = ""
        Me.btnInstrKPNav.StandardBlendMode = True
        Me.btnInstrKPNav.StandardBorderSize = True
        Me.btnInstrKPNav.StandardBorderWidth3D = True
        Me.btnInstrKPNav.StandardCornerRoundness = True
        Me.btnInstrKPNav.StandardForeColor = True
        Me.btnInstrKPNav.StandardIlluminationAngle = True
        Me.btnInstrKPNav.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnInstrKPNav, resources.GetString("btnInstrKPNav.ToolTip"))
        Me.btnInstrKPNav.UseVisualStyleBackColor = True
        '
        'btnKreuzPeilung
        '
        Me.btnKreuzPeilung.AccessibleDescription = Nothing
        Me.btnKreuzPeilung.AccessibleName = Nothing
        Me.btnKreuzPeilung.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnKreuzPeilung.AlwaysDisabled = True
        resources.ApplyResources(Me.btnKreuzPeilung, "btnKreuzPeilung")
        Me.btnKreuzPeilung.BackgroundImage = Nothing
        Me.btnKreuzPeilung.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnKreuzPeilung.BorderColor = System.Drawing.Color.LightGray
        Me.btnKreuzPeilung.BorderWidth3D = 4
        Me.btnKreuzPeilung.CheckButton = True
        Me.btnKreuzPeilung.Checked = False
        Me.btnKreuzPeilung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKreuzPeilung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKreuzPeilung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKreuzPeilung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKreuzPeilung.CornerRoundness = 100
        Me.btnKreuzPeilung.FaktorHeight = 1.0!
        Me.btnKreuzPeilung.FaktorWidth = 1.0!
        Me.btnKreuzPeilung.ForeColor = System.Drawing.Color.Navy
        Me.btnKreuzPeilung.IlluminationAngle = 90
        Me.btnKreuzPeilung.Image = My.Resources.Resources.Peilung
        Me.btnKreuzPeilung.ImageChecked = Nothing
        Me.btnKreuzPeilung.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKreuzPeilung.InverseColors = False
        Me.btnKreuzPeilung.LocationX = 3.0!
        Me.btnKreuzPeilung.LocationY = 1.0!
        Me.btnKreuzPeilung.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuInstrumente
        Me.btnKreuzPeilung.MenuElement = False
        Me.btnKreuzPeilung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKreuzPeilung.Name = "btnKreuzPeilung"
        Me.btnKreuzPeilung.Opacity = 100
        Me.btnKreuzPeilung.OpacityOnChecked = 100
        Me.btnKreuzPeilung.OpacityOnMouseMove = 100
        Me.btnKreuzPeilung.PressButton = False
        Me.btnKreuzPeilung.PressButtonDelayFirstEvent = True
        Me.btnKreuzPeilung.PressButtonIntervall = 100
        Me.btnKreuzPeilung.RadioButton = False
        Me.btnKreuzPeilung.RadioButtonKennung = ""
        Me.btnKreuzPeilung.StandardBlendMode = True
        Me.btnKreuzPeilung.StandardBorderSize = True
        Me.btnKreuzPeilung.StandardBorderWidth3D = True
        Me.btnKreuzPeilung.StandardCornerRoundness = True
        Me.btnKreuzPeilung.StandardForeColor = True
        Me.btnKreuzPeilung.StandardIlluminationAngle = True
        Me.btnKreuzPeilung.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKreuzPeilung, resources.GetString("btnKreuzPeilung.ToolTip"))
        Me.btnKreuzPeilung.UseVisualStyleBackColor = True
        '
        'btnPosition
        '
        Me.btnPosition.AccessibleDescription = Nothing
        Me.btnPosition.AccessibleName = Nothing
        Me.btnPosition.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnPosition.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPosition, "btnPosition")
        Me.btnPosition.BackgroundImage = Nothing
        Me.btnPosition.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnPosition.BorderColor = System.Drawing.Color.LightGray
        Me.btnPosition.BorderWidth3D = 4
        Me.btnPosition.CheckButton = False
        Me.btnPosition.Checked = False
        Me.btnPosition.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPosition.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPosition.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPosition.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPosition.CornerRoundness = 100
        Me.btnPosition.FaktorHeight = 1.0!
        Me.btnPosition.FaktorWidth = 1.0!
        Me.btnPosition.ForeColor = System.Drawing.Color.Navy
        Me.btnPosition.IlluminationAngle = 90
        Me.btnPosition.Image = My.Resources.Resources.RefPos_Eingabe
        Me.btnPosition.ImageChecked = Nothing
        Me.btnPosition.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPosition.InverseColors = False
        Me.btnPosition.LocationX = 4.0!
        Me.btnPosition.LocationY = 0.0!
        Me.btnPosition.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuInstrumente
        Me.btnPosition.MenuElement = False
        Me.btnPosition.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPosition.Name = "btnPosition"
        Me.btnPosition.Opacity = 100
        Me.btnPosition.OpacityOnChecked = 100
        Me.btnPosition.OpacityOnMouseMove = 100
        Me.btnPosition.PressButton = False
        Me.btnPosition.PressButtonDelayFirstEvent = True
        Me.btnPosition.PressButtonIntervall = 100
        Me.btnPosition.RadioButton = False
        Me.btnPosition.RadioButtonKennung = ""
        Me.btnPosition.StandardBlendMode = True
        Me.btnPosition.StandardBorderSize = True
        Me.btnPosition.StandardBorderWidth3D = True
        Me.btnPosition.StandardCornerRoundness = True
        Me.btnPosition.StandardForeColor = True
        Me.btnPosition.StandardIlluminationAngle = True
        Me.btnPosition.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPosition, resources.GetString("btnPosition.ToolTip"))
        Me.btnPosition.UseVisualStyleBackColor = True
        '
        'dxLabelGPSStatus
        '
        Me.dxLabelGPSStatus.AccessibleDescription = Nothing
        Me.dxLabelGPSStatus.AccessibleName = Nothing
        resources.ApplyResources(Me.dxLabelGPSStatus, "dxLabelGPSStatus")
        Me.dxLabelGPSStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.dxLabelGPSStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dxLabelGPSStatus.ForeColor = System.Drawing.Color.Red
        Me.dxLabelGPSStatus.Level = 0
        Me.dxLabelGPSStatus.MouseMoveEvent = False
        Me.dxLabelGPSStatus.Name = "dxLabelGPSStatus"
        Me.dxLabelGPSStatus.OpacityBack = 50
        Me.dxLabelGPSStatus.OpacityFore = 100
        Me.ToolTip_DK1.SetToolTip(Me.dxLabelGPSStatus, resources.GetString("dxLabelGPSStatus.ToolTip"))
        '
        'lblDistRinge
        '
        Me.lblDistRinge.AccessibleDescription = Nothing
        Me.lblDistRinge.AccessibleName = Nothing
        Me.lblDistRinge.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        resources.ApplyResources(Me.lblDistRinge, "lblDistRinge")
        Me.lblDistRinge.BackColor = System.Drawing.Color.Transparent
        Me.lblDistRinge.ForeColor = System.Drawing.Color.Navy
        Me.lblDistRinge.MenuBereich = BelneNix.DKConst.enumMenuBereich.IDLE
        Me.lblDistRinge.Name = "lblDistRinge"
        Me.lblDistRinge.StandardBackColor = True
        Me.lblDistRinge.StandardFont = True
        Me.lblDistRinge.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblDistRinge, resources.GetString("lblDistRinge.ToolTip"))
        '
        'panMoveKP_SKK
        '
        Me.panMoveKP_SKK.AccessibleDescription = Nothing
        Me.panMoveKP_SKK.AccessibleName = Nothing
        resources.ApplyResources(Me.panMoveKP_SKK, "panMoveKP_SKK")
        Me.panMoveKP_SKK.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMoveKP_SKK.BackgroundImage = Nothing
        Me.panMoveKP_SKK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMoveKP_SKK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMoveKP_SKK.BorderWidth = 3
        Me.panMoveKP_SKK.CloseBox = True
        Me.panMoveKP_SKK.Controls.Add(Me.UcKP_Ansteuerung)
        Me.panMoveKP_SKK.Fix = False
        Me.panMoveKP_SKK.FixBox = False
        Me.panMoveKP_SKK.Font = Nothing
        Me.panMoveKP_SKK.IgnoreZoom = False
        Me.panMoveKP_SKK.Image = Nothing
        Me.panMoveKP_SKK.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMoveKP_SKK.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMoveKP_SKK.Minimize = False
        Me.panMoveKP_SKK.MinimizeAlways = False
        Me.panMoveKP_SKK.MinMaxBox = True
        Me.panMoveKP_SKK.Moveable = True
        Me.panMoveKP_SKK.Name = "panMoveKP_SKK"
        Me.panMoveKP_SKK.StandardZoom = 1.0!
        Me.panMoveKP_SKK.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMoveKP_SKK, resources.GetString("panMoveKP_SKK.ToolTip"))
        Me.panMoveKP_SKK.Zoom = 1.0!
        Me.panMoveKP_SKK.ZoomMax = 3.0!
        Me.panMoveKP_SKK.ZoomMin = 1.0!
        Me.panMoveKP_SKK.ZoomMinusBox = False
        Me.panMoveKP_SKK.ZoomPlusBox = False
        Me.panMoveKP_SKK.ZoomStep = 0.2!
        '
        'UcKP_Ansteuerung
        '
        Me.UcKP_Ansteuerung.AccessibleDescription = Nothing
        Me.UcKP_Ansteuerung.AccessibleName = Nothing
        resources.ApplyResources(Me.UcKP_Ansteuerung, "UcKP_Ansteuerung")
        Me.UcKP_Ansteuerung.BackgroundImage = Nothing
        Me.UcKP_Ansteuerung.Font = Nothing
        Me.UcKP_Ansteuerung.Name = "UcKP_Ansteuerung"
        Me.ToolTip_DK1.SetToolTip(Me.UcKP_Ansteuerung, resources.GetString("UcKP_Ansteuerung.ToolTip"))
        Me.UcKP_Ansteuerung.VisibleSolldaten = False
        '
        'panMoveAutobahn
        '
        Me.panMoveAutobahn.AccessibleDescription = Nothing
        Me.panMoveAutobahn.AccessibleName = Nothing
        resources.ApplyResources(Me.panMoveAutobahn, "panMoveAutobahn")
        Me.panMoveAutobahn.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMoveAutobahn.BackgroundImage = Nothing
        Me.panMoveAutobahn.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMoveAutobahn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMoveAutobahn.BorderWidth = 3
        Me.panMoveAutobahn.CloseBox = True
        Me.panMoveAutobahn.Controls.Add(Me.UcAutobahnViewControl)
        Me.panMoveAutobahn.Fix = False
        Me.panMoveAutobahn.FixBox = False
        Me.panMoveAutobahn.Font = Nothing
        Me.panMoveAutobahn.IgnoreZoom = False
        Me.panMoveAutobahn.Image = Nothing
        Me.panMoveAutobahn.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMoveAutobahn.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMoveAutobahn.Minimize = False
        Me.panMoveAutobahn.MinimizeAlways = False
        Me.panMoveAutobahn.MinMaxBox = True
        Me.panMoveAutobahn.Moveable = True
        Me.panMoveAutobahn.Name = "panMoveAutobahn"
        Me.panMoveAutobahn.StandardZoom = 1.0!
        Me.panMoveAutobahn.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMoveAutobahn, resources.GetString("panMoveAutobahn.ToolTip"))
        Me.panMoveAutobahn.Zoom = 1.0!
        Me.panMoveAutobahn.ZoomMax = 3.5!
        Me.panMoveAutobahn.ZoomMin = 1.0!
        Me.panMoveAutobahn.ZoomMinusBox = True
        Me.panMoveAutobahn.ZoomPlusBox = True
        Me.panMoveAutobahn.ZoomStep = 0.5!
        '
        'UcAutobahnViewControl
        '
        Me.UcAutobahnViewControl.AccessibleDescription = Nothing
        Me.UcAutobahnViewControl.AccessibleName = Nothing
        resources.ApplyResources(Me.UcAutobahnViewControl, "UcAutobahnViewControl")
        Me.UcAutobahnViewControl.BackgroundImage = Nothing
        Me.UcAutobahnViewControl.Font = Nothing
        Me.UcAutobahnViewControl.Name = "UcAutobahnViewControl"
        Me.ToolTip_DK1.SetToolTip(Me.UcAutobahnViewControl, resources.GetString("UcAutobahnViewControl.ToolTip"))
        '
        'btnDRingePlus
        '
        Me.btnDRingePlus.AccessibleDescription = Nothing
        Me.btnDRingePlus.AccessibleName = Nothing
        Me.btnDRingePlus.Aktion = BelneNix.DKConst.enumProgrammState.IDLE
        Me.btnDRingePlus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDRingePlus, "btnDRingePlus")
        Me.btnDRingePlus.BackgroundImage = Nothing
        Me.btnDRingePlus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnDRingePlus.BorderColor = System.Drawing.Color.LightGray
        Me.btnDRingePlus.BorderWidth3D = 4
        Me.btnDRingePlus.CheckButton = False

    End Sub

End Class
