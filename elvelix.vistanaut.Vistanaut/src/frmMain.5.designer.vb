Partial Class frmMain
    Inherits BelneNix.Form_DK

    '''<summary>
    '''RequiredMethod for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'panMovePlanortControl
        '
        Me.panMovePlanortControl.MinMaxBox = True
        Me.panMovePlanortControl.Moveable = True
        Me.panMovePlanortControl.Name = "panMovePlanortControl"
        Me.panMovePlanortControl.StandardZoom = 1.0!
        Me.panMovePlanortControl.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMovePlanortControl, resources.GetString("panMovePlanortControl.ToolTip"))
        Me.panMovePlanortControl.Zoom = 1.0!
        Me.panMovePlanortControl.ZoomMax = 3.0!
        Me.panMovePlanortControl.ZoomMin = 1.0!
        Me.panMovePlanortControl.ZoomMinusBox = False
        Me.panMovePlanortControl.ZoomPlusBox = False
        Me.panMovePlanortControl.ZoomStep = 0.2!
        '
        'CBtnMove
        '
        Me.CBtnMove.AccessibleDescription = Nothing
        Me.CBtnMove.AccessibleName = Nothing
        Me.CBtnMove.Aktion = BelneNix.DKConst.enumProgrammState.none
        resources.ApplyResources(Me.CBtnMove, "CBtnMove")
        Me.CBtnMove.BackgroundImage = Nothing
        Me.CBtnMove.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.CBtnMove.BorderColor = System.Drawing.Color.LightGray
        Me.CBtnMove.CheckButton = False
        Me.CBtnMove.Checked = False
        Me.CBtnMove.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.CBtnMove.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.CBtnMove.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.CBtnMove.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CBtnMove.Cols = 3
        Me.CBtnMove.CornerRoundness = 100
        Me.CBtnMove.Font = Nothing
        Me.CBtnMove.IlluminationAngle = 90
        Me.CBtnMove.Image = Nothing
        Me.CBtnMove.ImageChecked = Nothing
        Me.CBtnMove.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CBtnMove.MenuBereich = BelneNix.DKConst.enumMenuBereich.common
        Me.CBtnMove.MenuElement = False
        Me.CBtnMove.MouseOverColor = System.Drawing.Color.Yellow
        Me.CBtnMove.Name = "CBtnMove"
        Me.CBtnMove.Opacity = 100
        Me.CBtnMove.OpacityOnChecked = 100
        Me.CBtnMove.OpacityOnMouseMove = 100
        Me.CBtnMove.PressButton = False
        Me.CBtnMove.PressButtonDelayFirstEvent = True
        Me.CBtnMove.PressButtonIntervall = 30
        Me.CBtnMove.RadioButton = False
        Me.CBtnMove.RadioButtonKennung = ""
        Me.CBtnMove.Rows = 3
        Me.CBtnMove.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.CBtnMove, resources.GetString("CBtnMove.ToolTip"))
        Me.CBtnMove.UseVisualStyleBackColor = True
        '
        'panMoveKP_Objekt
        '
        Me.panMoveKP_Objekt.AccessibleDescription = Nothing
        Me.panMoveKP_Objekt.AccessibleName = Nothing
        resources.ApplyResources(Me.panMoveKP_Objekt, "panMoveKP_Objekt")
        Me.panMoveKP_Objekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMoveKP_Objekt.BackgroundImage = Nothing
        Me.panMoveKP_Objekt.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMoveKP_Objekt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMoveKP_Objekt.BorderWidth = 3
        Me.panMoveKP_Objekt.CloseBox = True
        Me.panMoveKP_Objekt.Controls.Add(Me.UcKP_Objekt)
        Me.panMoveKP_Objekt.Fix = False
        Me.panMoveKP_Objekt.FixBox = False
        Me.panMoveKP_Objekt.Font = Nothing
        Me.panMoveKP_Objekt.IgnoreZoom = False
        Me.panMoveKP_Objekt.Image = Nothing
        Me.panMoveKP_Objekt.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMoveKP_Objekt.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMoveKP_Objekt.Minimize = False
        Me.panMoveKP_Objekt.MinimizeAlways = False
        Me.panMoveKP_Objekt.MinMaxBox = True
        Me.panMoveKP_Objekt.Moveable = True
        Me.panMoveKP_Objekt.Name = "panMoveKP_Objekt"
        Me.panMoveKP_Objekt.StandardZoom = 1.0!
        Me.panMoveKP_Objekt.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMoveKP_Objekt, resources.GetString("panMoveKP_Objekt.ToolTip"))
        Me.panMoveKP_Objekt.Zoom = 1.0!
        Me.panMoveKP_Objekt.ZoomMax = 3.0!
        Me.panMoveKP_Objekt.ZoomMin = 1.0!
        Me.panMoveKP_Objekt.ZoomMinusBox = False
        Me.panMoveKP_Objekt.ZoomPlusBox = False
        Me.panMoveKP_Objekt.ZoomStep = 0.2!
        '
        'UcKP_Objekt
        '
        Me.UcKP_Objekt.AccessibleDescription = Nothing
        Me.UcKP_Objekt.AccessibleName = Nothing
        resources.ApplyResources(Me.UcKP_Objekt, "UcKP_Objekt")
        Me.UcKP_Objekt.BackgroundImage = Nothing
        Me.UcKP_Objekt.Font = Nothing
        Me.UcKP_Objekt.Name = "UcKP_Objekt"
        Me.ToolTip_DK1.SetToolTip(Me.UcKP_Objekt, resources.GetString("UcKP_Objekt.ToolTip"))
        Me.UcKP_Objekt.VisibleRoute = False
        Me.UcKP_Objekt.VisibleWegpunkt = False
        '
        'panMoveWindlupe
        '
        Me.panMoveWindlupe.AccessibleDescription = Nothing
        Me.panMoveWindlupe.AccessibleName = Nothing
        resources.ApplyResources(Me.panMoveWindlupe, "panMoveWindlupe")
        Me.panMoveWindlupe.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMoveWindlupe.BackgroundImage = Nothing
        Me.panMoveWindlupe.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMoveWindlupe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMoveWindlupe.BorderWidth = 3
        Me.panMoveWindlupe.CloseBox = True
        Me.panMoveWindlupe.Controls.Add(Me.UcWindControl)
        Me.panMoveWindlupe.Fix = False
        Me.panMoveWindlupe.FixBox = False
        Me.panMoveWindlupe.Font = Nothing
        Me.panMoveWindlupe.IgnoreZoom = False
        Me.panMoveWindlupe.Image = Nothing
        Me.panMoveWindlupe.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMoveWindlupe.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMoveWindlupe.Minimize = False
        Me.panMoveWindlupe.MinimizeAlways = False
        Me.panMoveWindlupe.MinMaxBox = True
        Me.panMoveWindlupe.Moveable = True
        Me.panMoveWindlupe.Name = "panMoveWindlupe"
        Me.panMoveWindlupe.StandardZoom = 1.0!
        Me.panMoveWindlupe.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMoveWindlupe, resources.GetString("panMoveWindlupe.ToolTip"))
        Me.panMoveWindlupe.Zoom = 1.0!
        Me.panMoveWindlupe.ZoomMax = 2.0!
        Me.panMoveWindlupe.ZoomMin = 0.8!
        Me.panMoveWindlupe.ZoomMinusBox = True
        Me.panMoveWindlupe.ZoomPlusBox = True
        Me.panMoveWindlupe.ZoomStep = 0.2!
        '
        'UcWindControl
        '
        Me.UcWindControl.AccessibleDescription = Nothing
        Me.UcWindControl.AccessibleName = Nothing
        resources.ApplyResources(Me.UcWindControl, "UcWindControl")
        Me.UcWindControl.BackgroundImage = Nothing
        Me.UcWindControl.Font = Nothing
        Me.UcWindControl.Name = "UcWindControl"
        Me.ToolTip_DK1.SetToolTip(Me.UcWindControl, resources.GetString("UcWindControl.ToolTip"))
        '
        'panMoveInfo
        '
        Me.panMoveInfo.AccessibleDescription = Nothing
        Me.panMoveInfo.AccessibleName = Nothing
        resources.ApplyResources(Me.panMoveInfo, "panMoveInfo")
        Me.panMoveInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMoveInfo.BackgroundImage = Nothing
        Me.panMoveInfo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMoveInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMoveInfo.BorderWidth = 3
        Me.panMoveInfo.CloseBox = True
        Me.panMoveInfo.Controls.Add(Me.btnAIS_Liste)
        Me.panMoveInfo.Controls.Add(Me.btnCloseAIS)
        Me.panMoveInfo.Controls.Add(Me.grdInfo)
        Me.panMoveInfo.Fix = False
        Me.panMoveInfo.FixBox = False
        Me.panMoveInfo.Font = Nothing
        Me.panMoveInfo.IgnoreZoom = False
        Me.panMoveInfo.Image = Nothing
        Me.panMoveInfo.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMoveInfo.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMoveInfo.Minimize = False
        Me.panMoveInfo.MinimizeAlways = False
        Me.panMoveInfo.MinMaxBox = False
        Me.panMoveInfo.Moveable = True
        Me.panMoveInfo.Name = "panMoveInfo"
        Me.panMoveInfo.StandardZoom = 1.0!
        Me.panMoveInfo.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMoveInfo, resources.GetString("panMoveInfo.ToolTip"))
        Me.panMoveInfo.Zoom = 1.0!
        Me.panMoveInfo.ZoomMax = 3.0!
        Me.panMoveInfo.ZoomMin = 1.0!
        Me.panMoveInfo.ZoomMinusBox = False
        Me.panMoveInfo.ZoomPlusBox = False
        Me.panMoveInfo.ZoomStep = 0.2!
        '
        'btnAIS_Liste
        '
        Me.btnAIS_Liste.AccessibleDescription = Nothing
        Me.btnAIS_Liste.AccessibleName = Nothing
        Me.btnAIS_Liste.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnAIS_Liste.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAIS_Liste, "btnAIS_Liste")
        Me.btnAIS_Liste.BackgroundImage = Nothing
        Me.btnAIS_Liste.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnAIS_Liste.BorderColor = System.Drawing.Color.LightGray
        Me.btnAIS_Liste.BorderWidth3D = 4
        Me.btnAIS_Liste.CheckButton = False
        Me.btnAIS_Liste.Checked = False
        Me.btnAIS_Liste.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnAIS_Liste.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAIS_Liste.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAIS_Liste.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAIS_Liste.CornerRoundness = 100
        Me.btnAIS_Liste.FaktorHeight = 0.75!
        Me.btnAIS_Liste.FaktorWidth = 3.6!
        Me.btnAIS_Liste.ForeColor = System.Drawing.Color.Navy
        Me.btnAIS_Liste.IlluminationAngle = 90
        Me.btnAIS_Liste.Image = Nothing
        Me.btnAIS_Liste.ImageChecked = Nothing
        Me.btnAIS_Liste.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAIS_Liste.InverseColors = False
        Me.btnAIS_Liste.LocationX = -1.0!
        Me.btnAIS_Liste.LocationY = -1.0!
        Me.btnAIS_Liste.MenuBereich = BelneNix.DKConst.enumMenuBereich.common
        Me.btnAIS_Liste.MenuElement = False
        Me.btnAIS_Liste.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAIS_Liste.Name = "btnAIS_Liste"
        Me.btnAIS_Liste.Opacity = 100
        Me.btnAIS_Liste.OpacityOnChecked = 100
        Me.btnAIS_Liste.OpacityOnMouseMove = 100
        Me.btnAIS_Liste.PressButton = False
        Me.btnAIS_Liste.PressButtonDelayFirstEvent = True
        Me.btnAIS_Liste.PressButtonIntervall = 100
        Me.btnAIS_Liste.RadioButton = False
        Me.btnAIS_Liste.RadioButtonKennung = ""
        Me.btnAIS_Liste.StandardBlendMode = True
        Me.btnAIS_Liste.StandardBorderSize = True
        Me.btnAIS_Liste.StandardBorderWidth3D = True
        Me.btnAIS_Liste.StandardCornerRoundness = True
        Me.btnAIS_Liste.StandardForeColor = True
        Me.btnAIS_Liste.StandardIlluminationAngle = True
        Me.btnAIS_Liste.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAIS_Liste, resources.GetString("btnAIS_Liste.ToolTip"))
        Me.btnAIS_Liste.UseVisualStyleBackColor = True
        '
        'btnCloseAIS
        '
        Me.btnCloseAIS.AccessibleDescription = Nothing
        Me.btnCloseAIS.AccessibleName = Nothing
        Me.btnCloseAIS.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnCloseAIS.AlwaysDisabled = False
        resources.ApplyResources(Me.btnCloseAIS, "btnCloseAIS")
        Me.btnCloseAIS.BackgroundImage = Nothing
        Me.btnCloseAIS.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnCloseAIS.BorderColor = System.Drawing.Color.LightGray
        Me.btnCloseAIS.BorderWidth3D = 4
        Me.btnCloseAIS.CheckButton = False
        Me.btnCloseAIS.Checked = False
        Me.btnCloseAIS.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnCloseAIS.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnCloseAIS.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnCloseAIS.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnCloseAIS.CornerRoundness = 100
        Me.btnCloseAIS.FaktorHeight = 0.75!
        Me.btnCloseAIS.FaktorWidth = 0.75!
        Me.btnCloseAIS.ForeColor = System.Drawing.Color.Navy
        Me.btnCloseAIS.IlluminationAngle = 90
        Me.btnCloseAIS.Image = Nothing
        Me.btnCloseAIS.ImageChecked = Nothing
        Me.btnCloseAIS.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnCloseAIS.InverseColors = False
        Me.btnCloseAIS.LocationX = -1.0!
        Me.btnCloseAIS.LocationY = -1.0!
        Me.btnCloseAIS.MenuBereich = BelneNix.DKConst.enumMenuBereich.common
        Me.btnCloseAIS.MenuElement = False
        Me.btnCloseAIS.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnCloseAIS.Name = "btnCloseAIS"
        Me.btnCloseAIS.Opacity = 100
        Me.btnCloseAIS.OpacityOnChecked = 100
        Me.btnCloseAIS.OpacityOnMouseMove = 100
        Me.btnCloseAIS.PressButton = False
        Me.btnCloseAIS.PressButtonDelayFirstEvent = True
        Me.btnCloseAIS.PressButtonIntervall = 100
        Me.btnCloseAIS.RadioButton = False
        Me.btnCloseAIS.RadioButtonKennung = ""
        Me.btnCloseAIS.StandardBlendMode = True
        Me.btnCloseAIS.StandardBorderSize = True
        Me.btnCloseAIS.StandardBorderWidth3D = True
        Me.btnCloseAIS.StandardCornerRoundness = True
        Me.btnCloseAIS.StandardForeColor = True
        Me.btnCloseAIS.StandardIlluminationAngle = True
        Me.btnCloseAIS.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnCloseAIS, resources.GetString("btnCloseAIS.ToolTip"))
        Me.btnCloseAIS.UseVisualStyleBackColor = True
        '
        'grdInfo
        '
        Me.grdInfo.AccessibleDescription = Nothing
        Me.grdInfo.AccessibleName = Nothing
        Me.grdInfo.AllowEditing = False
        resources.ApplyResources(Me.grdInfo, "grdInfo")
        Me.grdInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdInfo.BackgroundImage = Nothing
        Me.grdInfo.ForeColor = System.Drawing.Color.Navy
        Me.grdInfo.Name = "grdInfo"
        Me.grdInfo.Rows.Count = 7
        Me.grdInfo.Rows.DefaultSize = 23
        Me.grdInfo.Rows.Fixed = 0
        Me.grdInfo.StyleInfo = resources.GetString("grdInfo.StyleInfo")
        Me.ToolTip_DK1.SetToolTip(Me.grdInfo, resources.GetString("grdInfo.ToolTip"))
        '
        'panMoveGRIB
        '
        Me.panMoveGRIB.AccessibleDescription = Nothing
        Me.panMoveGRIB.AccessibleName = Nothing
        resources.ApplyResources(Me.panMoveGRIB, "panMoveGRIB")
        Me.panMoveGRIB.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMoveGRIB.BackgroundImage = Nothing
        Me.panMoveGRIB.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMoveGRIB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMoveGRIB.BorderWidth = 3
        Me.panMoveGRIB.CloseBox = False
        Me.panMoveGRIB.Controls.Add(Me.btnGRIB_Time_Minus)
        Me.panMoveGRIB.Controls.Add(Me.lblGRIB_Datum)
        Me.panMoveGRIB.Controls.Add(Me.btnGRIB_Time_Plus)
        Me.panMoveGRIB.Controls.Add(Me.lblGRIB_Uhrzeit)
        Me.panMoveGRIB.Fix = False
        Me.panMoveGRIB.FixBox = False
        Me.panMoveGRIB.Font = Nothing
        Me.panMoveGRIB.IgnoreZoom = False
        Me.panMoveGRIB.Image = Nothing
        Me.panMoveGRIB.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMoveGRIB.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMoveGRIB.Minimize = False
        Me.panMoveGRIB.MinimizeAlways = False
        Me.panMoveGRIB.MinMaxBox = False
        Me.panMoveGRIB.Moveable = True
        Me.panMoveGRIB.Name = "panMoveGRIB"
        Me.panMoveGRIB.StandardZoom = 1.0!
        Me.panMoveGRIB.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMoveGRIB, resources.GetString("panMoveGRIB.ToolTip"))
        Me.panMoveGRIB.Zoom = 1.0!
        Me.panMoveGRIB.ZoomMax = 3.0!
        Me.panMoveGRIB.ZoomMin = 1.0!
        Me.panMoveGRIB.ZoomMinusBox = False
        Me.panMoveGRIB.ZoomPlusBox = False
        Me.panMoveGRIB.ZoomStep = 0.2!
        '
        'btnGRIB_Time_Minus
        '
        Me.btnGRIB_Time_Minus.AccessibleDescription = Nothing
        Me.btnGRIB_Time_Minus.AccessibleName = Nothing
        Me.btnGRIB_Time_Minus.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnGRIB_Time_Minus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnGRIB_Time_Minus, "btnGRIB_Time_Minus")
        Me.btnGRIB_Time_Minus.BackgroundImage = Nothing
        Me.btnGRIB_Time_Minus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnGRIB_Time_Minus.BorderColor = System.Drawing.Color.LightGray
        Me.btnGRIB_Time_Minus.BorderWidth3D = 4
        Me.btnGRIB_Time_Minus.CheckButton = False
        Me.btnGRIB_Time_Minus.Checked = False
        Me.btnGRIB_Time_Minus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnGRIB_Time_Minus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGRIB_Time_Minus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGRIB_Time_Minus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnGRIB_Time_Minus.CornerRoundness = 100
        Me.btnGRIB_Time_Minus.FaktorHeight = 0.7!
        Me.btnGRIB_Time_Minus.FaktorWidth = 0.7!
        Me.btnGRIB_Time_Minus.ForeColor = System.Drawing.Color.Navy
        Me.btnGRIB_Time_Minus.IlluminationAngle = 90
        Me.btnGRIB_Time_Minus.Image = Nothing
        Me.btnGRIB_Time_Minus.ImageChecked = Nothing
        Me.btnGRIB_Time_Minus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnGRIB_Time_Minus.InverseColors = False
        Me.btnGRIB_Time_Minus.LocationX = 0.0!
        Me.btnGRIB_Time_Minus.LocationY = 0.26!
        Me.btnGRIB_Time_Minus.MenuBereich = BelneNix.DKConst.enumMenuBereich.GRIB
        Me.btnGRIB_Time_Minus.MenuElement = False
        Me.btnGRIB_Time_Minus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnGRIB_Time_Minus.Name = "btnGRIB_Time_Minus"
        Me.btnGRIB_Time_Minus.Opacity = 100
        Me.btnGRIB_Time_Minus.OpacityOnChecked = 100
        Me.btnGRIB_Time_Minus.OpacityOnMouseMove = 100
        Me.btnGRIB_Time_Minus.PressButton = False
        Me.btnGRIB_Time_Minus.PressButtonDelayFirstEvent = True
        Me.btnGRIB_Time_Minus.PressButtonIntervall = 100
        Me.btnGRIB_Time_Minus.RadioButton = False
        Me.btnGRIB_Time_Minus.RadioButtonKennung = ""
        Me.btnGRIB_Time_Minus.StandardBlendMode = True
        Me.btnGRIB_Time_Minus.StandardBorderSize = True
        Me.btnGRIB_Time_Minus.StandardBorderWidth3D = True
        Me.btnGRIB_Time_Minus.StandardCornerRoundness = True
        Me.btnGRIB_Time_Minus.StandardForeColor = True
        Me.btnGRIB_Time_Minus.StandardIlluminationAngle = True
        Me.btnGRIB_Time_Minus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnGRIB_Time_Minus, resources.GetString("btnGRIB_Time_Minus.ToolTip"))
        Me.btnGRIB_Time_Minus.UseVisualStyleBackColor = True
        '
        'lblGRIB_Datum
        '
        Me.lblGRIB_Datum.AccessibleDescription = Nothing
        Me.lblGRIB_Datum.AccessibleName = Nothing
        Me.lblGRIB_Datum.Aktion = BelneNix.DKConst.enumProgrammState.none
        resources.ApplyResources(Me.lblGRIB_Datum, "lblGRIB_Datum")
        Me.lblGRIB_Datum.BackColor = System.Drawing.Color.Transparent
        Me.lblGRIB_Datum.ForeColor = System.Drawing.Color.Navy
        Me.lblGRIB_Datum.MenuBereich = BelneNix.DKConst.enumMenuBereich.GRIB
        Me.lblGRIB_Datum.Name = "lblGRIB_Datum"
        Me.lblGRIB_Datum.StandardBackColor = True
        Me.lblGRIB_Datum.StandardFont = True
        Me.lblGRIB_Datum.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblGRIB_Datum, resources.GetString("lblGRIB_Datum.ToolTip"))
        '
        'btnGRIB_Time_Plus
        '
        Me.btnGRIB_Time_Plus.AccessibleDescription = Nothing
        Me.btnGRIB_Time_Plus.AccessibleName = Nothing
        Me.btnGRIB_Time_Plus.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnGRIB_Time_Plus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnGRIB_Time_Plus, "btnGRIB_Time_Plus")
        Me.btnGRIB_Time_Plus.BackgroundImage = Nothing
        Me.btnGRIB_Time_Plus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnGRIB_Time_Plus.BorderColor = System.Drawing.Color.LightGray
        Me.btnGRIB_Time_Plus.BorderWidth3D = 4
        Me.btnGRIB_Time_Plus.CheckButton = False
        Me.btnGRIB_Time_Plus.Checked = False
        Me.btnGRIB_Time_Plus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnGRIB_Time_Plus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGRIB_Time_Plus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGRIB_Time_Plus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnGRIB_Time_Plus.CornerRoundness = 100
        Me.btnGRIB_Time_Plus.FaktorHeight = 0.7!
        Me.btnGRIB_Time_Plus.FaktorWidth = 0.7!
        Me.btnGRIB_Time_Plus.ForeColor = System.Drawing.Color.Navy
        Me.btnGRIB_Time_Plus.IlluminationAngle = 90
        Me.btnGRIB_Time_Plus.Image = Nothing
        Me.btnGRIB_Time_Plus.ImageChecked = Nothing
        Me.btnGRIB_Time_Plus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnGRIB_Time_Plus.InverseColors = False
        Me.btnGRIB_Time_Plus.LocationX = 0.0!
        Me.btnGRIB_Time_Plus.LocationY = 0.26!
        Me.btnGRIB_Time_Plus.MenuBereich = BelneNix.DKConst.enumMenuBereich.GRIB_HSVCH
        Me.btnGRIB_Time_Plus.MenuElement = False
        Me.btnGRIB_Time_Plus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnGRIB_Time_Plus.Name = "btnGRIB_Time_Plus"
        Me.btnGRIB_Time_Plus.Opacity = 100
        Me.btnGRIB_Time_Plus.OpacityOnChecked = 100
        Me.btnGRIB_Time_Plus.OpacityOnMouseMove = 100
        Me.btnGRIB_Time_Plus.PressButton = False
        Me.btnGRIB_Time_Plus.PressButtonDelayFirstEvent = True
        Me.btnGRIB_Time_Plus.PressButtonIntervall = 100
        Me.btnGRIB_Time_Plus.RadioButton = False
        Me.btnGRIB_Time_Plus.RadioButtonKennung = ""
        Me.btnGRIB_Time_Plus.StandardBlendMode = True
        Me.btnGRIB_Time_Plus.StandardBorderSize = True
        Me.btnGRIB_Time_Plus.StandardBorderWidth3D = True
        Me.btnGRIB_Time_Plus.StandardCornerRoundness = True
        Me.btnGRIB_Time_Plus.StandardForeColor = True
        Me.btnGRIB_Time_Plus.StandardIlluminationAngle = True
        Me.btnGRIB_Time_Plus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnGRIB_Time_Plus, resources.GetString("btnGRIB_Time_Plus.ToolTip"))
        Me.btnGRIB_Time_Plus.UseVisualStyleBackColor = True
        '
        'lblGRIB_Uhrzeit
        '
        Me.lblGRIB_Uhrzeit.AccessibleDescription = Nothing
        Me.lblGRIB_Uhrzeit.AccessibleName = Nothing
        Me.lblGRIB_Uhrzeit.Aktion = BelneNix.DKConst.enumProgrammState.none
        resources.ApplyResources(Me.lblGRIB_Uhrzeit, "lblGRIB_Uhrzeit")
        Me.lblGRIB_Uhrzeit.BackColor = System.Drawing.Color.Transparent
        Me.lblGRIB_Uhrzeit.ForeColor = System.Drawing.Color.Navy
        Me.lblGRIB_Uhrzeit.MenuBereich = BelneNix.DKConst.enumMenuBereich.GRIB
        Me.lblGRIB_Uhrzeit.Name = "lblGRIB_Uhrzeit"
        Me.lblGRIB_Uhrzeit.StandardBackColor = True
        Me.lblGRIB_Uhrzeit.StandardFont = True
        Me.lblGRIB_Uhrzeit.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblGRIB_Uhrzeit, resources.GetString("lblGRIB_Uhrzeit.ToolTip"))
        '
        'btnMnuObenAus
        '
        Me.btnMnuObenAus.AccessibleDescription = Nothing
        Me.btnMnuObenAus.AccessibleName = Nothing
        Me.btnMnuObenAus.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnMnuObenAus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMnuObenAus, "btnMnuObenAus")
        Me.btnMnuObenAus.BackgroundImage = Nothing
        Me.btnMnuObenAus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnMnuObenAus.BorderColor = System.Drawing.Color.LightGray
        Me.btnMnuObenAus.BorderWidth3D = 4
        Me.btnMnuObenAus.CheckButton = True
        Me.btnMnuObenAus.Checked = False
        Me.btnMnuObenAus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMnuObenAus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMnuObenAus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMnuObenAus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMnuObenAus.CornerRoundness = 100
        Me.btnMnuObenAus.FaktorHeight = 1.0!
        Me.btnMnuObenAus.FaktorWidth = 1.0!
        Me.btnMnuObenAus.ForeColor = System.Drawing.Color.Navy
        Me.btnMnuObenAus.IlluminationAngle = 90
        Me.btnMnuObenAus.Image = My.Resources.Resources.MnuObenAus
        Me.btnMnuObenAus.ImageChecked = Nothing
        Me.btnMnuObenAus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMnuObenAus.InverseColors = False
        Me.btnMnuObenAus.LocationX = 0.0!
        Me.btnMnuObenAus.LocationY = 3.0!
        Me.btnMnuObenAus.MenuBereich = BelneNix.DKConst.enumMenuBereich.GRIB
        Me.btnMnuObenAus.MenuElement = False
        Me.btnMnuObenAus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMnuObenAus.Name = "btnMnuObenAus"
        Me.btnMnuObenAus.Opacity = 100
        Me.btnMnuObenAus.OpacityOnChecked = 100
        Me.btnMnuObenAus.OpacityOnMouseMove = 100
        Me.btnMnuObenAus.PressButton = False
        Me.btnMnuObenAus.PressButtonDelayFirstEvent = True
        Me.btnMnuObenAus.PressButtonIntervall = 100
        Me.btnMnuObenAus.RadioButton = False
        Me.btnMnuObenAus.RadioButtonKennung = ""
        Me.btnMnuObenAus.StandardBlendMode = True
        Me.btnMnuObenAus.StandardBorderSize = True
        Me.btnMnuObenAus.StandardBorderWidth3D = True
        Me.btnMnuObenAus.StandardCornerRoundness = True
        Me.btnMnuObenAus.StandardForeColor = True
        Me.btnMnuObenAus.StandardIlluminationAngle = True
        Me.btnMnuObenAus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMnuObenAus, resources.GetString("btnMnuObenAus.ToolTip"))
        Me.btnMnuObenAus.UseVisualStyleBackColor = True
        '
        'btnNavionics
        '
        Me.btnNavionics.AccessibleDescription = Nothing
        Me.btnNavionics.AccessibleName = Nothing
        Me.btnNavionics.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnNavionics.AlwaysDisabled = True
        resources.ApplyResources(Me.btnNavionics, "btnNavionics")
        Me.btnNavionics.BackgroundImage = Nothing
        Me.btnNavionics.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnNavionics.BorderColor = System.Drawing.Color.LightGray
        Me.btnNavionics.BorderWidth3D = 4
        Me.btnNavionics.CheckButton = True
        Me.btnNavionics.Checked = False
        Me.btnNavionics.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnNavionics.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNavionics.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNavionics.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnNavionics.CornerRoundness = 100
        Me.btnNavionics.FaktorHeight = 1.0!
        Me.btnNavionics.FaktorWidth = 1.0!
        Me.btnNavionics.ForeColor = System.Drawing.Color.Navy
        Me.btnNavionics.IlluminationAngle = 90
        Me.btnNavionics.Image = My.Resources.Resources.navionics
        Me.btnNavionics.ImageChecked = Nothing
        Me.btnNavionics.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnNavionics.InverseColors = False
        Me.btnNavionics.LocationX = 0.0!
        Me.btnNavionics.LocationY = 2.0!
        Me.btnNavionics.MenuBereich = BelneNix.DKConst.enumMenuBereich.Track_HSVCH
        Me.btnNavionics.MenuElement = False
        Me.btnNavionics.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnNavionics.Name = "btnNavionics"
        Me.btnNavionics.Opacity = 100
        Me.btnNavionics.OpacityOnChecked = 100
        Me.btnNavionics.OpacityOnMouseMove = 100
        Me.btnNavionics.PressButton = False
        Me.btnNavionics.PressButtonDelayFirstEvent = True
        Me.btnNavionics.PressButtonIntervall = 100
        Me.btnNavionics.RadioButton = False
        Me.btnNavionics.RadioButtonKennung = ""
        Me.btnNavionics.StandardBlendMode = True
        Me.btnNavionics.StandardBorderSize = True
        Me.btnNavionics.StandardBorderWidth3D = True
        Me.btnNavionics.StandardCornerRoundness = True
        Me.btnNavionics.StandardForeColor = True
        Me.btnNavionics.StandardIlluminationAngle = True
        Me.btnNavionics.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnNavionics, resources.GetString("btnNavionics.ToolTip"))
        Me.btnNavionics.UseVisualStyleBackColor = True
        '
        'panMoveKP_NavData
        '
        Me.panMoveKP_NavData.AccessibleDescription = Nothing
        Me.panMoveKP_NavData.AccessibleName = Nothing
        resources.ApplyResources(Me.panMoveKP_NavData, "panMoveKP_NavData")
        Me.panMoveKP_NavData.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panMoveKP_NavData.BackgroundImage = Nothing
        Me.panMoveKP_NavData.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panMoveKP_NavData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMoveKP_NavData.BorderWidth = 3
        Me.panMoveKP_NavData.CloseBox = True
        Me.panMoveKP_NavData.Controls.Add(Me.UcKP_NavData)
        Me.panMoveKP_NavData.Fix = False
        Me.panMoveKP_NavData.FixBox = False
        Me.panMoveKP_NavData.Font = Nothing
        Me.panMoveKP_NavData.IgnoreZoom = False
        Me.panMoveKP_NavData.Image = Nothing
        Me.panMoveKP_NavData.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMoveKP_NavData.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMoveKP_NavData.Minimize = False
        Me.panMoveKP_NavData.MinimizeAlways = False
        Me.panMoveKP_NavData.MinMaxBox = True
        Me.panMoveKP_NavData.Moveable = True
        Me.panMoveKP_NavData.Name = "panMoveKP_NavData"
        Me.panMoveKP_NavData.StandardZoom = 1.0!
        Me.panMoveKP_NavData.TitelBar = True
        Me.ToolTip_DK1.SetToolTip(Me.panMoveKP_NavData, resources.GetString("panMoveKP_NavData.ToolTip"))
        Me.panMoveKP_NavData.Zoom = 1.0!
        Me.panMoveKP_NavData.ZoomMax = 3.0!
        Me.panMoveKP_NavData.ZoomMin = 1.0!
        Me.panMoveKP_NavData.ZoomMinusBox = False
        Me.panMoveKP_NavData.ZoomPlusBox = False
        Me.panMoveKP_NavData.ZoomStep = 0.2!
        '
        'UcKP_NavData
        '
        Me.UcKP_NavData.AccessibleDescription = Nothing
        Me.UcKP_NavData.AccessibleName = Nothing
        resources.ApplyResources(Me.UcKP_NavData, "UcKP_NavData")
        Me.UcKP_NavData.BackgroundImage = Nothing
        Me.UcKP_NavData.Font = Nothing
        Me.UcKP_NavData.Name = "UcKP_NavData"
        Me.ToolTip_DK1.SetToolTip(Me.UcKP_NavData, resources.GetString("UcKP_NavData.ToolTip"))
        '
        'panFilm
        '
        Me.panFilm.AccessibleDescription = Nothing
        Me.panFilm.AccessibleName = Nothing
        resources.ApplyResources(Me.panFilm, "panFilm")
        Me.panFilm.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panFilm.BackgroundImage = Nothing
        Me.panFilm.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panFilm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFilm.BorderWidth = 3
        Me.panFilm.Controls.Add(Me.btnFilm_TagBack)
        Me.panFilm.Controls.Add(Me.btnFilm_TagNext)
        Me.panFilm.Controls.Add(Me.lblTrack_Datum)
        Me.panFilm.Controls.Add(Me.btnFilmStop)
        Me.panFilm.Controls.Add(Me.btnFilmStart)
        Me.panFilm.Controls.Add(Me.hscTrackPosition)
        Me.panFilm.Controls.Add(Me.lblTrack_Uhrzeit)
        Me.panFilm.Controls.Add(Me.tbFilmSpeed)
        Me.panFilm.Font = Nothing
        Me.panFilm.Image = Nothing
        Me.panFilm.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panFilm.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panFilm.Name = "panFilm"
        Me.ToolTip_DK1.SetToolTip(Me.panFilm, resources.GetString("panFilm.ToolTip"))
        Me.panFilm.Typ = BelneNix.PanelMenu_DK.enumTyp.Rechteckig
        '
        'btnFilm_TagBack
        '
        Me.btnFilm_TagBack.AccessibleDescription = Nothing
        Me.btnFilm_TagBack.AccessibleName = Nothing
        Me.btnFilm_TagBack.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnFilm_TagBack.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFilm_TagBack, "btnFilm_TagBack")
        Me.btnFilm_TagBack.BackgroundImage = Nothing
        Me.btnFilm_TagBack.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnFilm_TagBack.BorderColor = System.Drawing.Color.LightGray
        Me.btnFilm_TagBack.BorderWidth3D = 4
        Me.btnFilm_TagBack.CheckButton = False
        Me.btnFilm_TagBack.Checked = False
        Me.btnFilm_TagBack.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFilm_TagBack.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFilm_TagBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFilm_TagBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFilm_TagBack.CornerRoundness = 100
        Me.btnFilm_TagBack.FaktorHeight = 0.7!
        Me.btnFilm_TagBack.FaktorWidth = 0.7!
        Me.btnFilm_TagBack.ForeColor = System.Drawing.Color.Navy
        Me.btnFilm_TagBack.IlluminationAngle = 90
        Me.btnFilm_TagBack.Image = Nothing
        Me.btnFilm_TagBack.ImageChecked = Nothing
        Me.btnFilm_TagBack.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFilm_TagBack.InverseColors = False
        Me.btnFilm_TagBack.LocationX = 2.1!
        Me.btnFilm_TagBack.LocationY = 0.0!
        Me.btnFilm_TagBack.MenuBereich = BelneNix.DKConst.enumMenuBereich.Track
        Me.btnFilm_TagBack.MenuElement = False
        Me.btnFilm_TagBack.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFilm_TagBack.Name = "btnFilm_TagBack"
        Me.btnFilm_TagBack.Opacity = 100
        Me.btnFilm_TagBack.OpacityOnChecked = 100
        Me.btnFilm_TagBack.OpacityOnMouseMove = 100
        Me.btnFilm_TagBack.PressButton = False
        Me.btnFilm_TagBack.PressButtonDelayFirstEvent = True
        Me.btnFilm_TagBack.PressButtonIntervall = 100
        Me.btnFilm_TagBack.RadioButton = False
        Me.btnFilm_TagBack.RadioButtonKennung = ""
        Me.btnFilm_TagBack.StandardBlendMode = True
        Me.btnFilm_TagBack.StandardBorderSize = True
        Me.btnFilm_TagBack.StandardBorderWidth3D = True
        Me.btnFilm_TagBack.StandardCornerRoundness = True
        Me.btnFilm_TagBack.StandardForeColor = True
        Me.btnFilm_TagBack.StandardIlluminationAngle = True
        Me.btnFilm_TagBack.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnFilm_TagBack, resources.GetString("btnFilm_TagBack.ToolTip"))
        Me.btnFilm_TagBack.UseVisualStyleBackColor = True
        '
        'btnFilm_TagNext
        '
        Me.btnFilm_TagNext.AccessibleDescription = Nothing
        Me.btnFilm_TagNext.AccessibleName = Nothing
        Me.btnFilm_TagNext.Aktion = BelneNix.DKConst.enumProgrammState.none
        Me.btnFilm_TagNext.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFilm_TagNext, "btnFilm_TagNext")
        Me.btnFilm_TagNext.BackgroundImage = Nothing
        Me.btnFilm_TagNext.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Solid
        Me.btnFilm_TagNext.BorderColor = System.Drawing.Color.LightGray
        Me.btnFilm_TagNext.BorderWidth3D = 4
        Me.btnFilm_TagNext.CheckButton = False
        Me.btnFilm_TagNext.Checked = False
        Me.btnFilm_TagNext.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFilm_TagNext.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFilm_TagNext.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFilm_TagNext.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFilm_TagNext.CornerRoundness = 100
        Me.btnFilm_TagNext.FaktorHeight = 0.7!
        Me.btnFilm_TagNext.FaktorWidth = 0.7!
        Me.btnFilm_TagNext.ForeColor = System.Drawing.Color.Navy
        Me.btnFilm_TagNext.IlluminationAngle = 90
        Me.btnFilm_TagNext.Image = Nothing
        Me.btnFilm_TagNext.ImageChecked = Nothing
        Me.btnFilm_TagNext.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFilm_TagNext.InverseColors = False
        Me.btnFilm_TagNext.LocationX = 0.0!
        Me.btnFilm_TagNext.LocationY = 0.0!
        Me.btnFilm_TagNext.MenuBereich = BelneNix.DKConst.enumMenuBereich.Track_HSVCH
        Me.btnFilm_TagNext.MenuElement = False
        Me.btnFilm_TagNext.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFilm_TagNext.Name = "btnFilm_TagNext"
        Me.btnFilm_TagNext.Opacity = 100
        Me.btnFilm_TagNext.OpacityOnChecked = 100
        Me.btnFilm_TagNext.OpacityOnMouseMove = 100
        Me.btnFilm_TagNext.PressButton = False
        Me.btnFilm_TagNext.PressButtonDelayFirstEvent = True
        Me.btnFilm_TagNext.PressButtonIntervall = 100
        Me.btnFilm_TagNext.RadioButton = False
        Me.btnFilm_TagNext.RadioButtonKennung = ""
        Me.btnFilm_TagNext.StandardBlendMode = True
        Me.btnFilm_TagNext.StandardBorderSize = True
        Me.btnFilm_TagNext.StandardBorderWidth3D = True
        Me.btnFilm_TagNext.StandardCornerRoundness = True
        Me.btnFilm_TagNext.StandardForeColor = True
        Me.btnFilm_TagNext.StandardIlluminationAngle = True
        Me.btnFilm_TagNext.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnFilm_TagNext, resources.GetString("btnFilm_TagNext.ToolTip"))
        Me.btnFilm_TagNext.UseVisualStyleBackColor = True
        '
        'lblTrack_Datum
        '
        Me.lblTrack_Datum.AccessibleDescription = Nothing
        Me.lblTrack_Datum.AccessibleName = Nothing
        Me.lblTrack_Datum.Aktion = BelneNix.DKConst.enumProgrammState.none
        resources.ApplyResources(Me.lblTrack_Datum, "lblTrack_Datum")
        Me.lblTrack_Datum.BackColor = System.Drawing.Color.Transparent

    End Sub

End Class
