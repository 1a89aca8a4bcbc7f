Partial Class frmMain
    Inherits BelneNix.Form_DK

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'btnPeilungWinkelMaus
        '
        Me.btnPeilungWinkelMaus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPeilungWinkelMaus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungWinkelMaus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungWinkelMaus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPeilungWinkelMaus.CornerRoundness = 100
        Me.btnPeilungWinkelMaus.FaktorHeight = 1.0!
        Me.btnPeilungWinkelMaus.FaktorWidth = 1.5!
        Me.btnPeilungWinkelMaus.ForeColor = System.Drawing.Color.Navy
        Me.btnPeilungWinkelMaus.IlluminationAngle = 90
        Me.btnPeilungWinkelMaus.Image = My.Resources.Resources.Kurs
        Me.btnPeilungWinkelMaus.ImageChecked = Nothing
        Me.btnPeilungWinkelMaus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPeilungWinkelMaus.InverseColors = False
        Me.btnPeilungWinkelMaus.LocationX = 0.0!
        Me.btnPeilungWinkelMaus.LocationY = 0.0!
        Me.btnPeilungWinkelMaus.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnPeilungWinkelMaus.MenuElement = False
        Me.btnPeilungWinkelMaus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPeilungWinkelMaus.Name = "btnPeilungWinkelMaus"
        Me.btnPeilungWinkelMaus.Opacity = 100
        Me.btnPeilungWinkelMaus.OpacityOnChecked = 100
        Me.btnPeilungWinkelMaus.OpacityOnMouseMove = 100
        Me.btnPeilungWinkelMaus.PressButton = False
        Me.btnPeilungWinkelMaus.PressButtonDelayFirstEvent = True
        Me.btnPeilungWinkelMaus.PressButtonIntervall = 100
        Me.btnPeilungWinkelMaus.RadioButton = False
        Me.btnPeilungWinkelMaus.RadioButtonKennung = ""
        Me.btnPeilungWinkelMaus.StandardBlendMode = True
        Me.btnPeilungWinkelMaus.StandardBorderSize = True
        Me.btnPeilungWinkelMaus.StandardBorderWidth3D = True
        Me.btnPeilungWinkelMaus.StandardCornerRoundness = True
        Me.btnPeilungWinkelMaus.StandardForeColor = True
        Me.btnPeilungWinkelMaus.StandardIlluminationAngle = True
        Me.btnPeilungWinkelMaus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPeilungWinkelMaus, resources.GetString("btnPeilungWinkelMaus.ToolTip"))
        Me.btnPeilungWinkelMaus.UseVisualStyleBackColor = True
        '
        'panRouten
        '
        Me.panRouten.AccessibleDescription = Nothing
        Me.panRouten.AccessibleName = Nothing
        resources.ApplyResources(Me.panRouten, "panRouten")
        Me.panRouten.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panRouten.BackgroundImage = Nothing
        Me.panRouten.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panRouten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panRouten.BorderWidth = 3
        Me.panRouten.Controls.Add(Me.btnRoute_PktAddEnd)
        Me.panRouten.Controls.Add(Me.btnRoute_PktAddMdl)
        Me.panRouten.Controls.Add(Me.btnRoute_PktMove)
        Me.panRouten.Controls.Add(Me.btnRoute_PktAddLoad)
        Me.panRouten.Controls.Add(Me.btnRoute_Info)
        Me.panRouten.Controls.Add(Me.btnRoute_Save)
        Me.panRouten.Controls.Add(Me.btnRoute_PktAddPos)
        Me.panRouten.Controls.Add(Me.btnRoute_Load)
        Me.panRouten.Controls.Add(Me.btnRoute_Aus)
        Me.panRouten.Controls.Add(Me.btnRoute_PktDel)
        Me.panRouten.Font = Nothing
        Me.panRouten.Image = Nothing
        Me.panRouten.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panRouten.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panRouten.Name = "panRouten"
        Me.ToolTip_DK1.SetToolTip(Me.panRouten, resources.GetString("panRouten.ToolTip"))
        Me.panRouten.Typ = BelneNix.PanelMenu_DK.enumTyp.Karte
        '
        'btnRoute_PktAddEnd
        '
        Me.btnRoute_PktAddEnd.AccessibleDescription = Nothing
        Me.btnRoute_PktAddEnd.AccessibleName = Nothing
        Me.btnRoute_PktAddEnd.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_PktAddEnd.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_PktAddEnd, "btnRoute_PktAddEnd")
        Me.btnRoute_PktAddEnd.BackgroundImage = Nothing
        Me.btnRoute_PktAddEnd.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_PktAddEnd.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_PktAddEnd.BorderWidth3D = 4
        Me.btnRoute_PktAddEnd.CheckButton = True
        Me.btnRoute_PktAddEnd.Checked = False
        Me.btnRoute_PktAddEnd.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_PktAddEnd.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddEnd.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddEnd.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_PktAddEnd.CornerRoundness = 100
        Me.btnRoute_PktAddEnd.FaktorHeight = 1.0!
        Me.btnRoute_PktAddEnd.FaktorWidth = 1.5!
        Me.btnRoute_PktAddEnd.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_PktAddEnd.IlluminationAngle = 90
        Me.btnRoute_PktAddEnd.Image = My.Resources.Resources.Routen_WP_set
        Me.btnRoute_PktAddEnd.ImageChecked = Nothing
        Me.btnRoute_PktAddEnd.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_PktAddEnd.InverseColors = False
        Me.btnRoute_PktAddEnd.LocationX = 0.0!
        Me.btnRoute_PktAddEnd.LocationY = 0.0!
        Me.btnRoute_PktAddEnd.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_PktAddEnd.MenuElement = False
        Me.btnRoute_PktAddEnd.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_PktAddEnd.Name = "btnRoute_PktAddEnd"
        Me.btnRoute_PktAddEnd.Opacity = 100
        Me.btnRoute_PktAddEnd.OpacityOnChecked = 100
        Me.btnRoute_PktAddEnd.OpacityOnMouseMove = 100
        Me.btnRoute_PktAddEnd.PressButton = False
        Me.btnRoute_PktAddEnd.PressButtonDelayFirstEvent = True
        Me.btnRoute_PktAddEnd.PressButtonIntervall = 100
        Me.btnRoute_PktAddEnd.RadioButton = False
        Me.btnRoute_PktAddEnd.RadioButtonKennung = ""
        Me.btnRoute_PktAddEnd.StandardBlendMode = True
        Me.btnRoute_PktAddEnd.StandardBorderSize = True
        Me.btnRoute_PktAddEnd.StandardBorderWidth3D = True
        Me.btnRoute_PktAddEnd.StandardCornerRoundness = True
        Me.btnRoute_PktAddEnd.StandardForeColor = True
        Me.btnRoute_PktAddEnd.StandardIlluminationAngle = True
        Me.btnRoute_PktAddEnd.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_PktAddEnd, resources.GetString("btnRoute_PktAddEnd.ToolTip"))
        Me.btnRoute_PktAddEnd.UseVisualStyleBackColor = True
        '
        'btnRoute_PktAddMdl
        '
        Me.btnRoute_PktAddMdl.AccessibleDescription = Nothing
        Me.btnRoute_PktAddMdl.AccessibleName = Nothing
        Me.btnRoute_PktAddMdl.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_PktAddMdl.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_PktAddMdl, "btnRoute_PktAddMdl")
        Me.btnRoute_PktAddMdl.BackgroundImage = Nothing
        Me.btnRoute_PktAddMdl.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_PktAddMdl.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_PktAddMdl.BorderWidth3D = 4
        Me.btnRoute_PktAddMdl.CheckButton = True
        Me.btnRoute_PktAddMdl.Checked = False
        Me.btnRoute_PktAddMdl.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_PktAddMdl.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddMdl.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddMdl.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_PktAddMdl.CornerRoundness = 100
        Me.btnRoute_PktAddMdl.FaktorHeight = 1.0!
        Me.btnRoute_PktAddMdl.FaktorWidth = 1.5!
        Me.btnRoute_PktAddMdl.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_PktAddMdl.IlluminationAngle = 90
        Me.btnRoute_PktAddMdl.Image = My.Resources.Resources.Routen_WP_Add
        Me.btnRoute_PktAddMdl.ImageChecked = Nothing
        Me.btnRoute_PktAddMdl.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_PktAddMdl.InverseColors = False
        Me.btnRoute_PktAddMdl.LocationX = 1.5!
        Me.btnRoute_PktAddMdl.LocationY = 0.0!
        Me.btnRoute_PktAddMdl.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_PktAddMdl.MenuElement = False
        Me.btnRoute_PktAddMdl.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_PktAddMdl.Name = "btnRoute_PktAddMdl"
        Me.btnRoute_PktAddMdl.Opacity = 100
        Me.btnRoute_PktAddMdl.OpacityOnChecked = 100
        Me.btnRoute_PktAddMdl.OpacityOnMouseMove = 100
        Me.btnRoute_PktAddMdl.PressButton = False
        Me.btnRoute_PktAddMdl.PressButtonDelayFirstEvent = True
        Me.btnRoute_PktAddMdl.PressButtonIntervall = 100
        Me.btnRoute_PktAddMdl.RadioButton = False
        Me.btnRoute_PktAddMdl.RadioButtonKennung = ""
        Me.btnRoute_PktAddMdl.StandardBlendMode = True
        Me.btnRoute_PktAddMdl.StandardBorderSize = True
        Me.btnRoute_PktAddMdl.StandardBorderWidth3D = True
        Me.btnRoute_PktAddMdl.StandardCornerRoundness = True
        Me.btnRoute_PktAddMdl.StandardForeColor = True
        Me.btnRoute_PktAddMdl.StandardIlluminationAngle = True
        Me.btnRoute_PktAddMdl.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_PktAddMdl, resources.GetString("btnRoute_PktAddMdl.ToolTip"))
        Me.btnRoute_PktAddMdl.UseVisualStyleBackColor = True
        '
        'btnRoute_PktMove
        '
        Me.btnRoute_PktMove.AccessibleDescription = Nothing
        Me.btnRoute_PktMove.AccessibleName = Nothing
        Me.btnRoute_PktMove.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_PktMove.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_PktMove, "btnRoute_PktMove")
        Me.btnRoute_PktMove.BackgroundImage = Nothing
        Me.btnRoute_PktMove.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_PktMove.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_PktMove.BorderWidth3D = 4
        Me.btnRoute_PktMove.CheckButton = True
        Me.btnRoute_PktMove.Checked = False
        Me.btnRoute_PktMove.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_PktMove.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktMove.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktMove.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_PktMove.CornerRoundness = 100
        Me.btnRoute_PktMove.FaktorHeight = 1.0!
        Me.btnRoute_PktMove.FaktorWidth = 1.5!
        Me.btnRoute_PktMove.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_PktMove.IlluminationAngle = 90
        Me.btnRoute_PktMove.Image = My.Resources.Resources.Routen_WP_move
        Me.btnRoute_PktMove.ImageChecked = Nothing
        Me.btnRoute_PktMove.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_PktMove.InverseColors = False
        Me.btnRoute_PktMove.LocationX = 3.0!
        Me.btnRoute_PktMove.LocationY = 0.0!
        Me.btnRoute_PktMove.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_PktMove.MenuElement = False
        Me.btnRoute_PktMove.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_PktMove.Name = "btnRoute_PktMove"
        Me.btnRoute_PktMove.Opacity = 100
        Me.btnRoute_PktMove.OpacityOnChecked = 100
        Me.btnRoute_PktMove.OpacityOnMouseMove = 100
        Me.btnRoute_PktMove.PressButton = False
        Me.btnRoute_PktMove.PressButtonDelayFirstEvent = True
        Me.btnRoute_PktMove.PressButtonIntervall = 100
        Me.btnRoute_PktMove.RadioButton = False
        Me.btnRoute_PktMove.RadioButtonKennung = ""
        Me.btnRoute_PktMove.StandardBlendMode = True
        Me.btnRoute_PktMove.StandardBorderSize = True
        Me.btnRoute_PktMove.StandardBorderWidth3D = True
        Me.btnRoute_PktMove.StandardCornerRoundness = True
        Me.btnRoute_PktMove.StandardForeColor = True
        Me.btnRoute_PktMove.StandardIlluminationAngle = True
        Me.btnRoute_PktMove.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_PktMove, resources.GetString("btnRoute_PktMove.ToolTip"))
        Me.btnRoute_PktMove.UseVisualStyleBackColor = True
        '
        'btnRoute_PktAddLoad
        '
        Me.btnRoute_PktAddLoad.AccessibleDescription = Nothing
        Me.btnRoute_PktAddLoad.AccessibleName = Nothing
        Me.btnRoute_PktAddLoad.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_PktAddLoad.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_PktAddLoad, "btnRoute_PktAddLoad")
        Me.btnRoute_PktAddLoad.BackgroundImage = Nothing
        Me.btnRoute_PktAddLoad.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_PktAddLoad.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_PktAddLoad.BorderWidth3D = 4
        Me.btnRoute_PktAddLoad.CheckButton = False
        Me.btnRoute_PktAddLoad.Checked = False
        Me.btnRoute_PktAddLoad.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_PktAddLoad.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddLoad.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddLoad.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_PktAddLoad.CornerRoundness = 100
        Me.btnRoute_PktAddLoad.FaktorHeight = 1.0!
        Me.btnRoute_PktAddLoad.FaktorWidth = 1.5!
        Me.btnRoute_PktAddLoad.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_PktAddLoad.IlluminationAngle = 90
        Me.btnRoute_PktAddLoad.Image = My.Resources.Resources.WP_load
        Me.btnRoute_PktAddLoad.ImageChecked = Nothing
        Me.btnRoute_PktAddLoad.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_PktAddLoad.InverseColors = False
        Me.btnRoute_PktAddLoad.LocationX = 7.5!
        Me.btnRoute_PktAddLoad.LocationY = 0.0!
        Me.btnRoute_PktAddLoad.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_PktAddLoad.MenuElement = False
        Me.btnRoute_PktAddLoad.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_PktAddLoad.Name = "btnRoute_PktAddLoad"
        Me.btnRoute_PktAddLoad.Opacity = 100
        Me.btnRoute_PktAddLoad.OpacityOnChecked = 100
        Me.btnRoute_PktAddLoad.OpacityOnMouseMove = 100
        Me.btnRoute_PktAddLoad.PressButton = False
        Me.btnRoute_PktAddLoad.PressButtonDelayFirstEvent = True
        Me.btnRoute_PktAddLoad.PressButtonIntervall = 100
        Me.btnRoute_PktAddLoad.RadioButton = False
        Me.btnRoute_PktAddLoad.RadioButtonKennung = ""
        Me.btnRoute_PktAddLoad.StandardBlendMode = True
        Me.btnRoute_PktAddLoad.StandardBorderSize = True
        Me.btnRoute_PktAddLoad.StandardBorderWidth3D = True
        Me.btnRoute_PktAddLoad.StandardCornerRoundness = True
        Me.btnRoute_PktAddLoad.StandardForeColor = True
        Me.btnRoute_PktAddLoad.StandardIlluminationAngle = True
        Me.btnRoute_PktAddLoad.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_PktAddLoad, resources.GetString("btnRoute_PktAddLoad.ToolTip"))
        Me.btnRoute_PktAddLoad.UseVisualStyleBackColor = True
        '
        'btnRoute_Info
        '
        Me.btnRoute_Info.AccessibleDescription = Nothing
        Me.btnRoute_Info.AccessibleName = Nothing
        Me.btnRoute_Info.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_Info.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_Info, "btnRoute_Info")
        Me.btnRoute_Info.BackgroundImage = Nothing
        Me.btnRoute_Info.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_Info.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_Info.BorderWidth3D = 4
        Me.btnRoute_Info.CheckButton = False
        Me.btnRoute_Info.Checked = False
        Me.btnRoute_Info.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_Info.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Info.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Info.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_Info.CornerRoundness = 100
        Me.btnRoute_Info.FaktorHeight = 1.0!
        Me.btnRoute_Info.FaktorWidth = 1.5!
        Me.btnRoute_Info.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_Info.IlluminationAngle = 90
        Me.btnRoute_Info.Image = My.Resources.Resources.Routen_Info
        Me.btnRoute_Info.ImageChecked = Nothing
        Me.btnRoute_Info.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_Info.InverseColors = False
        Me.btnRoute_Info.LocationX = 12.0!
        Me.btnRoute_Info.LocationY = 0.0!
        Me.btnRoute_Info.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_Info.MenuElement = False
        Me.btnRoute_Info.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_Info.Name = "btnRoute_Info"
        Me.btnRoute_Info.Opacity = 100
        Me.btnRoute_Info.OpacityOnChecked = 100
        Me.btnRoute_Info.OpacityOnMouseMove = 100
        Me.btnRoute_Info.PressButton = False
        Me.btnRoute_Info.PressButtonDelayFirstEvent = True
        Me.btnRoute_Info.PressButtonIntervall = 100
        Me.btnRoute_Info.RadioButton = False
        Me.btnRoute_Info.RadioButtonKennung = ""
        Me.btnRoute_Info.StandardBlendMode = True
        Me.btnRoute_Info.StandardBorderSize = True
        Me.btnRoute_Info.StandardBorderWidth3D = True
        Me.btnRoute_Info.StandardCornerRoundness = True
        Me.btnRoute_Info.StandardForeColor = True
        Me.btnRoute_Info.StandardIlluminationAngle = True
        Me.btnRoute_Info.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_Info, resources.GetString("btnRoute_Info.ToolTip"))
        Me.btnRoute_Info.UseVisualStyleBackColor = True
        '
        'btnRoute_Save
        '
        Me.btnRoute_Save.AccessibleDescription = Nothing
        Me.btnRoute_Save.AccessibleName = Nothing
        Me.btnRoute_Save.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_Save.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_Save, "btnRoute_Save")
        Me.btnRoute_Save.BackgroundImage = Nothing
        Me.btnRoute_Save.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_Save.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_Save.BorderWidth3D = 4
        Me.btnRoute_Save.CheckButton = False
        Me.btnRoute_Save.Checked = False
        Me.btnRoute_Save.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_Save.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Save.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Save.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_Save.CornerRoundness = 100
        Me.btnRoute_Save.FaktorHeight = 1.0!
        Me.btnRoute_Save.FaktorWidth = 1.5!
        Me.btnRoute_Save.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_Save.IlluminationAngle = 90
        Me.btnRoute_Save.Image = My.Resources.Resources.Routen_save
        Me.btnRoute_Save.ImageChecked = Nothing
        Me.btnRoute_Save.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_Save.InverseColors = False
        Me.btnRoute_Save.LocationX = 10.5!
        Me.btnRoute_Save.LocationY = 0.0!
        Me.btnRoute_Save.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_Save.MenuElement = False
        Me.btnRoute_Save.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_Save.Name = "btnRoute_Save"
        Me.btnRoute_Save.Opacity = 100
        Me.btnRoute_Save.OpacityOnChecked = 100
        Me.btnRoute_Save.OpacityOnMouseMove = 100
        Me.btnRoute_Save.PressButton = False
        Me.btnRoute_Save.PressButtonDelayFirstEvent = True
        Me.btnRoute_Save.PressButtonIntervall = 100
        Me.btnRoute_Save.RadioButton = False
        Me.btnRoute_Save.RadioButtonKennung = ""
        Me.btnRoute_Save.StandardBlendMode = True
        Me.btnRoute_Save.StandardBorderSize = True
        Me.btnRoute_Save.StandardBorderWidth3D = True
        Me.btnRoute_Save.StandardCornerRoundness = True
        Me.btnRoute_Save.StandardForeColor = True
        Me.btnRoute_Save.StandardIlluminationAngle = True
        Me.btnRoute_Save.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_Save, resources.GetString("btnRoute_Save.ToolTip"))
        Me.btnRoute_Save.UseVisualStyleBackColor = True
        '
        'btnRoute_PktAddPos
        '
        Me.btnRoute_PktAddPos.AccessibleDescription = Nothing
        Me.btnRoute_PktAddPos.AccessibleName = Nothing
        Me.btnRoute_PktAddPos.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_PktAddPos.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_PktAddPos, "btnRoute_PktAddPos")
        Me.btnRoute_PktAddPos.BackgroundImage = Nothing
        Me.btnRoute_PktAddPos.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_PktAddPos.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_PktAddPos.BorderWidth3D = 4
        Me.btnRoute_PktAddPos.CheckButton = False
        Me.btnRoute_PktAddPos.Checked = False
        Me.btnRoute_PktAddPos.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_PktAddPos.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddPos.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktAddPos.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_PktAddPos.CornerRoundness = 100
        Me.btnRoute_PktAddPos.FaktorHeight = 1.0!
        Me.btnRoute_PktAddPos.FaktorWidth = 1.5!
        Me.btnRoute_PktAddPos.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_PktAddPos.IlluminationAngle = 90
        Me.btnRoute_PktAddPos.Image = My.Resources.Resources.Position
        Me.btnRoute_PktAddPos.ImageChecked = Nothing
        Me.btnRoute_PktAddPos.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_PktAddPos.InverseColors = False
        Me.btnRoute_PktAddPos.LocationX = 6.0!
        Me.btnRoute_PktAddPos.LocationY = 0.0!
        Me.btnRoute_PktAddPos.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_PktAddPos.MenuElement = False
        Me.btnRoute_PktAddPos.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_PktAddPos.Name = "btnRoute_PktAddPos"
        Me.btnRoute_PktAddPos.Opacity = 100
        Me.btnRoute_PktAddPos.OpacityOnChecked = 100
        Me.btnRoute_PktAddPos.OpacityOnMouseMove = 100
        Me.btnRoute_PktAddPos.PressButton = False
        Me.btnRoute_PktAddPos.PressButtonDelayFirstEvent = True
        Me.btnRoute_PktAddPos.PressButtonIntervall = 100
        Me.btnRoute_PktAddPos.RadioButton = False
        Me.btnRoute_PktAddPos.RadioButtonKennung = ""
        Me.btnRoute_PktAddPos.StandardBlendMode = True
        Me.btnRoute_PktAddPos.StandardBorderSize = True
        Me.btnRoute_PktAddPos.StandardBorderWidth3D = True
        Me.btnRoute_PktAddPos.StandardCornerRoundness = True
        Me.btnRoute_PktAddPos.StandardForeColor = True
        Me.btnRoute_PktAddPos.StandardIlluminationAngle = True
        Me.btnRoute_PktAddPos.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_PktAddPos, resources.GetString("btnRoute_PktAddPos.ToolTip"))
        Me.btnRoute_PktAddPos.UseVisualStyleBackColor = True
        '
        'btnRoute_Load
        '
        Me.btnRoute_Load.AccessibleDescription = Nothing
        Me.btnRoute_Load.AccessibleName = Nothing
        Me.btnRoute_Load.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_Load.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_Load, "btnRoute_Load")
        Me.btnRoute_Load.BackgroundImage = Nothing
        Me.btnRoute_Load.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_Load.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_Load.BorderWidth3D = 4
        Me.btnRoute_Load.CheckButton = False
        Me.btnRoute_Load.Checked = False
        Me.btnRoute_Load.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_Load.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Load.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Load.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_Load.CornerRoundness = 100
        Me.btnRoute_Load.FaktorHeight = 1.0!
        Me.btnRoute_Load.FaktorWidth = 1.5!
        Me.btnRoute_Load.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_Load.IlluminationAngle = 90
        Me.btnRoute_Load.Image = My.Resources.Resources.Route_Load
        Me.btnRoute_Load.ImageChecked = Nothing
        Me.btnRoute_Load.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_Load.InverseColors = False
        Me.btnRoute_Load.LocationX = 9.0!
        Me.btnRoute_Load.LocationY = 0.0!
        Me.btnRoute_Load.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_Load.MenuElement = False
        Me.btnRoute_Load.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_Load.Name = "btnRoute_Load"
        Me.btnRoute_Load.Opacity = 100
        Me.btnRoute_Load.OpacityOnChecked = 100
        Me.btnRoute_Load.OpacityOnMouseMove = 100
        Me.btnRoute_Load.PressButton = False
        Me.btnRoute_Load.PressButtonDelayFirstEvent = True
        Me.btnRoute_Load.PressButtonIntervall = 100
        Me.btnRoute_Load.RadioButton = False
        Me.btnRoute_Load.RadioButtonKennung = ""
        Me.btnRoute_Load.StandardBlendMode = True
        Me.btnRoute_Load.StandardBorderSize = True
        Me.btnRoute_Load.StandardBorderWidth3D = True
        Me.btnRoute_Load.StandardCornerRoundness = True
        Me.btnRoute_Load.StandardForeColor = True
        Me.btnRoute_Load.StandardIlluminationAngle = True
        Me.btnRoute_Load.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_Load, resources.GetString("btnRoute_Load.ToolTip"))
        Me.btnRoute_Load.UseVisualStyleBackColor = True
        '
        'btnRoute_Aus
        '
        Me.btnRoute_Aus.AccessibleDescription = Nothing
        Me.btnRoute_Aus.AccessibleName = Nothing
        Me.btnRoute_Aus.Aktion = BelneNix.DKConst.enumProgrammState.Unknow
        Me.btnRoute_Aus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_Aus, "btnRoute_Aus")
        Me.btnRoute_Aus.BackgroundImage = Nothing
        Me.btnRoute_Aus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Rotate180deg
        Me.btnRoute_Aus.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_Aus.BorderWidth3D = 4
        Me.btnRoute_Aus.CheckButton = False
        Me.btnRoute_Aus.Checked = False
        Me.btnRoute_Aus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_Aus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Aus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_Aus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_Aus.CornerRoundness = 100
        Me.btnRoute_Aus.FaktorHeight = 1.0!
        Me.btnRoute_Aus.FaktorWidth = 1.5!
        Me.btnRoute_Aus.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_Aus.IlluminationAngle = 90
        Me.btnRoute_Aus.Image = My.Resources.Resources.Routen_aus
        Me.btnRoute_Aus.ImageChecked = Nothing
        Me.btnRoute_Aus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_Aus.InverseColors = False
        Me.btnRoute_Aus.LocationX = 13.5!
        Me.btnRoute_Aus.LocationY = 0.0!
        Me.btnRoute_Aus.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuKarte
        Me.btnRoute_Aus.MenuElement = False
        Me.btnRoute_Aus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_Aus.Name = "btnRoute_Aus"
        Me.btnRoute_Aus.Opacity = 100
        Me.btnRoute_Aus.OpacityOnChecked = 100
        Me.btnRoute_Aus.OpacityOnMouseMove = 100
        Me.btnRoute_Aus.PressButton = False
        Me.btnRoute_Aus.PressButtonDelayFirstEvent = True
        Me.btnRoute_Aus.PressButtonIntervall = 100
        Me.btnRoute_Aus.RadioButton = False
        Me.btnRoute_Aus.RadioButtonKennung = ""
        Me.btnRoute_Aus.StandardBlendMode = True
        Me.btnRoute_Aus.StandardBorderSize = True
        Me.btnRoute_Aus.StandardBorderWidth3D = True
        Me.btnRoute_Aus.StandardCornerRoundness = True
        Me.btnRoute_Aus.StandardForeColor = True
        Me.btnRoute_Aus.StandardIlluminationAngle = True
        Me.btnRoute_Aus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_Aus, resources.GetString("btnRoute_Aus.ToolTip"))
        Me.btnRoute_Aus.UseVisualStyleBackColor = True
        '
        'panKarte
        '
        Me.panKarte.AccessibleDescription = Nothing
        Me.panKarte.AccessibleName = Nothing
        resources.ApplyResources(Me.panKarte, "panKarte")
        Me.panKarte.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panKarte.BackgroundImage = Nothing
        Me.panKarte.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panKarte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKarte.BorderWidth = 3
        Me.panKarte.Controls.Add(Me.panMovePlanortControl)
        Me.panKarte.Controls.Add(Me.panMoveKP_Objekt)
        Me.panKarte.Controls.Add(Me.panMoveWindlupe)
        Me.panKarte.Controls.Add(Me.panMoveInfo)
        Me.panKarte.Controls.Add(Me.panMoveGRIB)
        Me.panKarte.Controls.Add(Me.btnMnuObenAus)
        Me.panKarte.Controls.Add(Me.btnNachtsichtModus)
        Me.panKarte.Controls.Add(Me.btnNavionics)
        Me.panKarte.Controls.Add(Me.btnAIS)
        Me.panKarte.Controls.Add(Me.panMoveKP_NavData)
        Me.panKarte.Controls.Add(Me.panFilm)
        Me.panKarte.Controls.Add(Me.btnChartObjekteAnAus)
        Me.panKarte.Controls.Add(Me.btnDRingeMinus)
        Me.panKarte.Controls.Add(Me.panAlarmzonen)
        Me.panKarte.Controls.Add(Me.panTextmarkierungen)
        Me.panKarte.Controls.Add(Me.btnWetterStroemung)
        Me.panKarte.Controls.Add(Me.C1DateEdit1)
        Me.panKarte.Controls.Add(Me.btnMessen)
        Me.panKarte.Controls.Add(Me.panKreuzPeilung)
        Me.panKarte.Controls.Add(Me.btnMaximaizeUL)
        Me.panKarte.Controls.Add(Me.btnMaximaizeUR)
        Me.panKarte.Controls.Add(Me.btnMaximaizeOR)
        Me.panKarte.Controls.Add(Me.btnMaximaizeOL)
        Me.panKarte.Controls.Add(Me.btnMinimizeUR_v)
        Me.panKarte.Controls.Add(Me.btnMinimizeUR_h)
        Me.panKarte.Controls.Add(Me.btnMinimizeOR_v)
        Me.panKarte.Controls.Add(Me.btnMinimizeOR_h)
        Me.panKarte.Controls.Add(Me.btnMinimizeUL_v)
        Me.panKarte.Controls.Add(Me.btnMinimizeUL_h)
        Me.panKarte.Controls.Add(Me.btnMinimizeOL_v)
        Me.panKarte.Controls.Add(Me.btnMinimizeOL_h)
        Me.panKarte.Controls.Add(Me.btnAlarmZonen)
        Me.panKarte.Controls.Add(Me.btnTextmarkierungen)
        Me.panKarte.Controls.Add(Me.panKoppelNav)
        Me.panKarte.Controls.Add(Me.fgridBuffer)
        Me.panKarte.Controls.Add(Me.btnBetriebsEinstellungen)
        Me.panKarte.Controls.Add(Me.panKoppelNavPosWahl)
        Me.panKarte.Controls.Add(Me.btnKurs_Up)
        Me.panKarte.Controls.Add(Me.btnNorth_Up)
        Me.panKarte.Controls.Add(Me.btnSchatztruhe)
        Me.panKarte.Controls.Add(Me.btnOptionen)
        Me.panKarte.Controls.Add(Me.panOptionen)
        Me.panKarte.Controls.Add(Me.btnKreuzPeilung)
        Me.panKarte.Controls.Add(Me.btnPosition)
        Me.panKarte.Controls.Add(Me.panRouten)
        Me.panKarte.Controls.Add(Me.panPeilung)
        Me.panKarte.Controls.Add(Me.panWegpunkte)
        Me.panKarte.Controls.Add(Me.btnKarteZentr)
        Me.panKarte.Controls.Add(Me.btnESC)
        Me.panKarte.Controls.Add(Me.dxLabelGPSStatus)
        Me.panKarte.Controls.Add(Me.btnEnde)
        Me.panKarte.Controls.Add(Me.BtnMassstabMinus)
        Me.panKarte.Controls.Add(Me.btnNavKarte)
        Me.panKarte.Controls.Add(Me.btnKatalogWahl)
        Me.panKarte.Controls.Add(Me.btnKatalogLaden)
        Me.panKarte.Controls.Add(Me.btnKarteNeigungAuf)
        Me.panKarte.Controls.Add(Me.btnZoomPlus)
        Me.panKarte.Controls.Add(Me.btnKarteNeigungAb)
        Me.panKarte.Controls.Add(Me.btnKarteDrehen_rechts)
        Me.panKarte.Controls.Add(Me.btnZoomMinus)
        Me.panKarte.Controls.Add(Me.btnKarteDrehen_links)
        Me.panKarte.Controls.Add(Me.btnMassstabAkt)
        Me.panKarte.Controls.Add(Me.btnStandby)
        Me.panKarte.Controls.Add(Me.btnMassstabPlus)
        Me.panKarte.Controls.Add(Me.btnVollbild)
        Me.panKarte.Controls.Add(Me.BtnMOB)
        Me.panKarte.Controls.Add(Me.btnLogbuch)
        Me.panKarte.Controls.Add(Me.btnSatelliten)
        Me.panKarte.Controls.Add(Me.btnKoppelNav)
        Me.panKarte.Controls.Add(Me.btnGPS)
        Me.panKarte.Controls.Add(Me.btnRouten)
        Me.panKarte.Controls.Add(Me.btnHafenhandbuch)
        Me.panKarte.Controls.Add(Me.btnKurspilot)
        Me.panKarte.Controls.Add(Me.btnPeilung)
        Me.panKarte.Controls.Add(Me.btnWegpunkte)
        Me.panKarte.Controls.Add(Me.btnDetailplan)
        Me.panKarte.Controls.Add(Me.lblDistRinge)
        Me.panKarte.Controls.Add(Me.panMoveKP_SKK)
        Me.panKarte.Controls.Add(Me.panMoveAutobahn)
        Me.panKarte.Controls.Add(Me.btnDRingePlus)
        Me.panKarte.Font = Nothing
        Me.panKarte.Image = Nothing
        Me.panKarte.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKarte.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKarte.Name = "panKarte"
        Me.ToolTip_DK1.SetToolTip(Me.panKarte, resources.GetString("panKarte.ToolTip"))
        Me.panKarte.Typ = BelneNix.PanelMenu_DK.enumTyp.Karte
        '
        'panMovePlanortControl
        '
        Me.panMovePlanortControl.AccessibleDescription = Nothing
        Me.panMovePlanortControl.AccessibleName = Nothing
        resources.ApplyResources(Me.panMovePlanortControl, "panMovePlanortControl")
        Me.panMovePlanortControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMovePlanortControl.BackgroundImage = Nothing
        Me.panMovePlanortControl.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMovePlanortControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMovePlanortControl.BorderWidth = 3
        Me.panMovePlanortControl.CloseBox = True
        Me.panMovePlanortControl.Controls.Add(Me.CBtnMove)
        Me.panMovePlanortControl.Fix = False
        Me.panMovePlanortControl.FixBox = False
        Me.panMovePlanortControl.Font = Nothing
        Me.panMovePlanortControl.IgnoreZoom = False
        Me.panMovePlanortControl.Image = Nothing
        Me.panMovePlanortControl.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMovePlanortControl.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMovePlanortControl.Minimize = False
        Me.panMovePlanortControl.MinimizeAlways = False
    End Sub

End Class
