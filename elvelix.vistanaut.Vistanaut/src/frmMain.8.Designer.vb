Partial Class frmMain
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'btnMinimizeUL_h
        '
        Me.btnMinimizeUL_h.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeUL_h.BorderWidth3D = 0
        Me.btnMinimizeUL_h.CheckButton = False
        Me.btnMinimizeUL_h.Checked = False
        Me.btnMinimizeUL_h.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUL_h.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeUL_h.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeUL_h.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUL_h.CornerRoundness = 0
        Me.btnMinimizeUL_h.FaktorHeight = 1.0!
        Me.btnMinimizeUL_h.FaktorWidth = 1.0!
        Me.btnMinimizeUL_h.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeUL_h.IlluminationAngle = 85
        Me.btnMinimizeUL_h.Image = My.Resources.Resources.Minimize_U
        Me.btnMinimizeUL_h.ImageChecked = Nothing
        Me.btnMinimizeUL_h.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeUL_h.InverseColors = True
        Me.btnMinimizeUL_h.LocationX = -1.0!
        Me.btnMinimizeUL_h.LocationY = -1.0!
        Me.btnMinimizeUL_h.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.btnMinimizeUL_h.MenuElement = False
        Me.btnMinimizeUL_h.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeUL_h.Name = "btnMinimizeUL_h"
        Me.btnMinimizeUL_h.Opacity = 100
        Me.btnMinimizeUL_h.OpacityOnChecked = 100
        Me.btnMinimizeUL_h.OpacityOnMouseMove = 100
        Me.btnMinimizeUL_h.PressButton = False
        Me.btnMinimizeUL_h.PressButtonDelayFirstEvent = True
        Me.btnMinimizeUL_h.PressButtonIntervall = 100
        Me.btnMinimizeUL_h.RadioButton = False
        Me.btnMinimizeUL_h.RadioButtonKennung = ""
        Me.btnMinimizeUL_h.StandardBlendMode = False
        Me.btnMinimizeUL_h.StandardBorderSize = False
        Me.btnMinimizeUL_h.StandardBorderWidth3D = False
        Me.btnMinimizeUL_h.StandardCornerRoundness = False
        Me.btnMinimizeUL_h.StandardForeColor = True
        Me.btnMinimizeUL_h.StandardIlluminationAngle = False
        Me.btnMinimizeUL_h.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeUL_h, resources.GetString("btnMinimizeUL_h.ToolTip"))
        Me.btnMinimizeUL_h.UseVisualStyleBackColor = True
        '
        'btnMinimizeOL_v
        '
        Me.btnMinimizeOL_v.AccessibleDescription = Nothing
        Me.btnMinimizeOL_v.AccessibleName = Nothing
        Me.btnMinimizeOL_v.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnMinimizeOL_v.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeOL_v, "btnMinimizeOL_v")
        Me.btnMinimizeOL_v.BackgroundImage = Nothing
        Me.btnMinimizeOL_v.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.ScreenMode
        Me.btnMinimizeOL_v.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeOL_v.BorderWidth3D = 0
        Me.btnMinimizeOL_v.CheckButton = False
        Me.btnMinimizeOL_v.Checked = False
        Me.btnMinimizeOL_v.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOL_v.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeOL_v.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeOL_v.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOL_v.CornerRoundness = 0
        Me.btnMinimizeOL_v.FaktorHeight = 1.0!
        Me.btnMinimizeOL_v.FaktorWidth = 1.0!
        Me.btnMinimizeOL_v.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeOL_v.IlluminationAngle = 85
        Me.btnMinimizeOL_v.Image = My.Resources.Resources.Minimize_L
        Me.btnMinimizeOL_v.ImageChecked = Nothing
        Me.btnMinimizeOL_v.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeOL_v.InverseColors = True
        Me.btnMinimizeOL_v.LocationX = -1.0!
        Me.btnMinimizeOL_v.LocationY = -1.0!
        Me.btnMinimizeOL_v.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuMitte
        Me.btnMinimizeOL_v.MenuElement = False
        Me.btnMinimizeOL_v.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeOL_v.Name = "btnMinimizeOL_v"
        Me.btnMinimizeOL_v.Opacity = 100
        Me.btnMinimizeOL_v.OpacityOnChecked = 100
        Me.btnMinimizeOL_v.OpacityOnMouseMove = 100
        Me.btnMinimizeOL_v.PressButton = False
        Me.btnMinimizeOL_v.PressButtonDelayFirstEvent = True
        Me.btnMinimizeOL_v.PressButtonIntervall = 100
        Me.btnMinimizeOL_v.RadioButton = False
        Me.btnMinimizeOL_v.RadioButtonKennung = ""
        Me.btnMinimizeOL_v.StandardBlendMode = False
        Me.btnMinimizeOL_v.StandardBorderSize = False
        Me.btnMinimizeOL_v.StandardBorderWidth3D = False
        Me.btnMinimizeOL_v.StandardCornerRoundness = False
        Me.btnMinimizeOL_v.StandardForeColor = True
        Me.btnMinimizeOL_v.StandardIlluminationAngle = False
        Me.btnMinimizeOL_v.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeOL_v, resources.GetString("btnMinimizeOL_v.ToolTip"))
        Me.btnMinimizeOL_v.UseVisualStyleBackColor = True
        '
        'btnMinimizeOL_h
        '
        Me.btnMinimizeOL_h.AccessibleDescription = Nothing
        Me.btnMinimizeOL_h.AccessibleName = Nothing
        Me.btnMinimizeOL_h.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnMinimizeOL_h.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeOL_h, "btnMinimizeOL_h")
        Me.btnMinimizeOL_h.BackgroundImage = Nothing
        Me.btnMinimizeOL_h.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.ScreenMode
        Me.btnMinimizeOL_h.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeOL_h.BorderWidth3D = 0
        Me.btnMinimizeOL_h.CheckButton = False
        Me.btnMinimizeOL_h.Checked = False
        Me.btnMinimizeOL_h.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOL_h.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeOL_h.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeOL_h.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOL_h.CornerRoundness = 0
        Me.btnMinimizeOL_h.FaktorHeight = 1.0!
        Me.btnMinimizeOL_h.FaktorWidth = 1.0!
        Me.btnMinimizeOL_h.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeOL_h.IlluminationAngle = 85
        Me.btnMinimizeOL_h.Image = My.Resources.Resources.Minimize_O
        Me.btnMinimizeOL_h.ImageChecked = Nothing
        Me.btnMinimizeOL_h.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeOL_h.InverseColors = True
        Me.btnMinimizeOL_h.LocationX = -1.0!
        Me.btnMinimizeOL_h.LocationY = -1.0!
        Me.btnMinimizeOL_h.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuMitte
        Me.btnMinimizeOL_h.MenuElement = False
        Me.btnMinimizeOL_h.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeOL_h.Name = "btnMinimizeOL_h"
        Me.btnMinimizeOL_h.Opacity = 100
        Me.btnMinimizeOL_h.OpacityOnChecked = 100
        Me.btnMinimizeOL_h.OpacityOnMouseMove = 100
        Me.btnMinimizeOL_h.PressButton = False
        Me.btnMinimizeOL_h.PressButtonDelayFirstEvent = True
        Me.btnMinimizeOL_h.PressButtonIntervall = 100
        Me.btnMinimizeOL_h.RadioButton = False
        Me.btnMinimizeOL_h.RadioButtonKennung = ""
        Me.btnMinimizeOL_h.StandardBlendMode = False
        Me.btnMinimizeOL_h.StandardBorderSize = False
        Me.btnMinimizeOL_h.StandardBorderWidth3D = False
        Me.btnMinimizeOL_h.StandardCornerRoundness = False
        Me.btnMinimizeOL_h.StandardForeColor = True
        Me.btnMinimizeOL_h.StandardIlluminationAngle = False
        Me.btnMinimizeOL_h.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeOL_h, resources.GetString("btnMinimizeOL_h.ToolTip"))
        Me.btnMinimizeOL_h.UseVisualStyleBackColor = True
        '
        'btnAlarmZonen
        '
        Me.btnAlarmZonen.AccessibleDescription = Nothing
        Me.btnAlarmZonen.AccessibleName = Nothing
        Me.btnAlarmZonen.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnAlarmZonen.AlwaysDisabled = True
        resources.ApplyResources(Me.btnAlarmZonen, "btnAlarmZonen")
        Me.btnAlarmZonen.BackgroundImage = Nothing
        Me.btnAlarmZonen.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnAlarmZonen.BorderColor = System.Drawing.Color.LightGray
        Me.btnAlarmZonen.BorderWidth3D = 4
        Me.btnAlarmZonen.CheckButton = True
        Me.btnAlarmZonen.Checked = False
        Me.btnAlarmZonen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnAlarmZonen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAlarmZonen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAlarmZonen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAlarmZonen.CornerRoundness = 100
        Me.btnAlarmZonen.FaktorHeight = 1.0!
        Me.btnAlarmZonen.FaktorWidth = 1.0!
        Me.btnAlarmZonen.ForeColor = System.Drawing.Color.Navy
        Me.btnAlarmZonen.IlluminationAngle = 90
        Me.btnAlarmZonen.ImageChecked = Nothing
        Me.btnAlarmZonen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAlarmZonen.InverseColors = False
        Me.btnAlarmZonen.LocationX = 5.0!
        Me.btnAlarmZonen.LocationY = 0.0!
        Me.btnAlarmZonen.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.btnAlarmZonen.MenuElement = False
        Me.btnAlarmZonen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAlarmZonen.Name = "btnAlarmZonen"
        Me.btnAlarmZonen.Opacity = 100
        Me.btnAlarmZonen.OpacityOnChecked = 100
        Me.btnAlarmZonen.OpacityOnMouseMove = 100
        Me.btnAlarmZonen.PressButton = False
        Me.btnAlarmZonen.PressButtonDelayFirstEvent = True
        Me.btnAlarmZonen.PressButtonIntervall = 100
        Me.btnAlarmZonen.RadioButton = False
        Me.btnAlarmZonen.RadioButtonKennung = ""
        Me.btnAlarmZonen.StandardBlendMode = True
        Me.btnAlarmZonen.StandardBorderSize = True
        Me.btnAlarmZonen.StandardBorderWidth3D = True
        Me.btnAlarmZonen.StandardCornerRoundness = True
        Me.btnAlarmZonen.StandardForeColor = True
        Me.btnAlarmZonen.StandardIlluminationAngle = True
        Me.btnAlarmZonen.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAlarmZonen, resources.GetString("btnAlarmZonen.ToolTip"))
        Me.btnAlarmZonen.UseVisualStyleBackColor = True
        '
        'btnTextmarkierungen
        '
        Me.btnTextmarkierungen.AccessibleDescription = Nothing
        Me.btnTextmarkierungen.AccessibleName = Nothing
        Me.btnTextmarkierungen.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnTextmarkierungen.AlwaysDisabled = True
        resources.ApplyResources(Me.btnTextmarkierungen, "btnTextmarkierungen")
        Me.btnTextmarkierungen.BackgroundImage = Nothing
        Me.btnTextmarkierungen.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnTextmarkierungen.BorderColor = System.Drawing.Color.LightGray
        Me.btnTextmarkierungen.BorderWidth3D = 4
        Me.btnTextmarkierungen.CheckButton = True
        Me.btnTextmarkierungen.Checked = False
        Me.btnTextmarkierungen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTextmarkierungen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTextmarkierungen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTextmarkierungen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTextmarkierungen.CornerRoundness = 100
        Me.btnTextmarkierungen.FaktorHeight = 1.0!
        Me.btnTextmarkierungen.FaktorWidth = 1.0!
        Me.btnTextmarkierungen.ForeColor = System.Drawing.Color.Navy
        Me.btnTextmarkierungen.IlluminationAngle = 90
        Me.btnTextmarkierungen.Image = My.Resources.Resources.Textmarkierung
        Me.btnTextmarkierungen.ImageChecked = Nothing
        Me.btnTextmarkierungen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTextmarkierungen.InverseColors = False
        Me.btnTextmarkierungen.LocationX = 5.0!
        Me.btnTextmarkierungen.LocationY = 1.0!
        Me.btnTextmarkierungen.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.btnTextmarkierungen.MenuElement = False
        Me.btnTextmarkierungen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTextmarkierungen.Name = "btnTextmarkierungen"
        Me.btnTextmarkierungen.Opacity = 100
        Me.btnTextmarkierungen.OpacityOnChecked = 100
        Me.btnTextmarkierungen.OpacityOnMouseMove = 100
        Me.btnTextmarkierungen.PressButton = False
        Me.btnTextmarkierungen.PressButtonDelayFirstEvent = True
        Me.btnTextmarkierungen.PressButtonIntervall = 100
        Me.btnTextmarkierungen.RadioButton = False
        Me.btnTextmarkierungen.RadioButtonKennung = ""
        Me.btnTextmarkierungen.StandardBlendMode = True
        Me.btnTextmarkierungen.StandardBorderSize = True
        Me.btnTextmarkierungen.StandardBorderWidth3D = True
        Me.btnTextmarkierungen.StandardCornerRoundness = True
        Me.btnTextmarkierungen.StandardForeColor = True
        Me.btnTextmarkierungen.StandardIlluminationAngle = True
        Me.btnTextmarkierungen.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnTextmarkierungen, resources.GetString("btnTextmarkierungen.ToolTip"))
        Me.btnTextmarkierungen.UseVisualStyleBackColor = True
        '
        'panKoppelNav
        '
        Me.panKoppelNav.AccessibleDescription = Nothing
        Me.panKoppelNav.AccessibleName = Nothing
        resources.ApplyResources(Me.panKoppelNav, "panKoppelNav")
        Me.panKoppelNav.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panKoppelNav.BackgroundImage = Nothing
        Me.panKoppelNav.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panKoppelNav.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKoppelNav.BorderWidth = 3
        Me.panKoppelNav.Controls.Add(Me.btnPosition_Koppel)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_VuegM)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_VuegMM)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_KuegM)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_VuegPP)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_KuegP)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_KuegMM)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_VuegP)
        Me.panKoppelNav.Controls.Add(Me.btnKoppel_KuegPP)
        Me.panKoppelNav.Controls.Add(Me.LblVueG)
        Me.panKoppelNav.Controls.Add(Me.LblKueG)
        Me.panKoppelNav.Font = Nothing
        Me.panKoppelNav.Image = Nothing
        Me.panKoppelNav.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKoppelNav.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKoppelNav.Name = "panKoppelNav"
        Me.ToolTip_DK1.SetToolTip(Me.panKoppelNav, resources.GetString("panKoppelNav.ToolTip"))
        Me.panKoppelNav.Typ = BelneNix.PanelMenu_DK.enumTyp.Rand3D
        '
        'btnPosition_Koppel
        '
        Me.btnPosition_Koppel.AccessibleDescription = Nothing
        Me.btnPosition_Koppel.AccessibleName = Nothing
        Me.btnPosition_Koppel.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnPosition_Koppel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPosition_Koppel, "btnPosition_Koppel")
        Me.btnPosition_Koppel.BackgroundImage = Nothing
        Me.btnPosition_Koppel.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnPosition_Koppel.BorderColor = System.Drawing.Color.LightGray
        Me.btnPosition_Koppel.BorderWidth3D = 4
        Me.btnPosition_Koppel.CheckButton = False
        Me.btnPosition_Koppel.Checked = False
        Me.btnPosition_Koppel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPosition_Koppel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPosition_Koppel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPosition_Koppel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPosition_Koppel.CornerRoundness = 100
        Me.btnPosition_Koppel.FaktorHeight = 0.6!
        Me.btnPosition_Koppel.FaktorWidth = 1.8!
        Me.btnPosition_Koppel.ForeColor = System.Drawing.Color.Navy
        Me.btnPosition_Koppel.IlluminationAngle = 90
        Me.btnPosition_Koppel.Image = Nothing
        Me.btnPosition_Koppel.ImageChecked = Nothing
        Me.btnPosition_Koppel.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPosition_Koppel.InverseColors = False
        Me.btnPosition_Koppel.LocationX = 2.0!
        Me.btnPosition_Koppel.LocationY = 0.7!
        Me.btnPosition_Koppel.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuMitte
        Me.btnPosition_Koppel.MenuElement = False
        Me.btnPosition_Koppel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPosition_Koppel.Name = "btnPosition_Koppel"
        Me.btnPosition_Koppel.Opacity = 100
        Me.btnPosition_Koppel.OpacityOnChecked = 100
        Me.btnPosition_Koppel.OpacityOnMouseMove = 100
        Me.btnPosition_Koppel.PressButton = False
        Me.btnPosition_Koppel.PressButtonDelayFirstEvent = True
        Me.btnPosition_Koppel.PressButtonIntervall = 100
        Me.btnPosition_Koppel.RadioButton = False
        Me.btnPosition_Koppel.RadioButtonKennung = ""
        Me.btnPosition_Koppel.StandardBlendMode = True
        Me.btnPosition_Koppel.StandardBorderSize = True
        Me.btnPosition_Koppel.StandardBorderWidth3D = True
        Me.btnPosition_Koppel.StandardCornerRoundness = True
        Me.btnPosition_Koppel.StandardForeColor = True
        Me.btnPosition_Koppel.StandardIlluminationAngle = True
        Me.btnPosition_Koppel.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPosition_Koppel, resources.GetString("btnPosition_Koppel.ToolTip"))
        Me.btnPosition_Koppel.UseVisualStyleBackColor = True
        '
        'LblVueG
        '
        Me.LblVueG.AccessibleDescription = Nothing
        Me.LblVueG.AccessibleName = Nothing
        Me.LblVueG.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        resources.ApplyResources(Me.LblVueG, "LblVueG")
        Me.LblVueG.BackColor = System.Drawing.Color.Transparent
        Me.LblVueG.ForeColor = System.Drawing.Color.Navy
        Me.LblVueG.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.LblVueG.Name = "LblVueG"
        Me.LblVueG.StandardBackColor = True
        Me.LblVueG.StandardFont = True
        Me.LblVueG.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.LblVueG, resources.GetString("LblVueG.ToolTip"))
        '
        'LblKueG
        '
        Me.LblKueG.AccessibleDescription = Nothing
        Me.LblKueG.AccessibleName = Nothing
        Me.LblKueG.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        resources.ApplyResources(Me.LblKueG, "LblKueG")
        Me.LblKueG.BackColor = System.Drawing.Color.Transparent
        Me.LblKueG.ForeColor = System.Drawing.Color.Navy
        Me.LblKueG.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.LblKueG.Name = "LblKueG"
        Me.LblKueG.StandardBackColor = True
        Me.LblKueG.StandardFont = True
        Me.LblKueG.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.LblKueG, resources.GetString("LblKueG.ToolTip"))
        '
        'fgridBuffer
        '
        Me.fgridBuffer.AccessibleDescription = Nothing
        Me.fgridBuffer.AccessibleName = Nothing
        resources.ApplyResources(Me.fgridBuffer, "fgridBuffer")
        Me.fgridBuffer.BackgroundImage = Nothing
        Me.fgridBuffer.Font = Nothing
        Me.fgridBuffer.Name = "fgridBuffer"
        Me.fgridBuffer.Rows.DefaultSize = 23
        Me.fgridBuffer.StyleInfo = resources.GetString("fgridBuffer.StyleInfo")
        Me.ToolTip_DK1.SetToolTip(Me.fgridBuffer, resources.GetString("fgridBuffer.ToolTip"))
        '
        'btnBetriebsEinstellungen
        '
        Me.btnBetriebsEinstellungen.AccessibleDescription = Nothing
        Me.btnBetriebsEinstellungen.AccessibleName = Nothing
        Me.btnBetriebsEinstellungen.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnBetriebsEinstellungen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnBetriebsEinstellungen, "btnBetriebsEinstellungen")
        Me.btnBetriebsEinstellungen.BackgroundImage = Nothing
        Me.btnBetriebsEinstellungen.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnBetriebsEinstellungen.BorderColor = System.Drawing.Color.LightGray
        Me.btnBetriebsEinstellungen.BorderWidth3D = 4
        Me.btnBetriebsEinstellungen.CheckButton = False
        Me.btnBetriebsEinstellungen.Checked = False
        Me.btnBetriebsEinstellungen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnBetriebsEinstellungen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnBetriebsEinstellungen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnBetriebsEinstellungen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnBetriebsEinstellungen.CornerRoundness = 100
        Me.btnBetriebsEinstellungen.FaktorHeight = 1.0!
        Me.btnBetriebsEinstellungen.FaktorWidth = 1.0!
        Me.btnBetriebsEinstellungen.ForeColor = System.Drawing.Color.Navy
        Me.btnBetriebsEinstellungen.IlluminationAngle = 90
        Me.btnBetriebsEinstellungen.Image = My.Resources.Resources.Einstellungen
        Me.btnBetriebsEinstellungen.ImageChecked = Nothing
        Me.btnBetriebsEinstellungen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnBetriebsEinstellungen.InverseColors = False
        Me.btnBetriebsEinstellungen.LocationX = 0.0!
        Me.btnBetriebsEinstellungen.LocationY = 1.0!
        Me.btnBetriebsEinstellungen.MenuBereich = BelneNix.DKConst.enumMenuBereich.STARTMENU
        Me.btnBetriebsEinstellungen.MenuElement = False
        Me.btnBetriebsEinstellungen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnBetriebsEinstellungen.Name = "btnBetriebsEinstellungen"
        Me.btnBetriebsEinstellungen.Opacity = 100
        Me.btnBetriebsEinstellungen.OpacityOnChecked = 100
        Me.btnBetriebsEinstellungen.OpacityOnMouseMove = 100
        Me.btnBetriebsEinstellungen.PressButton = False
        Me.btnBetriebsEinstellungen.PressButtonDelayFirstEvent = True
        Me.btnBetriebsEinstellungen.PressButtonIntervall = 100
        Me.btnBetriebsEinstellungen.RadioButton = False
        Me.btnBetriebsEinstellungen.RadioButtonKennung = ""
        Me.btnBetriebsEinstellungen.StandardBlendMode = True
        Me.btnBetriebsEinstellungen.StandardBorderSize = True
        Me.btnBetriebsEinstellungen.StandardBorderWidth3D = True
        Me.btnBetriebsEinstellungen.StandardCornerRoundness = True
        Me.btnBetriebsEinstellungen.StandardForeColor = True
        Me.btnBetriebsEinstellungen.StandardIlluminationAngle = True
        Me.btnBetriebsEinstellungen.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnBetriebsEinstellungen, resources.GetString("btnBetriebsEinstellungen.ToolTip"))
        Me.btnBetriebsEinstellungen.UseVisualStyleBackColor = True
        '
        'panKoppelNavPosWahl
        '
        Me.panKoppelNavPosWahl.AccessibleDescription = Nothing
        Me.panKoppelNavPosWahl.AccessibleName = Nothing
        resources.ApplyResources(Me.panKoppelNavPosWahl, "panKoppelNavPosWahl")
        Me.panKoppelNavPosWahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panKoppelNavPosWahl.BackgroundImage = Nothing
        Me.panKoppelNavPosWahl.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panKoppelNavPosWahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKoppelNavPosWahl.BorderWidth = 3
        Me.panKoppelNavPosWahl.Controls.Add(Me.btnKoppelNavPosWahlEnde)
        Me.panKoppelNavPosWahl.Controls.Add(Me.lblPositionWaehlen)
        Me.panKoppelNavPosWahl.Font = Nothing
        Me.panKoppelNavPosWahl.Image = Nothing
        Me.panKoppelNavPosWahl.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKoppelNavPosWahl.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKoppelNavPosWahl.Name = "panKoppelNavPosWahl"
        Me.ToolTip_DK1.SetToolTip(Me.panKoppelNavPosWahl, resources.GetString("panKoppelNavPosWahl.ToolTip"))
        Me.panKoppelNavPosWahl.Typ = BelneNix.PanelMenu_DK.enumTyp.Rand3D
        '
        'btnKoppelNavPosWahlEnde
        '
        Me.btnKoppelNavPosWahlEnde.AccessibleDescription = Nothing
        Me.btnKoppelNavPosWahlEnde.AccessibleName = Nothing
        Me.btnKoppelNavPosWahlEnde.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnKoppelNavPosWahlEnde.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppelNavPosWahlEnde, "btnKoppelNavPosWahlEnde")
        Me.btnKoppelNavPosWahlEnde.BackgroundImage = Nothing
        Me.btnKoppelNavPosWahlEnde.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnKoppelNavPosWahlEnde.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppelNavPosWahlEnde.BorderWidth3D = 4
        Me.btnKoppelNavPosWahlEnde.CheckButton = False
        Me.btnKoppelNavPosWahlEnde.Checked = False
        Me.btnKoppelNavPosWahlEnde.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppelNavPosWahlEnde.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppelNavPosWahlEnde.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppelNavPosWahlEnde.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppelNavPosWahlEnde.CornerRoundness = 100
        Me.btnKoppelNavPosWahlEnde.FaktorHeight = 1.0!
        Me.btnKoppelNavPosWahlEnde.FaktorWidth = 2.3!
        Me.btnKoppelNavPosWahlEnde.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppelNavPosWahlEnde.IlluminationAngle = 90
        Me.btnKoppelNavPosWahlEnde.Image = My.Resources.Resources.KoppelNavRefPos
        Me.btnKoppelNavPosWahlEnde.ImageChecked = Nothing
        Me.btnKoppelNavPosWahlEnde.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppelNavPosWahlEnde.InverseColors = False
        Me.btnKoppelNavPosWahlEnde.LocationX = 0.0!
        Me.btnKoppelNavPosWahlEnde.LocationY = 0.0!
        Me.btnKoppelNavPosWahlEnde.MenuBereich = BelneNix.DKConst.enumMenuBereich.STARTMENU
        Me.btnKoppelNavPosWahlEnde.MenuElement = False
        Me.btnKoppelNavPosWahlEnde.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppelNavPosWahlEnde.Name = "btnKoppelNavPosWahlEnde"
        Me.btnKoppelNavPosWahlEnde.Opacity = 100
        Me.btnKoppelNavPosWahlEnde.OpacityOnChecked = 100
        Me.btnKoppelNavPosWahlEnde.OpacityOnMouseMove = 100
        Me.btnKoppelNavPosWahlEnde.PressButton = False
        Me.btnKoppelNavPosWahlEnde.PressButtonDelayFirstEvent = True
        Me.btnKoppelNavPosWahlEnde.PressButtonIntervall = 100
        Me.btnKoppelNavPosWahlEnde.RadioButton = False
        Me.btnKoppelNavPosWahlEnde.RadioButtonKennung = ""
        Me.btnKoppelNavPosWahlEnde.StandardBlendMode = True
        Me.btnKoppelNavPosWahlEnde.StandardBorderSize = True
        Me.btnKoppelNavPosWahlEnde.StandardBorderWidth3D = True
        Me.btnKoppelNavPosWahlEnde.StandardCornerRoundness = True
        Me.btnKoppelNavPosWahlEnde.StandardForeColor = True
        Me.btnKoppelNavPosWahlEnde.StandardIlluminationAngle = True
        Me.btnKoppelNavPosWahlEnde.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppelNavPosWahlEnde, resources.GetString("btnKoppelNavPosWahlEnde.ToolTip"))
        Me.btnKoppelNavPosWahlEnde.UseVisualStyleBackColor = True
        '
        'lblPositionWaehlen
        '
        Me.lblPositionWaehlen.AccessibleDescription = Nothing
        Me.lblPositionWaehlen.AccessibleName = Nothing
        Me.lblPositionWaehlen.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        resources.ApplyResources(Me.lblPositionWaehlen, "lblPositionWaehlen")
        Me.lblPositionWaehlen.BackColor = System.Drawing.Color.Transparent
        Me.lblPositionWaehlen.ForeColor = System.Drawing.Color.Navy
        Me.lblPositionWaehlen.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.lblPositionWaehlen.Name = "lblPositionWaehlen"
        Me.lblPositionWaehlen.StandardBackColor = True
        Me.lblPositionWaehlen.StandardFont = True
        Me.lblPositionWaehlen.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblPositionWaehlen, resources.GetString("lblPositionWaehlen.ToolTip"))
        '
        'btnNorth_Up
        '
        Me.btnNorth_Up.AccessibleDescription = Nothing
        Me.btnNorth_Up.AccessibleName = Nothing
        Me.btnNorth_Up.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnNorth_Up.AlwaysDisabled = False
        resources.ApplyResources(Me.btnNorth_Up, "btnNorth_Up")
        Me.btnNorth_Up.BackgroundImage = Nothing
        Me.btnNorth_Up.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnNorth_Up.BorderColor = System.Drawing.Color.LightGray
        Me.btnNorth_Up.BorderWidth3D = 4
        Me.btnNorth_Up.CheckButton = True
        Me.btnNorth_Up.Checked = False
        Me.btnNorth_Up.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnNorth_Up.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNorth_Up.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNorth_Up.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnNorth_Up.CornerRoundness = 100
        Me.btnNorth_Up.FaktorHeight = 1.0!
        Me.btnNorth_Up.FaktorWidth = 1.0!
        Me.btnNorth_Up.ForeColor = System.Drawing.Color.Navy
        Me.btnNorth_Up.IlluminationAngle = 90
        Me.btnNorth_Up.Image = My.Resources.Resources.North_Up
        Me.btnNorth_Up.ImageChecked = Nothing
        Me.btnNorth_Up.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnNorth_Up.InverseColors = False
        Me.btnNorth_Up.LocationX = 1.0!
        Me.btnNorth_Up.LocationY = 1.0!
        Me.btnNorth_Up.MenuBereich = BelneNix.DKConst.enumMenuBereich.RADAR
        Me.btnNorth_Up.MenuElement = False
        Me.btnNorth_Up.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnNorth_Up.Name = "btnNorth_Up"
        Me.btnNorth_Up.Opacity = 100
        Me.btnNorth_Up.OpacityOnChecked = 100
        Me.btnNorth_Up.OpacityOnMouseMove = 100
        Me.btnNorth_Up.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.TopSide
        Me.btnNorth_Up.PressButton = False
        Me.btnNorth_Up.PressButtonDelayFirstEvent = True
        Me.btnNorth_Up.PressButtonIntervall = 100
        Me.btnNorth_Up.RadioButton = False
        Me.btnNorth_Up.RadioButtonKennung = "KursNorth_Up_2"
        Me.btnNorth_Up.StandardBlendMode = True
        Me.btnNorth_Up.StandardBorderSize = True
        Me.btnNorth_Up.StandardBorderWidth3D = True
        Me.btnNorth_Up.StandardCornerRoundness = True
        Me.btnNorth_Up.StandardForeColor = True
        Me.btnNorth_Up.StandardIlluminationAngle = True
        Me.btnNorth_Up.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnNorth_Up, resources.GetString("btnNorth_Up.ToolTip"))
        Me.btnNorth_Up.UseVisualStyleBackColor = True
        '
        'btnSchatztruhe
        '
        Me.btnSchatztruhe.AccessibleDescription = Nothing
        Me.btnSchatztruhe.AccessibleName = Nothing
        Me.btnSchatztruhe.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnSchatztruhe.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSchatztruhe, "btnSchatztruhe")
        Me.btnSchatztruhe.BackgroundImage = Nothing
        Me.btnSchatztruhe.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnSchatztruhe.BorderColor = System.Drawing.Color.LightGray
        Me.btnSchatztruhe.BorderWidth3D = 4
        Me.btnSchatztruhe.CheckButton = False
        Me.btnSchatztruhe.Checked = False
        Me.btnSchatztruhe.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSchatztruhe.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSchatztruhe.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSchatztruhe.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSchatztruhe.CornerRoundness = 100
        Me.btnSchatztruhe.FaktorHeight = 1.0!
        Me.btnSchatztruhe.FaktorWidth = 1.0!
        Me.btnSchatztruhe.ForeColor = System.Drawing.Color.Navy
        Me.btnSchatztruhe.IlluminationAngle = 90
        Me.btnSchatztruhe.Image = My.Resources.Resources.Truhe
        Me.btnSchatztruhe.ImageChecked = Nothing
        Me.btnSchatztruhe.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnSchatztruhe.InverseColors = False
        Me.btnSchatztruhe.LocationX = 2.0!
        Me.btnSchatztruhe.LocationY = 1.0!
        Me.btnSchatztruhe.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.btnSchatztruhe.MenuElement = False
        Me.btnSchatztruhe.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSchatztruhe.Name = "btnSchatztruhe"
        Me.btnSchatztruhe.Opacity = 100
        Me.btnSchatztruhe.OpacityOnChecked = 100
        Me.btnSchatztruhe.OpacityOnMouseMove = 100
        Me.btnSchatztruhe.PressButton = False
        Me.btnSchatztruhe.PressButtonDelayFirstEvent = True
        Me.btnSchatztruhe.PressButtonIntervall = 100
        Me.btnSchatztruhe.RadioButton = False
        Me.btnSchatztruhe.RadioButtonKennung = ""
        Me.btnSchatztruhe.StandardBlendMode = True
        Me.btnSchatztruhe.StandardBorderSize = True
        Me.btnSchatztruhe.StandardBorderWidth3D = True
        Me.btnSchatztruhe.StandardCornerRoundness = True
        Me.btnSchatztruhe.StandardForeColor = True
        Me.btnSchatztruhe.StandardIlluminationAngle = True
        Me.btnSchatztruhe.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnSchatztruhe, resources.GetString("btnSchatztruhe.ToolTip"))
        Me.btnSchatztruhe.UseVisualStyleBackColor = True
        '
        'btnOptionen
        '
        Me.btnOptionen.AccessibleDescription = Nothing
        Me.btnOptionen.AccessibleName = Nothing
        Me.btnOptionen.Aktion = BelneNix.DKConst.enumProgrammState.Aus
        Me.btnOptionen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOptionen, "btnOptionen")
        Me.btnOptionen.BackgroundImage = Nothing
        Me.btnOptionen.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MultiplyMode
        Me.btnOptionen.BorderColor = System.Drawing.Color.LightGray
        Me.btnOptionen.BorderWidth3D = 4
        Me.btnOptionen.CheckButton = True
        Me.btnOptionen.Checked = False
        Me.btnOptionen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOptionen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOptionen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOptionen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOptionen.CornerRoundness = 100
        Me.btnOptionen.FaktorHeight = 1.0!
        Me.btnOptionen.FaktorWidth = 1.0!
        Me.btnOptionen.ForeColor = System.Drawing.Color.Navy
        Me.btnOptionen.IlluminationAngle = 90
        Me.btnOptionen.Image = My.Resources.Resources.Optionen
        Me.btnOptionen.ImageChecked = Nothing
        Me.btnOptionen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnOptionen.InverseColors = False
        Me.btnOptionen.LocationX = 0.0!
        Me.btnOptionen.LocationY = 0.0!
        Me.btnOptionen.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuOben
        Me.btnOptionen.MenuElement = False
        Me.btnOptionen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOptionen.Name = "btnOptionen"
        Me.btnOptionen.Opacity = 100
        Me.btnOptionen.OpacityOnChecked = 100
        Me.btnOptionen.OpacityOnMouseMove = 100
        Me.btnOptionen.PressButton = False
        Me.btnOptionen.PressButtonDelayFirstEvent = True
        Me.btnOptionen.PressButtonIntervall = 100
        Me.btnOptionen.RadioButton = False
        Me.btnOptionen.RadioButtonKennung = ""
        Me.btnOptionen.StandardBlendMode = True
        Me.btnOptionen.StandardBorderSize = True
        Me.btnOptionen.StandardBorderWidth3D = True
        Me.btnOptionen.StandardCornerRoundness = True
        Me.btnOptionen.StandardForeColor = True
        Me.btnOptionen.StandardIlluminationAngle = True
        Me.btnOptionen.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnOptionen, resources.GetString("btnOptionen.ToolTip"))
        Me.btnOptionen.UseVisualStyleBackColor = True
        '
        'panOptionen
        '
        Me.panOptionen.AccessibleDescription = Nothing
        Me.panOptionen.AccessibleName = Nothing
        resources.ApplyResources(Me.panOptionen, "panOptionen")
        Me.panOptionen.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panOptionen.BackgroundImage = Nothing
        Me.panOptionen.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panOptionen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOptionen.BorderWidth = 3
        Me.panOptionen.Controls.Add(Me.btnInstrPlanort)
        Me.panOptionen.Controls.Add(Me.btnInstrWindlupe)
        Me.panOptionen.Controls.Add(Me.btnInstrAutobahn)
        Me.panOptionen.Controls.Add(Me.btnInstrKPObj)
        Me.panOptionen.Controls.Add(Me.btnInstrKPAnsteuerung)
        Me.panOptionen.Controls.Add(Me.btnInstrKPNav)
    End Sub

End Class
