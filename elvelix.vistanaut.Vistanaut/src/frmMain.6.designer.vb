Partial Class frmMain
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'btnAT_AddPos
        '
        Me.btnAT_AddPos.Name = "btnAT_AddPos"
        Me.btnAT_AddPos.Opacity = 100
        Me.btnAT_AddPos.OpacityOnChecked = 100
        Me.btnAT_AddPos.OpacityOnMouseMove = 100
        Me.btnAT_AddPos.PressButton = False
        Me.btnAT_AddPos.PressButtonDelayFirstEvent = True
        Me.btnAT_AddPos.PressButtonIntervall = 100
        Me.btnAT_AddPos.RadioButton = False
        Me.btnAT_AddPos.RadioButtonKennung = ""
        Me.btnAT_AddPos.StandardBlendMode = True
        Me.btnAT_AddPos.StandardBorderSize = True
        Me.btnAT_AddPos.StandardBorderWidth3D = True
        Me.btnAT_AddPos.StandardCornerRoundness = True
        Me.btnAT_AddPos.StandardForeColor = True
        Me.btnAT_AddPos.StandardIlluminationAngle = True
        Me.btnAT_AddPos.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAT_AddPos, resources.GetString("btnAT_AddPos.ToolTip"))
        Me.btnAT_AddPos.UseVisualStyleBackColor = True
        '
        'panTextmarkierungen
        '
        Me.panTextmarkierungen.AccessibleDescription = Nothing
        Me.panTextmarkierungen.AccessibleName = Nothing
        resources.ApplyResources(Me.panTextmarkierungen, "panTextmarkierungen")
        Me.panTextmarkierungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panTextmarkierungen.BackgroundImage = Nothing
        Me.panTextmarkierungen.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panTextmarkierungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTextmarkierungen.BorderWidth = 3
        Me.panTextmarkierungen.Controls.Add(Me.btnTM_Change)
        Me.panTextmarkierungen.Controls.Add(Me.btnTM_Move)
        Me.panTextmarkierungen.Controls.Add(Me.btnTM_Neu)
        Me.panTextmarkierungen.Controls.Add(Me.btnTM_Info)
        Me.panTextmarkierungen.Controls.Add(Me.btnTM_NeuPos)
        Me.panTextmarkierungen.Controls.Add(Me.btnTM_Del)
        Me.panTextmarkierungen.Font = Nothing
        Me.panTextmarkierungen.Image = Nothing
        Me.panTextmarkierungen.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTextmarkierungen.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTextmarkierungen.Name = "panTextmarkierungen"
        Me.ToolTip_DK1.SetToolTip(Me.panTextmarkierungen, resources.GetString("panTextmarkierungen.ToolTip"))
        Me.panTextmarkierungen.Typ = BelneNix.PanelMenu_DK.enumTyp.Standard
        '
        'btnTM_Change
        '
        Me.btnTM_Change.AccessibleDescription = Nothing
        Me.btnTM_Change.AccessibleName = Nothing
        Me.btnTM_Change.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnTM_Change.AlwaysDisabled = False
        resources.ApplyResources(Me.btnTM_Change, "btnTM_Change")
        Me.btnTM_Change.BackgroundImage = Nothing
        Me.btnTM_Change.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnTM_Change.BorderColor = System.Drawing.Color.LightGray
        Me.btnTM_Change.BorderWidth3D = 4
        Me.btnTM_Change.CheckButton = True
        Me.btnTM_Change.Checked = False
        Me.btnTM_Change.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTM_Change.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Change.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Change.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTM_Change.CornerRoundness = 100
        Me.btnTM_Change.FaktorHeight = 1.0!
        Me.btnTM_Change.FaktorWidth = 1.5!
        Me.btnTM_Change.ForeColor = System.Drawing.Color.Navy
        Me.btnTM_Change.IlluminationAngle = 90
        Me.btnTM_Change.Image = My.Resources.Resources.TM_Change
        Me.btnTM_Change.ImageChecked = Nothing
        Me.btnTM_Change.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTM_Change.InverseColors = False
        Me.btnTM_Change.LocationX = 4.5!
        Me.btnTM_Change.LocationY = 0!
        Me.btnTM_Change.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnTM_Change.MenuElement = False
        Me.btnTM_Change.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTM_Change.Name = "btnTM_Change"
        Me.btnTM_Change.Opacity = 100
        Me.btnTM_Change.OpacityOnChecked = 100
        Me.btnTM_Change.OpacityOnMouseMove = 100
        Me.btnTM_Change.PressButton = False
        Me.btnTM_Change.PressButtonDelayFirstEvent = True
        Me.btnTM_Change.PressButtonIntervall = 100
        Me.btnTM_Change.RadioButton = False
        Me.btnTM_Change.RadioButtonKennung = ""
        Me.btnTM_Change.StandardBlendMode = True
        Me.btnTM_Change.StandardBorderSize = True
        Me.btnTM_Change.StandardBorderWidth3D = True
        Me.btnTM_Change.StandardCornerRoundness = True
        Me.btnTM_Change.StandardForeColor = True
        Me.btnTM_Change.StandardIlluminationAngle = True
        Me.btnTM_Change.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnTM_Change, resources.GetString("btnTM_Change.ToolTip"))
        Me.btnTM_Change.UseVisualStyleBackColor = True
        '
        'btnTM_Move
        '
        Me.btnTM_Move.AccessibleDescription = Nothing
        Me.btnTM_Move.AccessibleName = Nothing
        Me.btnTM_Move.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnTM_Move.AlwaysDisabled = False
        resources.ApplyResources(Me.btnTM_Move, "btnTM_Move")
        Me.btnTM_Move.BackgroundImage = Nothing
        Me.btnTM_Move.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnTM_Move.BorderColor = System.Drawing.Color.LightGray
        Me.btnTM_Move.BorderWidth3D = 4
        Me.btnTM_Move.CheckButton = True
        Me.btnTM_Move.Checked = False
        Me.btnTM_Move.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTM_Move.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Move.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Move.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTM_Move.CornerRoundness = 100
        Me.btnTM_Move.FaktorHeight = 1.0!
        Me.btnTM_Move.FaktorWidth = 1.5!
        Me.btnTM_Move.ForeColor = System.Drawing.Color.Navy
        Me.btnTM_Move.IlluminationAngle = 90
        Me.btnTM_Move.Image = My.Resources.Resources.TM_Move
        Me.btnTM_Move.ImageChecked = Nothing
        Me.btnTM_Move.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTM_Move.InverseColors = False
        Me.btnTM_Move.LocationX = 1.5!
        Me.btnTM_Move.LocationY = 0!
        Me.btnTM_Move.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnTM_Move.MenuElement = False
        Me.btnTM_Move.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTM_Move.Name = "btnTM_Move"
        Me.btnTM_Move.Opacity = 100
        Me.btnTM_Move.OpacityOnChecked = 100
        Me.btnTM_Move.OpacityOnMouseMove = 100
        Me.btnTM_Move.PressButton = False
        Me.btnTM_Move.PressButtonDelayFirstEvent = True
        Me.btnTM_Move.PressButtonIntervall = 100
        Me.btnTM_Move.RadioButton = False
        Me.btnTM_Move.RadioButtonKennung = ""
        Me.btnTM_Move.StandardBlendMode = True
        Me.btnTM_Move.StandardBorderSize = True
        Me.btnTM_Move.StandardBorderWidth3D = True
        Me.btnTM_Move.StandardCornerRoundness = True
        Me.btnTM_Move.StandardForeColor = True
        Me.btnTM_Move.StandardIlluminationAngle = True
        Me.btnTM_Move.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnTM_Move, resources.GetString("btnTM_Move.ToolTip"))
        Me.btnTM_Move.UseVisualStyleBackColor = True
        '
        'btnTM_Neu
        '
        Me.btnTM_Neu.AccessibleDescription = Nothing
        Me.btnTM_Neu.AccessibleName = Nothing
        Me.btnTM_Neu.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnTM_Neu.AlwaysDisabled = False
        resources.ApplyResources(Me.btnTM_Neu, "btnTM_Neu")
        Me.btnTM_Neu.BackgroundImage = Nothing
        Me.btnTM_Neu.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnTM_Neu.BorderColor = System.Drawing.Color.LightGray
        Me.btnTM_Neu.BorderWidth3D = 4
        Me.btnTM_Neu.CheckButton = True
        Me.btnTM_Neu.Checked = False
        Me.btnTM_Neu.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTM_Neu.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Neu.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Neu.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTM_Neu.CornerRoundness = 100
        Me.btnTM_Neu.FaktorHeight = 1.0!
        Me.btnTM_Neu.FaktorWidth = 1.5!
        Me.btnTM_Neu.ForeColor = System.Drawing.Color.Navy
        Me.btnTM_Neu.IlluminationAngle = 90
        Me.btnTM_Neu.Image = My.Resources.Resources.TM_Set
        Me.btnTM_Neu.ImageChecked = Nothing
        Me.btnTM_Neu.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTM_Neu.InverseColors = False
        Me.btnTM_Neu.LocationX = 0!
        Me.btnTM_Neu.LocationY = 0!
        Me.btnTM_Neu.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnTM_Neu.MenuElement = False
        Me.btnTM_Neu.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTM_Neu.Name = "btnTM_Neu"
        Me.btnTM_Neu.Opacity = 100
        Me.btnTM_Neu.OpacityOnChecked = 100
        Me.btnTM_Neu.OpacityOnMouseMove = 100
        Me.btnTM_Neu.PressButton = False
        Me.btnTM_Neu.PressButtonDelayFirstEvent = True
        Me.btnTM_Neu.PressButtonIntervall = 100
        Me.btnTM_Neu.RadioButton = False
        Me.btnTM_Neu.RadioButtonKennung = ""
        Me.btnTM_Neu.StandardBlendMode = True
        Me.btnTM_Neu.StandardBorderSize = True
        Me.btnTM_Neu.StandardBorderWidth3D = True
        Me.btnTM_Neu.StandardCornerRoundness = True
        Me.btnTM_Neu.StandardForeColor = True
        Me.btnTM_Neu.StandardIlluminationAngle = True
        Me.btnTM_Neu.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnTM_Neu, resources.GetString("btnTM_Neu.ToolTip"))
        Me.btnTM_Neu.UseVisualStyleBackColor = True
        '
        'btnTM_Info
        '
        Me.btnTM_Info.AccessibleDescription = Nothing
        Me.btnTM_Info.AccessibleName = Nothing
        Me.btnTM_Info.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnTM_Info.AlwaysDisabled = False
        resources.ApplyResources(Me.btnTM_Info, "btnTM_Info")
        Me.btnTM_Info.BackgroundImage = Nothing
        Me.btnTM_Info.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnTM_Info.BorderColor = System.Drawing.Color.LightGray
        Me.btnTM_Info.BorderWidth3D = 4
        Me.btnTM_Info.CheckButton = False
        Me.btnTM_Info.Checked = False
        Me.btnTM_Info.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTM_Info.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Info.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Info.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTM_Info.CornerRoundness = 100
        Me.btnTM_Info.FaktorHeight = 1.0!
        Me.btnTM_Info.FaktorWidth = 1.5!
        Me.btnTM_Info.ForeColor = System.Drawing.Color.Navy
        Me.btnTM_Info.IlluminationAngle = 90
        Me.btnTM_Info.Image = My.Resources.Resources.TM_Info
        Me.btnTM_Info.ImageChecked = Nothing
        Me.btnTM_Info.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTM_Info.InverseColors = False
        Me.btnTM_Info.LocationX = 7.5!
        Me.btnTM_Info.LocationY = 0!
        Me.btnTM_Info.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnTM_Info.MenuElement = False
        Me.btnTM_Info.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTM_Info.Name = "btnTM_Info"
        Me.btnTM_Info.Opacity = 100
        Me.btnTM_Info.OpacityOnChecked = 100
        Me.btnTM_Info.OpacityOnMouseMove = 100
        Me.btnTM_Info.PressButton = False
        Me.btnTM_Info.PressButtonDelayFirstEvent = True
        Me.btnTM_Info.PressButtonIntervall = 100
        Me.btnTM_Info.RadioButton = False
        Me.btnTM_Info.RadioButtonKennung = ""
        Me.btnTM_Info.StandardBlendMode = True
        Me.btnTM_Info.StandardBorderSize = True
        Me.btnTM_Info.StandardBorderWidth3D = True
        Me.btnTM_Info.StandardCornerRoundness = True
        Me.btnTM_Info.StandardForeColor = True
        Me.btnTM_Info.StandardIlluminationAngle = True
        Me.btnTM_Info.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnTM_Info, resources.GetString("btnTM_Info.ToolTip"))
        Me.btnTM_Info.UseVisualStyleBackColor = True
        '
        'btnTM_NeuPos
        '
        Me.btnTM_NeuPos.AccessibleDescription = Nothing
        Me.btnTM_NeuPos.AccessibleName = Nothing
        Me.btnTM_NeuPos.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnTM_NeuPos.AlwaysDisabled = False
        resources.ApplyResources(Me.btnTM_NeuPos, "btnTM_NeuPos")
        Me.btnTM_NeuPos.BackgroundImage = Nothing
        Me.btnTM_NeuPos.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnTM_NeuPos.BorderColor = System.Drawing.Color.LightGray
        Me.btnTM_NeuPos.BorderWidth3D = 4
        Me.btnTM_NeuPos.CheckButton = False
        Me.btnTM_NeuPos.Checked = False
        Me.btnTM_NeuPos.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTM_NeuPos.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_NeuPos.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_NeuPos.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTM_NeuPos.CornerRoundness = 100
        Me.btnTM_NeuPos.FaktorHeight = 1.0!
        Me.btnTM_NeuPos.FaktorWidth = 1.5!
        Me.btnTM_NeuPos.ForeColor = System.Drawing.Color.Navy
        Me.btnTM_NeuPos.IlluminationAngle = 90
        Me.btnTM_NeuPos.Image = My.Resources.Resources.Position
        Me.btnTM_NeuPos.ImageChecked = Nothing
        Me.btnTM_NeuPos.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTM_NeuPos.InverseColors = False
        Me.btnTM_NeuPos.LocationX = 6.0!
        Me.btnTM_NeuPos.LocationY = 0!
        Me.btnTM_NeuPos.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnTM_NeuPos.MenuElement = False
        Me.btnTM_NeuPos.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTM_NeuPos.Name = "btnTM_NeuPos"
        Me.btnTM_NeuPos.Opacity = 100
        Me.btnTM_NeuPos.OpacityOnChecked = 100
        Me.btnTM_NeuPos.OpacityOnMouseMove = 100
        Me.btnTM_NeuPos.PressButton = False
        Me.btnTM_NeuPos.PressButtonDelayFirstEvent = True
        Me.btnTM_NeuPos.PressButtonIntervall = 100
        Me.btnTM_NeuPos.RadioButton = False
        Me.btnTM_NeuPos.RadioButtonKennung = ""
        Me.btnTM_NeuPos.StandardBlendMode = True
        Me.btnTM_NeuPos.StandardBorderSize = True
        Me.btnTM_NeuPos.StandardBorderWidth3D = True
        Me.btnTM_NeuPos.StandardCornerRoundness = True
        Me.btnTM_NeuPos.StandardForeColor = True
        Me.btnTM_NeuPos.StandardIlluminationAngle = True
        Me.btnTM_NeuPos.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnTM_NeuPos, resources.GetString("btnTM_NeuPos.ToolTip"))
        Me.btnTM_NeuPos.UseVisualStyleBackColor = True
        '
        'btnTM_Del
        '
        Me.btnTM_Del.AccessibleDescription = Nothing
        Me.btnTM_Del.AccessibleName = Nothing
        Me.btnTM_Del.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnTM_Del.AlwaysDisabled = False
        resources.ApplyResources(Me.btnTM_Del, "btnTM_Del")
        Me.btnTM_Del.BackgroundImage = Nothing
        Me.btnTM_Del.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnTM_Del.BorderColor = System.Drawing.Color.LightGray
        Me.btnTM_Del.BorderWidth3D = 4
        Me.btnTM_Del.CheckButton = True
        Me.btnTM_Del.Checked = False
        Me.btnTM_Del.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTM_Del.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Del.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTM_Del.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTM_Del.CornerRoundness = 100
        Me.btnTM_Del.FaktorHeight = 1.0!
        Me.btnTM_Del.FaktorWidth = 1.5!
        Me.btnTM_Del.ForeColor = System.Drawing.Color.Navy
        Me.btnTM_Del.IlluminationAngle = 90
        Me.btnTM_Del.Image = My.Resources.Resources.TM_Dell
        Me.btnTM_Del.ImageChecked = Nothing
        Me.btnTM_Del.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTM_Del.InverseColors = False
        Me.btnTM_Del.LocationX = 3.0!
        Me.btnTM_Del.LocationY = 0!
        Me.btnTM_Del.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnTM_Del.MenuElement = False
        Me.btnTM_Del.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTM_Del.Name = "btnTM_Del"
        Me.btnTM_Del.Opacity = 100
        Me.btnTM_Del.OpacityOnChecked = 100
        Me.btnTM_Del.OpacityOnMouseMove = 100
        Me.btnTM_Del.PressButton = False
        Me.btnTM_Del.PressButtonDelayFirstEvent = True
        Me.btnTM_Del.PressButtonIntervall = 100
        Me.btnTM_Del.RadioButton = False
        Me.btnTM_Del.RadioButtonKennung = ""
        Me.btnTM_Del.StandardBlendMode = True
        Me.btnTM_Del.StandardBorderSize = True
        Me.btnTM_Del.StandardBorderWidth3D = True
        Me.btnTM_Del.StandardCornerRoundness = True
        Me.btnTM_Del.StandardForeColor = True
        Me.btnTM_Del.StandardIlluminationAngle = True
        Me.btnTM_Del.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnTM_Del, resources.GetString("btnTM_Del.ToolTip"))
        Me.btnTM_Del.UseVisualStyleBackColor = True
        '
        'C1DateEdit1
        '
        resources.ApplyResources(Me.C1DateEdit1, "C1DateEdit1")
        Me.C1DateEdit1.AccessibleDescription = Nothing
        Me.C1DateEdit1.AccessibleName = Nothing
        Me.C1DateEdit1.BackgroundImage = Nothing
        Me.C1DateEdit1.Calendar.AccessibleDescription = Nothing
        Me.C1DateEdit1.Calendar.AccessibleName = Nothing
        Me.C1DateEdit1.Calendar.BackgroundImage = Nothing
        Me.C1DateEdit1.Calendar.BackgroundImageLayout = CType(resources.GetObject("C1DateEdit1.Calendar.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.C1DateEdit1.Calendar.FirstDayOfWeek = CType(resources.GetObject("C1DateEdit1.Calendar.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.C1DateEdit1.Calendar.Font = Nothing
        Me.C1DateEdit1.Calendar.ImeMode = CType(resources.GetObject("C1DateEdit1.Calendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.C1DateEdit1.Calendar.RightToLeft = CType(resources.GetObject("C1DateEdit1.Calendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.C1DateEdit1.Calendar.RightToLeftLayout = CType(resources.GetObject("C1DateEdit1.Calendar.RightToLeftLayout"), Boolean)
        Me.C1DateEdit1.Calendar.ShowClearButton = CType(resources.GetObject("C1DateEdit1.Calendar.ShowClearButton"), Boolean)
        Me.C1DateEdit1.Calendar.ShowTodayButton = CType(resources.GetObject("C1DateEdit1.Calendar.ShowTodayButton"), Boolean)
        Me.C1DateEdit1.Calendar.ShowWeekNumbers = CType(resources.GetObject("C1DateEdit1.Calendar.ShowWeekNumbers"), Boolean)
        Me.C1DateEdit1.DisplayFormat.Inherit = CType(resources.GetObject("C1DateEdit1.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1DateEdit1.EditFormat.Inherit = CType(resources.GetObject("C1DateEdit1.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1DateEdit1.EditMask = Nothing
        Me.C1DateEdit1.ErrorInfo.BeepOnError = CType(resources.GetObject("C1DateEdit1.ErrorInfo.BeepOnError"), Boolean)
        Me.C1DateEdit1.ErrorInfo.ErrorMessage = resources.GetString("C1DateEdit1.ErrorInfo.ErrorMessage")
        Me.C1DateEdit1.ErrorInfo.ErrorMessageCaption = resources.GetString("C1DateEdit1.ErrorInfo.ErrorMessageCaption")
        Me.C1DateEdit1.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("C1DateEdit1.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.C1DateEdit1.Font = Nothing
        Me.C1DateEdit1.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("C1DateEdit1.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.C1DateEdit1.MaskInfo.CopyWithLiterals = CType(resources.GetObject("C1DateEdit1.MaskInfo.CopyWithLiterals"), Boolean)
        Me.C1DateEdit1.MaskInfo.Inherit = CType(resources.GetObject("C1DateEdit1.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.C1DateEdit1.MaskInfo.PromptChar = CType(resources.GetObject("C1DateEdit1.MaskInfo.PromptChar"), Char)
        Me.C1DateEdit1.MaskInfo.ShowLiterals = CType(resources.GetObject("C1DateEdit1.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.C1DateEdit1.MaskInfo.StoredEmptyChar = CType(resources.GetObject("C1DateEdit1.MaskInfo.StoredEmptyChar"), Char)
        Me.C1DateEdit1.Name = "C1DateEdit1"
        Me.C1DateEdit1.ParseInfo.DateTimeStyle = CType(resources.GetObject("C1DateEdit1.ParseInfo.DateTimeStyle"), C1.Win.C1Input.DateTimeStyleFlags)
        Me.C1DateEdit1.ParseInfo.Inherit = CType(resources.GetObject("C1DateEdit1.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.C1DateEdit1.PostValidation.Inherit = CType(resources.GetObject("C1DateEdit1.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.C1DateEdit1.PostValidation.Validation = CType(resources.GetObject("C1DateEdit1.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.C1DateEdit1.PreValidation.Inherit = CType(resources.GetObject("C1DateEdit1.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.C1DateEdit1.PreValidation.ItemSeparator = resources.GetString("C1DateEdit1.PreValidation.ItemSeparator")
        Me.C1DateEdit1.PreValidation.PatternString = resources.GetString("C1DateEdit1.PreValidation.PatternString")
        Me.C1DateEdit1.PreValidation.RegexOptions = CType(resources.GetObject("C1DateEdit1.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.C1DateEdit1.PreValidation.Validation = CType(resources.GetObject("C1DateEdit1.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.C1DateEdit1.Tag = Nothing
        Me.ToolTip_DK1.SetToolTip(Me.C1DateEdit1, resources.GetString("C1DateEdit1.ToolTip"))
        '
        'btnMessen
        '
        Me.btnMessen.AccessibleDescription = Nothing
        Me.btnMessen.AccessibleName = Nothing
        Me.btnMessen.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnMessen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMessen, "btnMessen")
        Me.btnMessen.BackgroundImage = Nothing
        Me.btnMessen.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnMessen.BorderColor = System.Drawing.Color.LightGray
        Me.btnMessen.BorderWidth3D = 4
        Me.btnMessen.CheckButton = True
        Me.btnMessen.Checked = False
        Me.btnMessen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMessen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMessen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMessen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMessen.CornerRoundness = 100
        Me.btnMessen.FaktorHeight = 1.0!
        Me.btnMessen.FaktorWidth = 1.0!
        Me.btnMessen.ForeColor = System.Drawing.Color.Navy
        Me.btnMessen.IlluminationAngle = 90
        Me.btnMessen.Image = My.Resources.Resources.Messen
        Me.btnMessen.ImageChecked = Nothing
        Me.btnMessen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMessen.InverseColors = False
        Me.btnMessen.LocationX = 4.0!
        Me.btnMessen.LocationY = 1.0!
        Me.btnMessen.MenuBereich = BelneNix.DKConst.enumMenuBereich.NavigatorenMenu
        Me.btnMessen.MenuElement = False
        Me.btnMessen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMessen.Name = "btnMessen"
        Me.btnMessen.Opacity = 100
        Me.btnMessen.OpacityOnChecked = 100
        Me.btnMessen.OpacityOnMouseMove = 100
        Me.btnMessen.PressButton = False
        Me.btnMessen.PressButtonDelayFirstEvent = True
        Me.btnMessen.PressButtonIntervall = 100
        Me.btnMessen.RadioButton = False
        Me.btnMessen.RadioButtonKennung = ""
        Me.btnMessen.StandardBlendMode = True
        Me.btnMessen.StandardBorderSize = True
        Me.btnMessen.StandardBorderWidth3D = True
        Me.btnMessen.StandardCornerRoundness = True
        Me.btnMessen.StandardForeColor = True
        Me.btnMessen.StandardIlluminationAngle = True
        Me.btnMessen.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMessen, resources.GetString("btnMessen.ToolTip"))
        Me.btnMessen.UseVisualStyleBackColor = True
        '
        'panKreuzPeilung
        '
        Me.panKreuzPeilung.AccessibleDescription = Nothing
        Me.panKreuzPeilung.AccessibleName = Nothing
        resources.ApplyResources(Me.panKreuzPeilung, "panKreuzPeilung")
        Me.panKreuzPeilung.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panKreuzPeilung.BackgroundImage = Nothing
        Me.panKreuzPeilung.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panKreuzPeilung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKreuzPeilung.BorderWidth = 3
        Me.panKreuzPeilung.Controls.Add(Me.btnKreuzPeilung2Koppel)
        Me.panKreuzPeilung.Controls.Add(Me.btnKPeilung_PosMaus)
        Me.panKreuzPeilung.Controls.Add(Me.btnKPeilung1)
        Me.panKreuzPeilung.Controls.Add(Me.btnKPeilung2)
        Me.panKreuzPeilung.Controls.Add(Me.btnKPeilungAus)
        Me.panKreuzPeilung.Controls.Add(Me.btnKPeilungWinkel)
        Me.panKreuzPeilung.Controls.Add(Me.btnKPeilungWinkelMaus)
        Me.panKreuzPeilung.Controls.Add(Me.lblKreuzPeilungPosBg)
        Me.panKreuzPeilung.Controls.Add(Me.lblKreuzPeilungPosLg)
        Me.panKreuzPeilung.Font = Nothing
        Me.panKreuzPeilung.Image = Nothing
        Me.panKreuzPeilung.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKreuzPeilung.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKreuzPeilung.Name = "panKreuzPeilung"
        Me.ToolTip_DK1.SetToolTip(Me.panKreuzPeilung, resources.GetString("panKreuzPeilung.ToolTip"))
        Me.panKreuzPeilung.Typ = BelneNix.PanelMenu_DK.enumTyp.Standard
        '
        'btnKreuzPeilung2Koppel
        '
        Me.btnKreuzPeilung2Koppel.AccessibleDescription = Nothing
        Me.btnKreuzPeilung2Koppel.AccessibleName = Nothing
        Me.btnKreuzPeilung2Koppel.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnKreuzPeilung2Koppel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKreuzPeilung2Koppel, "btnKreuzPeilung2Koppel")
        Me.btnKreuzPeilung2Koppel.BackgroundImage = Nothing
        Me.btnKreuzPeilung2Koppel.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnKreuzPeilung2Koppel.BorderColor = System.Drawing.Color.LightGray
        Me.btnKreuzPeilung2Koppel.BorderWidth3D = 4
        Me.btnKreuzPeilung2Koppel.CheckButton = False
        Me.btnKreuzPeilung2Koppel.Checked = False
        Me.btnKreuzPeilung2Koppel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKreuzPeilung2Koppel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKreuzPeilung2Koppel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKreuzPeilung2Koppel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKreuzPeilung2Koppel.CornerRoundness = 100
        Me.btnKreuzPeilung2Koppel.FaktorHeight = 1.0!
        Me.btnKreuzPeilung2Koppel.FaktorWidth = 1.5!
        Me.btnKreuzPeilung2Koppel.ForeColor = System.Drawing.Color.Navy
        Me.btnKreuzPeilung2Koppel.IlluminationAngle = 90
        Me.btnKreuzPeilung2Koppel.Image = My.Resources.Resources.Kreuzpeilung2KoppelNav
        Me.btnKreuzPeilung2Koppel.ImageChecked = Nothing
        Me.btnKreuzPeilung2Koppel.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKreuzPeilung2Koppel.InverseColors = False
        Me.btnKreuzPeilung2Koppel.LocationX = 1.5!
        Me.btnKreuzPeilung2Koppel.LocationY = 0!
        Me.btnKreuzPeilung2Koppel.MenuBereich = BelneNix.DKConst.enumMenuBereich.StromMenu
        Me.btnKreuzPeilung2Koppel.MenuElement = False
        Me.btnKreuzPeilung2Koppel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKreuzPeilung2Koppel.Name = "btnKreuzPeilung2Koppel"
        Me.btnKreuzPeilung2Koppel.Opacity = 100
        Me.btnKreuzPeilung2Koppel.OpacityOnChecked = 100
        Me.btnKreuzPeilung2Koppel.OpacityOnMouseMove = 100
        Me.btnKreuzPeilung2Koppel.PressButton = False
        Me.btnKreuzPeilung2Koppel.PressButtonDelayFirstEvent = True
        Me.btnKreuzPeilung2Koppel.PressButtonIntervall = 100
        Me.btnKreuzPeilung2Koppel.RadioButton = False
        Me.btnKreuzPeilung2Koppel.RadioButtonKennung = ""
        Me.btnKreuzPeilung2Koppel.StandardBlendMode = True
        Me.btnKreuzPeilung2Koppel.StandardBorderSize = True
        Me.btnKreuzPeilung2Koppel.StandardBorderWidth3D = True
        Me.btnKreuzPeilung2Koppel.StandardCornerRoundness = True
        Me.btnKreuzPeilung2Koppel.StandardForeColor = True
        Me.btnKreuzPeilung2Koppel.StandardIlluminationAngle = True
        Me.btnKreuzPeilung2Koppel.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKreuzPeilung2Koppel, resources.GetString("btnKreuzPeilung2Koppel.ToolTip"))
        Me.btnKreuzPeilung2Koppel.UseVisualStyleBackColor = True
        '
        'btnKPeilung_PosMaus
        '
        Me.btnKPeilung_PosMaus.AccessibleDescription = Nothing
        Me.btnKPeilung_PosMaus.AccessibleName = Nothing
        Me.btnKPeilung_PosMaus.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnKPeilung_PosMaus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKPeilung_PosMaus, "btnKPeilung_PosMaus")
        Me.btnKPeilung_PosMaus.BackgroundImage = Nothing
        Me.btnKPeilung_PosMaus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnKPeilung_PosMaus.BorderColor = System.Drawing.Color.LightGray
        Me.btnKPeilung_PosMaus.BorderWidth3D = 4
        Me.btnKPeilung_PosMaus.CheckButton = True
        Me.btnKPeilung_PosMaus.Checked = False
        Me.btnKPeilung_PosMaus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKPeilung_PosMaus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilung_PosMaus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilung_PosMaus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKPeilung_PosMaus.CornerRoundness = 100
        Me.btnKPeilung_PosMaus.FaktorHeight = 1.0!
        Me.btnKPeilung_PosMaus.FaktorWidth = 1.5!
        Me.btnKPeilung_PosMaus.ForeColor = System.Drawing.Color.Navy
        Me.btnKPeilung_PosMaus.IlluminationAngle = 90
        Me.btnKPeilung_PosMaus.Image = My.Resources.Resources.PosPeilungMaus
        Me.btnKPeilung_PosMaus.ImageChecked = Nothing
        Me.btnKPeilung_PosMaus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKPeilung_PosMaus.InverseColors = False
        Me.btnKPeilung_PosMaus.LocationX = 2.5!
        Me.btnKPeilung_PosMaus.LocationY = 0!
        Me.btnKPeilung_PosMaus.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnKPeilung_PosMaus.MenuElement = False
        Me.btnKPeilung_PosMaus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKPeilung_PosMaus.Name = "btnKPeilung_PosMaus"
        Me.btnKPeilung_PosMaus.Opacity = 100
        Me.btnKPeilung_PosMaus.OpacityOnChecked = 100
        Me.btnKPeilung_PosMaus.OpacityOnMouseMove = 100
        Me.btnKPeilung_PosMaus.PressButton = False
        Me.btnKPeilung_PosMaus.PressButtonDelayFirstEvent = True
        Me.btnKPeilung_PosMaus.PressButtonIntervall = 100
        Me.btnKPeilung_PosMaus.RadioButton = False
        Me.btnKPeilung_PosMaus.RadioButtonKennung = ""
        Me.btnKPeilung_PosMaus.StandardBlendMode = True
        Me.btnKPeilung_PosMaus.StandardBorderSize = True
        Me.btnKPeilung_PosMaus.StandardBorderWidth3D = True
        Me.btnKPeilung_PosMaus.StandardCornerRoundness = True
        Me.btnKPeilung_PosMaus.StandardForeColor = True
        Me.btnKPeilung_PosMaus.StandardIlluminationAngle = True
        Me.btnKPeilung_PosMaus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKPeilung_PosMaus, resources.GetString("btnKPeilung_PosMaus.ToolTip"))
        Me.btnKPeilung_PosMaus.UseVisualStyleBackColor = True
        '
        'btnKPeilung1
        '
        Me.btnKPeilung1.AccessibleDescription = Nothing
        Me.btnKPeilung1.AccessibleName = Nothing
        Me.btnKPeilung1.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnKPeilung1.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKPeilung1, "btnKPeilung1")
        Me.btnKPeilung1.BackgroundImage = Nothing
        Me.btnKPeilung1.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnKPeilung1.BorderColor = System.Drawing.Color.LightGray
        Me.btnKPeilung1.BorderWidth3D = 4
        Me.btnKPeilung1.CheckButton = True
        Me.btnKPeilung1.Checked = False
        Me.btnKPeilung1.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKPeilung1.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilung1.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilung1.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKPeilung1.CornerRoundness = 100
        Me.btnKPeilung1.FaktorHeight = 1.0!
        Me.btnKPeilung1.FaktorWidth = 1.25!
        Me.btnKPeilung1.ForeColor = System.Drawing.Color.Navy
        Me.btnKPeilung1.IlluminationAngle = 90
        Me.btnKPeilung1.Image = My.Resources.Resources.KPeilung1
        Me.btnKPeilung1.ImageChecked = Nothing
        Me.btnKPeilung1.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKPeilung1.InverseColors = False
        Me.btnKPeilung1.LocationX = 0!
        Me.btnKPeilung1.LocationY = 0!
        Me.btnKPeilung1.MenuBereich = BelneNix.DKConst.enumMenuBereich.KarteMenu
        Me.btnKPeilung1.MenuElement = False
        Me.btnKPeilung1.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKPeilung1.Name = "btnKPeilung1"
        Me.btnKPeilung1.Opacity = 100
        Me.btnKPeilung1.OpacityOnChecked = 100
        Me.btnKPeilung1.OpacityOnMouseMove = 100
        Me.btnKPeilung1.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Right
        Me.btnKPeilung1.PressButton = False
        Me.btnKPeilung1.PressButtonDelayFirstEvent = True
        Me.btnKPeilung1.PressButtonIntervall = 100
        Me.btnKPeilung1.RadioButton = True
        Me.btnKPeilung1.RadioButtonKennung = "KPeilung"
        Me.btnKPeilung1.StandardBlendMode = True
        Me.btnKPeilung1.StandardBorderSize = True
        Me.btnKPeilung1.StandardBorderWidth3D = True
        Me.btnKPeilung1.StandardCornerRoundness = True
        Me.btnKPeilung1.StandardForeColor = True
        Me.btnKPeilung1.StandardIlluminationAngle = True
        Me.btnKPeilung1.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKPeilung1, resources.GetString("btnKPeilung1.ToolTip"))
        Me.btnKPeilung1.UseVisualStyleBackColor = True
        '
        'btnKPeilung2
        '
        Me.btnKPeilung2.AccessibleDescription = Nothing
        Me.btnKPeilung2.AccessibleName = Nothing
        Me.btnKPeilung2.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnKPeilung2.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKPeilung2, "btnKPeilung2")
        Me.btnKPeilung2.BackgroundImage = Nothing
        Me.btnKPeilung2.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Additive_50Percent
        Me.btnKPeilung2.BorderColor = System.Drawing.Color.LightGray
        Me.btnKPeilung2.BorderWidth3D = 4
        Me.btnKPeilung2.CheckButton = True
        Me.btnKPeilung2.Checked = False
        Me.btnKPeilung2.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKPeilung2.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilung2.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilung2.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKPeilung2.CornerRoundness = 100
        Me.btnKPeilung2.FaktorHeight = 1.0!
        Me.btnKPeilung2.FaktorWidth = 1.25!
        Me.btnKPeilung2.ForeColor = System.Drawing.Color.Navy
        Me.btnKPeilung2.IlluminationAngle = 90
        Me.btnKPeilung2.Image = My.Resources.Resources.KPeilung2
        Me.btnKPeilung2.ImageChecked = Nothing
    End Sub

End Class
