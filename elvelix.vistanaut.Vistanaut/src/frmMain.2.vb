Imports TEAM_RegCore.CompressedRegistry
Imports TeamControls_V2
Imports TeamKernel
Imports BelneNix
Imports BelneNix.DKConst
Imports System.Text
Imports TeamControls_V2.ControlPaint
Partial Public Class frmMain
    Inherits BelneNix.Form_DK

#Region "Vom Designer gestartete Routinen"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()


        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'BtnMOB
        '
        Me.BtnMOB.StandardBorderSize = True
        Me.BtnMOB.StandardBorderWidth3D = True
        Me.BtnMOB.StandardCornerRoundness = True
        Me.BtnMOB.StandardForeColor = True
        Me.BtnMOB.StandardIlluminationAngle = True
        Me.BtnMOB.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.BtnMOB, resources.GetString("BtnMOB.ToolTip"))
        Me.BtnMOB.UseVisualStyleBackColor = True
        '
        'btnVollbild
        '
        Me.btnVollbild.AccessibleDescription = Nothing
        Me.btnVollbild.AccessibleName = Nothing
        Me.btnVollbild.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnVollbild.AlwaysDisabled = False
        resources.ApplyResources(Me.btnVollbild, "btnVollbild")
        Me.btnVollbild.BackgroundImage = Nothing
        Me.btnVollbild.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnVollbild.BorderColor = System.Drawing.Color.LightGray
        Me.btnVollbild.BorderWidth3D = 4
        Me.btnVollbild.CheckButton = True
        Me.btnVollbild.Checked = False
        Me.btnVollbild.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnVollbild.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnVollbild.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnVollbild.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnVollbild.CornerRoundness = 100
        Me.btnVollbild.FaktorHeight = 1.0!
        Me.btnVollbild.FaktorWidth = 1.0!
        Me.btnVollbild.ForeColor = System.Drawing.Color.Navy
        Me.btnVollbild.IlluminationAngle = 90
        Me.btnVollbild.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Vollbild
        Me.btnVollbild.ImageChecked = Nothing
        Me.btnVollbild.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnVollbild.InverseColors = False
        Me.btnVollbild.LocationX = 1.0!
        Me.btnVollbild.LocationY = 0!
        Me.btnVollbild.MenuBereich = BelneNix.DKConst.enumMenuBereich.VuegUNTEN
        Me.btnVollbild.MenuElement = False
        Me.btnVollbild.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnVollbild.Name = "btnVollbild"
        Me.btnVollbild.Opacity = 100
        Me.btnVollbild.OpacityOnChecked = 100
        Me.btnVollbild.OpacityOnMouseMove = 100
        Me.btnVollbild.PressButton = False
        Me.btnVollbild.PressButtonDelayFirstEvent = True
        Me.btnVollbild.PressButtonIntervall = 100
        Me.btnVollbild.RadioButton = False
        Me.btnVollbild.RadioButtonKennung = ""
        Me.btnVollbild.StandardBlendMode = True
        Me.btnVollbild.StandardBorderSize = True
        Me.btnVollbild.StandardBorderWidth3D = True
        Me.btnVollbild.StandardCornerRoundness = True
        Me.btnVollbild.StandardForeColor = True
        Me.btnVollbild.StandardIlluminationAngle = True
        Me.btnVollbild.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnVollbild, resources.GetString("btnVollbild.ToolTip"))
        Me.btnVollbild.UseVisualStyleBackColor = True
        '
        'btnKoppel_VuegMM
        '
        Me.btnKoppel_VuegMM.AccessibleDescription = Nothing
        Me.btnKoppel_VuegMM.AccessibleName = Nothing
        Me.btnKoppel_VuegMM.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_VuegMM.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_VuegMM, "btnKoppel_VuegMM")
        Me.btnKoppel_VuegMM.BackgroundImage = Nothing
        Me.btnKoppel_VuegMM.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_VuegMM.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_VuegMM.BorderWidth3D = 4
        Me.btnKoppel_VuegMM.CheckButton = False
        Me.btnKoppel_VuegMM.Checked = False
        Me.btnKoppel_VuegMM.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_VuegMM.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegMM.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegMM.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_VuegMM.CornerRoundness = 100
        Me.btnKoppel_VuegMM.FaktorHeight = 1.0!
        Me.btnKoppel_VuegMM.FaktorWidth = 1.0!
        Me.btnKoppel_VuegMM.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_VuegMM.IlluminationAngle = 90
        Me.btnKoppel_VuegMM.Image = Nothing
        Me.btnKoppel_VuegMM.ImageChecked = Nothing
        Me.btnKoppel_VuegMM.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_VuegMM.InverseColors = False
        Me.btnKoppel_VuegMM.LocationX = 0!
        Me.btnKoppel_VuegMM.LocationY = 1.0!
        Me.btnKoppel_VuegMM.MenuBereich = BelneNix.DKConst.enumMenuBereich.KartePosition
        Me.btnKoppel_VuegMM.MenuElement = False
        Me.btnKoppel_VuegMM.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_VuegMM.Name = "btnKoppel_VuegMM"
        Me.btnKoppel_VuegMM.Opacity = 100
        Me.btnKoppel_VuegMM.OpacityOnChecked = 100
        Me.btnKoppel_VuegMM.OpacityOnMouseMove = 100
        Me.btnKoppel_VuegMM.PressButton = True
        Me.btnKoppel_VuegMM.PressButtonDelayFirstEvent = True
        Me.btnKoppel_VuegMM.PressButtonIntervall = 100
        Me.btnKoppel_VuegMM.RadioButton = False
        Me.btnKoppel_VuegMM.RadioButtonKennung = ""
        Me.btnKoppel_VuegMM.StandardBlendMode = True
        Me.btnKoppel_VuegMM.StandardBorderSize = True
        Me.btnKoppel_VuegMM.StandardBorderWidth3D = True
        Me.btnKoppel_VuegMM.StandardCornerRoundness = True
        Me.btnKoppel_VuegMM.StandardForeColor = True
        Me.btnKoppel_VuegMM.StandardIlluminationAngle = True
        Me.btnKoppel_VuegMM.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_VuegMM, resources.GetString("btnKoppel_VuegMM.ToolTip"))
        Me.btnKoppel_VuegMM.UseVisualStyleBackColor = True
        '
        'btnMassstabPlus
        '
        Me.btnMassstabPlus.AccessibleDescription = Nothing
        Me.btnMassstabPlus.AccessibleName = Nothing
        Me.btnMassstabPlus.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnMassstabPlus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMassstabPlus, "btnMassstabPlus")
        Me.btnMassstabPlus.BackgroundImage = Nothing
        Me.btnMassstabPlus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnMassstabPlus.BorderColor = System.Drawing.Color.LightGray
        Me.btnMassstabPlus.BorderWidth3D = 4
        Me.btnMassstabPlus.CheckButton = False
        Me.btnMassstabPlus.Checked = False
        Me.btnMassstabPlus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMassstabPlus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMassstabPlus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMassstabPlus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMassstabPlus.CornerRoundness = 100
        Me.btnMassstabPlus.FaktorHeight = 1.0!
        Me.btnMassstabPlus.FaktorWidth = 2.0!
        Me.btnMassstabPlus.ForeColor = System.Drawing.Color.Navy
        Me.btnMassstabPlus.IlluminationAngle = 90
        Me.btnMassstabPlus.Image = Nothing
        Me.btnMassstabPlus.ImageChecked = Nothing
        Me.btnMassstabPlus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMassstabPlus.InverseColors = False
        Me.btnMassstabPlus.LocationX = 1.0!
        Me.btnMassstabPlus.LocationY = 0!
        Me.btnMassstabPlus.MenuBereich = BelneNix.DKConst.enumMenuBereich.MASSBALKEN
        Me.btnMassstabPlus.MenuElement = False
        Me.btnMassstabPlus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMassstabPlus.Name = "btnMassstabPlus"
        Me.btnMassstabPlus.Opacity = 100
        Me.btnMassstabPlus.OpacityOnChecked = 100
        Me.btnMassstabPlus.OpacityOnMouseMove = 100
        Me.btnMassstabPlus.PressButton = False
        Me.btnMassstabPlus.PressButtonDelayFirstEvent = True
        Me.btnMassstabPlus.PressButtonIntervall = 100
        Me.btnMassstabPlus.RadioButton = False
        Me.btnMassstabPlus.RadioButtonKennung = ""
        Me.btnMassstabPlus.StandardBlendMode = True
        Me.btnMassstabPlus.StandardBorderSize = True
        Me.btnMassstabPlus.StandardBorderWidth3D = True
        Me.btnMassstabPlus.StandardCornerRoundness = True
        Me.btnMassstabPlus.StandardForeColor = True
        Me.btnMassstabPlus.StandardIlluminationAngle = True
        Me.btnMassstabPlus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMassstabPlus, resources.GetString("btnMassstabPlus.ToolTip"))
        Me.btnMassstabPlus.UseVisualStyleBackColor = True
        '
        'btnKoppel_KuegM
        '
        Me.btnKoppel_KuegM.AccessibleDescription = Nothing
        Me.btnKoppel_KuegM.AccessibleName = Nothing
        Me.btnKoppel_KuegM.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_KuegM.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_KuegM, "btnKoppel_KuegM")
        Me.btnKoppel_KuegM.BackgroundImage = Nothing
        Me.btnKoppel_KuegM.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_KuegM.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_KuegM.BorderWidth3D = 4
        Me.btnKoppel_KuegM.CheckButton = False
        Me.btnKoppel_KuegM.Checked = False
        Me.btnKoppel_KuegM.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_KuegM.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegM.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegM.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_KuegM.CornerRoundness = 100
        Me.btnKoppel_KuegM.FaktorHeight = 1.0!
        Me.btnKoppel_KuegM.FaktorWidth = 1.0!
        Me.btnKoppel_KuegM.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_KuegM.IlluminationAngle = 90
        Me.btnKoppel_KuegM.Image = Nothing
        Me.btnKoppel_KuegM.ImageChecked = Nothing
        Me.btnKoppel_KuegM.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_KuegM.InverseColors = False
        Me.btnKoppel_KuegM.LocationX = 1.0!
        Me.btnKoppel_KuegM.LocationY = 0!
        Me.btnKoppel_KuegM.MenuBereich = BelneNix.DKConst.enumMenuBereich.KartePosition
        Me.btnKoppel_KuegM.MenuElement = False
        Me.btnKoppel_KuegM.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_KuegM.Name = "btnKoppel_KuegM"
        Me.btnKoppel_KuegM.Opacity = 100
        Me.btnKoppel_KuegM.OpacityOnChecked = 100
        Me.btnKoppel_KuegM.OpacityOnMouseMove = 100
        Me.btnKoppel_KuegM.PressButton = True
        Me.btnKoppel_KuegM.PressButtonDelayFirstEvent = True
        Me.btnKoppel_KuegM.PressButtonIntervall = 100
        Me.btnKoppel_KuegM.RadioButton = False
        Me.btnKoppel_KuegM.RadioButtonKennung = ""
        Me.btnKoppel_KuegM.StandardBlendMode = True
        Me.btnKoppel_KuegM.StandardBorderSize = True
        Me.btnKoppel_KuegM.StandardBorderWidth3D = True
        Me.btnKoppel_KuegM.StandardCornerRoundness = True
        Me.btnKoppel_KuegM.StandardForeColor = True
        Me.btnKoppel_KuegM.StandardIlluminationAngle = True
        Me.btnKoppel_KuegM.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_KuegM, resources.GetString("btnKoppel_KuegM.ToolTip"))
        Me.btnKoppel_KuegM.UseVisualStyleBackColor = True
        '
        'btnStandby
        '
        Me.btnStandby.AccessibleDescription = Nothing
        Me.btnStandby.AccessibleName = Nothing
        Me.btnStandby.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnStandby.AlwaysDisabled = False
        resources.ApplyResources(Me.btnStandby, "btnStandby")
        Me.btnStandby.BackgroundImage = Nothing
        Me.btnStandby.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnStandby.BorderColor = System.Drawing.Color.LightGray
        Me.btnStandby.BorderWidth3D = 4
        Me.btnStandby.CheckButton = False
        Me.btnStandby.Checked = False
        Me.btnStandby.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnStandby.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStandby.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStandby.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnStandby.CornerRoundness = 100
        Me.btnStandby.FaktorHeight = 1.0!
        Me.btnStandby.FaktorWidth = 1.0!
        Me.btnStandby.ForeColor = System.Drawing.Color.Navy
        Me.btnStandby.IlluminationAngle = 90
        Me.btnStandby.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.StandBy
        Me.btnStandby.ImageChecked = Nothing
        Me.btnStandby.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnStandby.InverseColors = False
        Me.btnStandby.LocationX = 2.0!
        Me.btnStandby.LocationY = 0!
        Me.btnStandby.MenuBereich = BelneNix.DKConst.enumMenuBereich.VuegUNTEN
        Me.btnStandby.MenuElement = False
        Me.btnStandby.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnStandby.Name = "btnStandby"
        Me.btnStandby.Opacity = 100
        Me.btnStandby.OpacityOnChecked = 100
        Me.btnStandby.OpacityOnMouseMove = 100
        Me.btnStandby.PressButton = False
        Me.btnStandby.PressButtonDelayFirstEvent = True
        Me.btnStandby.PressButtonIntervall = 100
        Me.btnStandby.RadioButton = False
        Me.btnStandby.RadioButtonKennung = ""
        Me.btnStandby.StandardBlendMode = True
        Me.btnStandby.StandardBorderSize = True
        Me.btnStandby.StandardBorderWidth3D = True
        Me.btnStandby.StandardCornerRoundness = True
        Me.btnStandby.StandardForeColor = True
        Me.btnStandby.StandardIlluminationAngle = True
        Me.btnStandby.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnStandby, resources.GetString("btnStandby.ToolTip"))
        Me.btnStandby.UseVisualStyleBackColor = True
        '
        'btnKoppel_VuegM
        '
        Me.btnKoppel_VuegM.AccessibleDescription = Nothing
        Me.btnKoppel_VuegM.AccessibleName = Nothing
        Me.btnKoppel_VuegM.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_VuegM.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_VuegM, "btnKoppel_VuegM")
        Me.btnKoppel_VuegM.BackgroundImage = Nothing
        Me.btnKoppel_VuegM.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_VuegM.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_VuegM.BorderWidth3D = 4
        Me.btnKoppel_VuegM.CheckButton = False
        Me.btnKoppel_VuegM.Checked = False
        Me.btnKoppel_VuegM.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_VuegM.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegM.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegM.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_VuegM.CornerRoundness = 100
        Me.btnKoppel_VuegM.FaktorHeight = 1.0!
        Me.btnKoppel_VuegM.FaktorWidth = 1.0!
        Me.btnKoppel_VuegM.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_VuegM.IlluminationAngle = 90
        Me.btnKoppel_VuegM.Image = Nothing
        Me.btnKoppel_VuegM.ImageChecked = Nothing
        Me.btnKoppel_VuegM.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_VuegM.InverseColors = False
        Me.btnKoppel_VuegM.LocationX = 1.0!
        Me.btnKoppel_VuegM.LocationY = 1.0!
        Me.btnKoppel_VuegM.MenuBereich = BelneNix.DKConst.enumMenuBereich.KartePosition
        Me.btnKoppel_VuegM.MenuElement = False
        Me.btnKoppel_VuegM.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_VuegM.Name = "btnKoppel_VuegM"
        Me.btnKoppel_VuegM.Opacity = 100
        Me.btnKoppel_VuegM.OpacityOnChecked = 100
        Me.btnKoppel_VuegM.OpacityOnMouseMove = 100
        Me.btnKoppel_VuegM.PressButton = True
        Me.btnKoppel_VuegM.PressButtonDelayFirstEvent = True
        Me.btnKoppel_VuegM.PressButtonIntervall = 100
        Me.btnKoppel_VuegM.RadioButton = False
        Me.btnKoppel_VuegM.RadioButtonKennung = ""
        Me.btnKoppel_VuegM.StandardBlendMode = True
        Me.btnKoppel_VuegM.StandardBorderSize = True
        Me.btnKoppel_VuegM.StandardBorderWidth3D = True
        Me.btnKoppel_VuegM.StandardCornerRoundness = True
        Me.btnKoppel_VuegM.StandardForeColor = True
        Me.btnKoppel_VuegM.StandardIlluminationAngle = True
        Me.btnKoppel_VuegM.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_VuegM, resources.GetString("btnKoppel_VuegM.ToolTip"))
        Me.btnKoppel_VuegM.UseVisualStyleBackColor = True
        '
        'btnKoppel_KuegP
        '
        Me.btnKoppel_KuegP.AccessibleDescription = Nothing
        Me.btnKoppel_KuegP.AccessibleName = Nothing
        Me.btnKoppel_KuegP.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_KuegP.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_KuegP, "btnKoppel_KuegP")
        Me.btnKoppel_KuegP.BackgroundImage = Nothing
        Me.btnKoppel_KuegP.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_KuegP.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_KuegP.BorderWidth3D = 4
        Me.btnKoppel_KuegP.CheckButton = False
        Me.btnKoppel_KuegP.Checked = False
        Me.btnKoppel_KuegP.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_KuegP.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegP.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegP.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_KuegP.CornerRoundness = 100
        Me.btnKoppel_KuegP.FaktorHeight = 1.0!
        Me.btnKoppel_KuegP.FaktorWidth = 1.0!
        Me.btnKoppel_KuegP.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_KuegP.IlluminationAngle = 90
        Me.btnKoppel_KuegP.Image = Nothing
        Me.btnKoppel_KuegP.ImageChecked = Nothing
        Me.btnKoppel_KuegP.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_KuegP.InverseColors = False
        Me.btnKoppel_KuegP.LocationX = 1.0!
        Me.btnKoppel_KuegP.LocationY = 0!
        Me.btnKoppel_KuegP.MenuBereich = BelneNix.DKConst.enumMenuBereich.VuegUNTEN
        Me.btnKoppel_KuegP.MenuElement = False
        Me.btnKoppel_KuegP.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_KuegP.Name = "btnKoppel_KuegP"
        Me.btnKoppel_KuegP.Opacity = 100
        Me.btnKoppel_KuegP.OpacityOnChecked = 100
        Me.btnKoppel_KuegP.OpacityOnMouseMove = 100
        Me.btnKoppel_KuegP.PressButton = True
        Me.btnKoppel_KuegP.PressButtonDelayFirstEvent = True
        Me.btnKoppel_KuegP.PressButtonIntervall = 100
        Me.btnKoppel_KuegP.RadioButton = False
        Me.btnKoppel_KuegP.RadioButtonKennung = ""
        Me.btnKoppel_KuegP.StandardBlendMode = True
        Me.btnKoppel_KuegP.StandardBorderSize = True
        Me.btnKoppel_KuegP.StandardBorderWidth3D = True
        Me.btnKoppel_KuegP.StandardCornerRoundness = True
        Me.btnKoppel_KuegP.StandardForeColor = True
        Me.btnKoppel_KuegP.StandardIlluminationAngle = True
        Me.btnKoppel_KuegP.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_KuegP, resources.GetString("btnKoppel_KuegP.ToolTip"))
        Me.btnKoppel_KuegP.UseVisualStyleBackColor = True
        '
        'btnKoppel_VuegP
        '
        Me.btnKoppel_VuegP.AccessibleDescription = Nothing
        Me.btnKoppel_VuegP.AccessibleName = Nothing
        Me.btnKoppel_VuegP.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_VuegP.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_VuegP, "btnKoppel_VuegP")
        Me.btnKoppel_VuegP.BackgroundImage = Nothing
        Me.btnKoppel_VuegP.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_VuegP.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_VuegP.BorderWidth3D = 4
        Me.btnKoppel_VuegP.CheckButton = False
        Me.btnKoppel_VuegP.Checked = False
        Me.btnKoppel_VuegP.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_VuegP.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegP.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegP.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_VuegP.CornerRoundness = 100
        Me.btnKoppel_VuegP.FaktorHeight = 1.0!
        Me.btnKoppel_VuegP.FaktorWidth = 1.0!
        Me.btnKoppel_VuegP.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_VuegP.IlluminationAngle = 90
        Me.btnKoppel_VuegP.Image = Nothing
        Me.btnKoppel_VuegP.ImageChecked = Nothing
        Me.btnKoppel_VuegP.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_VuegP.InverseColors = False
        Me.btnKoppel_VuegP.LocationX = 1.0!
        Me.btnKoppel_VuegP.LocationY = 1.0!
        Me.btnKoppel_VuegP.MenuBereich = BelneNix.DKConst.enumMenuBereich.VuegUNTEN
        Me.btnKoppel_VuegP.MenuElement = False
        Me.btnKoppel_VuegP.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_VuegP.Name = "btnKoppel_VuegP"
        Me.btnKoppel_VuegP.Opacity = 100
        Me.btnKoppel_VuegP.OpacityOnChecked = 100
        Me.btnKoppel_VuegP.OpacityOnMouseMove = 100
        Me.btnKoppel_VuegP.PressButton = True
        Me.btnKoppel_VuegP.PressButtonDelayFirstEvent = True
        Me.btnKoppel_VuegP.PressButtonIntervall = 100
        Me.btnKoppel_VuegP.RadioButton = False
        Me.btnKoppel_VuegP.RadioButtonKennung = ""
        Me.btnKoppel_VuegP.StandardBlendMode = True
        Me.btnKoppel_VuegP.StandardBorderSize = True
        Me.btnKoppel_VuegP.StandardBorderWidth3D = True
        Me.btnKoppel_VuegP.StandardCornerRoundness = True
        Me.btnKoppel_VuegP.StandardForeColor = True
        Me.btnKoppel_VuegP.StandardIlluminationAngle = True
        Me.btnKoppel_VuegP.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_VuegP, resources.GetString("btnKoppel_VuegP.ToolTip"))
        Me.btnKoppel_VuegP.UseVisualStyleBackColor = True
        '
        'btnMassstabAkt
        '
        Me.btnMassstabAkt.AccessibleDescription = Nothing
        Me.btnMassstabAkt.AccessibleName = Nothing
        Me.btnMassstabAkt.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnMassstabAkt.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMassstabAkt, "btnMassstabAkt")
        Me.btnMassstabAkt.BackgroundImage = Nothing
        Me.btnMassstabAkt.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnMassstabAkt.BorderColor = System.Drawing.Color.LightGray
        Me.btnMassstabAkt.BorderWidth3D = 4
        Me.btnMassstabAkt.CheckButton = False
        Me.btnMassstabAkt.Checked = False
        Me.btnMassstabAkt.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMassstabAkt.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMassstabAkt.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMassstabAkt.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMassstabAkt.CornerRoundness = 100
        Me.btnMassstabAkt.FaktorHeight = 1.0!
        Me.btnMassstabAkt.FaktorWidth = 2.0!
        Me.btnMassstabAkt.ForeColor = System.Drawing.Color.Navy
        Me.btnMassstabAkt.IlluminationAngle = 90
        Me.btnMassstabAkt.Image = Nothing
        Me.btnMassstabAkt.ImageChecked = Nothing
        Me.btnMassstabAkt.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMassstabAkt.InverseColors = False
        Me.btnMassstabAkt.LocationX = 3.0!
        Me.btnMassstabAkt.LocationY = 0!
        Me.btnMassstabAkt.MenuBereich = BelneNix.DKConst.enumMenuBereich.MASSBALKEN
        Me.btnMassstabAkt.MenuElement = False
        Me.btnMassstabAkt.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMassstabAkt.Name = "btnMassstabAkt"
        Me.btnMassstabAkt.Opacity = 100
        Me.btnMassstabAkt.OpacityOnChecked = 100
        Me.btnMassstabAkt.OpacityOnMouseMove = 100
        Me.btnMassstabAkt.PressButton = False
        Me.btnMassstabAkt.PressButtonDelayFirstEvent = True
        Me.btnMassstabAkt.PressButtonIntervall = 100
        Me.btnMassstabAkt.RadioButton = False
        Me.btnMassstabAkt.RadioButtonKennung = ""
        Me.btnMassstabAkt.StandardBlendMode = True
        Me.btnMassstabAkt.StandardBorderSize = True
        Me.btnMassstabAkt.StandardBorderWidth3D = True
        Me.btnMassstabAkt.StandardCornerRoundness = True
        Me.btnMassstabAkt.StandardForeColor = False
        Me.btnMassstabAkt.StandardIlluminationAngle = True
        Me.btnMassstabAkt.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMassstabAkt, resources.GetString("btnMassstabAkt.ToolTip"))
        Me.btnMassstabAkt.UseVisualStyleBackColor = True
        '
        'btnKoppel_KuegPP
        '
        Me.btnKoppel_KuegPP.AccessibleDescription = Nothing
        Me.btnKoppel_KuegPP.AccessibleName = Nothing
        Me.btnKoppel_KuegPP.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_KuegPP.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_KuegPP, "btnKoppel_KuegPP")
        Me.btnKoppel_KuegPP.BackgroundImage = Nothing
        Me.btnKoppel_KuegPP.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_KuegPP.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_KuegPP.BorderWidth3D = 4
        Me.btnKoppel_KuegPP.CheckButton = False
        Me.btnKoppel_KuegPP.Checked = False
        Me.btnKoppel_KuegPP.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_KuegPP.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegPP.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegPP.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_KuegPP.CornerRoundness = 100
        Me.btnKoppel_KuegPP.FaktorHeight = 1.0!
        Me.btnKoppel_KuegPP.FaktorWidth = 1.0!
        Me.btnKoppel_KuegPP.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_KuegPP.IlluminationAngle = 90
        Me.btnKoppel_KuegPP.Image = Nothing
        Me.btnKoppel_KuegPP.ImageChecked = Nothing
        Me.btnKoppel_KuegPP.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_KuegPP.InverseColors = False
        Me.btnKoppel_KuegPP.LocationX = 0!
        Me.btnKoppel_KuegPP.LocationY = 0!
        Me.btnKoppel_KuegPP.MenuBereich = BelneNix.DKConst.enumMenuBereich.VuegUNTEN
        Me.btnKoppel_KuegPP.MenuElement = False
        Me.btnKoppel_KuegPP.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_KuegPP.Name = "btnKoppel_KuegPP"
        Me.btnKoppel_KuegPP.Opacity = 100
        Me.btnKoppel_KuegPP.OpacityOnChecked = 100
        Me.btnKoppel_KuegPP.OpacityOnMouseMove = 100
        Me.btnKoppel_KuegPP.PressButton = True
        Me.btnKoppel_KuegPP.PressButtonDelayFirstEvent = True
        Me.btnKoppel_KuegPP.PressButtonIntervall = 100
        Me.btnKoppel_KuegPP.RadioButton = False
        Me.btnKoppel_KuegPP.RadioButtonKennung = ""
        Me.btnKoppel_KuegPP.StandardBlendMode = True
        Me.btnKoppel_KuegPP.StandardBorderSize = True
        Me.btnKoppel_KuegPP.StandardBorderWidth3D = True
        Me.btnKoppel_KuegPP.StandardCornerRoundness = True
        Me.btnKoppel_KuegPP.StandardForeColor = True
        Me.btnKoppel_KuegPP.StandardIlluminationAngle = True
        Me.btnKoppel_KuegPP.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_KuegPP, resources.GetString("btnKoppel_KuegPP.ToolTip"))
        Me.btnKoppel_KuegPP.UseVisualStyleBackColor = True
        '
        'btnKoppel_KuegMM
        '
        Me.btnKoppel_KuegMM.AccessibleDescription = Nothing
        Me.btnKoppel_KuegMM.AccessibleName = Nothing
        Me.btnKoppel_KuegMM.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_KuegMM.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_KuegMM, "btnKoppel_KuegMM")
        Me.btnKoppel_KuegMM.BackgroundImage = Nothing
        Me.btnKoppel_KuegMM.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_KuegMM.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_KuegMM.BorderWidth3D = 4
        Me.btnKoppel_KuegMM.CheckButton = False
        Me.btnKoppel_KuegMM.Checked = False
        Me.btnKoppel_KuegMM.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_KuegMM.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegMM.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_KuegMM.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_KuegMM.CornerRoundness = 100
        Me.btnKoppel_KuegMM.FaktorHeight = 1.0!
        Me.btnKoppel_KuegMM.FaktorWidth = 1.0!
        Me.btnKoppel_KuegMM.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_KuegMM.IlluminationAngle = 90
        Me.btnKoppel_KuegMM.Image = Nothing
        Me.btnKoppel_KuegMM.ImageChecked = Nothing
        Me.btnKoppel_KuegMM.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_KuegMM.InverseColors = False
        Me.btnKoppel_KuegMM.LocationX = 0!
        Me.btnKoppel_KuegMM.LocationY = 0!
        Me.btnKoppel_KuegMM.MenuBereich = BelneNix.DKConst.enumMenuBereich.KartePosition
        Me.btnKoppel_KuegMM.MenuElement = False
        Me.btnKoppel_KuegMM.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_KuegMM.Name = "btnKoppel_KuegMM"
        Me.btnKoppel_KuegMM.Opacity = 100
        Me.btnKoppel_KuegMM.OpacityOnChecked = 100
        Me.btnKoppel_KuegMM.OpacityOnMouseMove = 100
        Me.btnKoppel_KuegMM.PressButton = True
        Me.btnKoppel_KuegMM.PressButtonDelayFirstEvent = True
        Me.btnKoppel_KuegMM.PressButtonIntervall = 100
        Me.btnKoppel_KuegMM.RadioButton = False
        Me.btnKoppel_KuegMM.RadioButtonKennung = ""
        Me.btnKoppel_KuegMM.StandardBlendMode = True
        Me.btnKoppel_KuegMM.StandardBorderSize = True
        Me.btnKoppel_KuegMM.StandardBorderWidth3D = True
        Me.btnKoppel_KuegMM.StandardCornerRoundness = True
        Me.btnKoppel_KuegMM.StandardForeColor = True
        Me.btnKoppel_KuegMM.StandardIlluminationAngle = True
        Me.btnKoppel_KuegMM.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_KuegMM, resources.GetString("btnKoppel_KuegMM.ToolTip"))
        Me.btnKoppel_KuegMM.UseVisualStyleBackColor = True
        '
        'btnKoppel_VuegPP
        '
        Me.btnKoppel_VuegPP.AccessibleDescription = Nothing
        Me.btnKoppel_VuegPP.AccessibleName = Nothing
        Me.btnKoppel_VuegPP.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKoppel_VuegPP.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKoppel_VuegPP, "btnKoppel_VuegPP")
        Me.btnKoppel_VuegPP.BackgroundImage = Nothing
        Me.btnKoppel_VuegPP.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKoppel_VuegPP.BorderColor = System.Drawing.Color.LightGray
        Me.btnKoppel_VuegPP.BorderWidth3D = 4
        Me.btnKoppel_VuegPP.CheckButton = False
        Me.btnKoppel_VuegPP.Checked = False
        Me.btnKoppel_VuegPP.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKoppel_VuegPP.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegPP.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKoppel_VuegPP.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKoppel_VuegPP.CornerRoundness = 100
        Me.btnKoppel_VuegPP.FaktorHeight = 1.0!
        Me.btnKoppel_VuegPP.FaktorWidth = 1.0!
        Me.btnKoppel_VuegPP.ForeColor = System.Drawing.Color.Navy
        Me.btnKoppel_VuegPP.IlluminationAngle = 90
        Me.btnKoppel_VuegPP.Image = Nothing
        Me.btnKoppel_VuegPP.ImageChecked = Nothing
        Me.btnKoppel_VuegPP.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKoppel_VuegPP.InverseColors = False
        Me.btnKoppel_VuegPP.LocationX = 0!
        Me.btnKoppel_VuegPP.LocationY = 1.0!
        Me.btnKoppel_VuegPP.MenuBereich = BelneNix.DKConst.enumMenuBereich.VuegUNTEN
        Me.btnKoppel_VuegPP.MenuElement = False
        Me.btnKoppel_VuegPP.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKoppel_VuegPP.Name = "btnKoppel_VuegPP"
        Me.btnKoppel_VuegPP.Opacity = 100
        Me.btnKoppel_VuegPP.OpacityOnChecked = 100
        Me.btnKoppel_VuegPP.OpacityOnMouseMove = 100
        Me.btnKoppel_VuegPP.PressButton = True
        Me.btnKoppel_VuegPP.PressButtonDelayFirstEvent = True
        Me.btnKoppel_VuegPP.PressButtonIntervall = 100
        Me.btnKoppel_VuegPP.RadioButton = False
        Me.btnKoppel_VuegPP.RadioButtonKennung = ""
        Me.btnKoppel_VuegPP.StandardBlendMode = True
        Me.btnKoppel_VuegPP.StandardBorderSize = True
        Me.btnKoppel_VuegPP.StandardBorderWidth3D = True
        Me.btnKoppel_VuegPP.StandardCornerRoundness = True
        Me.btnKoppel_VuegPP.StandardForeColor = True
        Me.btnKoppel_VuegPP.StandardIlluminationAngle = True
        Me.btnKoppel_VuegPP.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKoppel_VuegPP, resources.GetString("btnKoppel_VuegPP.ToolTip"))
        Me.btnKoppel_VuegPP.UseVisualStyleBackColor = True
        '
        'btnKarteDrehen_links
        '
        Me.btnKarteDrehen_links.AccessibleDescription = Nothing
        Me.btnKarteDrehen_links.AccessibleName = Nothing
        Me.btnKarteDrehen_links.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnKarteDrehen_links.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKarteDrehen_links, "btnKarteDrehen_links")
        Me.btnKarteDrehen_links.BackgroundImage = Nothing
        Me.btnKarteDrehen_links.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnKarteDrehen_links.BorderColor = System.Drawing.Color.LightGray
        Me.btnKarteDrehen_links.BorderWidth3D = 4
        Me.btnKarteDrehen_links.CheckButton = False
        Me.btnKarteDrehen_links.Checked = False
        Me.btnKarteDrehen_links.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKarteDrehen_links.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteDrehen_links.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteDrehen_links.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKarteDrehen_links.CornerRoundness = 100
        Me.btnKarteDrehen_links.FaktorHeight = 1.0!
        Me.btnKarteDrehen_links.FaktorWidth = 1.0!
        Me.btnKarteDrehen_links.ForeColor = System.Drawing.Color.Navy
        Me.btnKarteDrehen_links.IlluminationAngle = 90
        Me.btnKarteDrehen_links.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Karte_linksdrehen
        Me.btnKarteDrehen_links.ImageChecked = Nothing
        Me.btnKarteDrehen_links.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKarteDrehen_links.InverseColors = False
        Me.btnKarteDrehen_links.LocationX = 3.0!
        Me.btnKarteDrehen_links.LocationY = 1.0!
        Me.btnKarteDrehen_links.MenuBereich = BelneNix.DKConst.enumMenuBereich.MASSBALKEN
        Me.btnKarteDrehen_links.MenuElement = False
        Me.btnKarteDrehen_links.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKarteDrehen_links.Name = "btnKarteDrehen_links"
        Me.btnKarteDrehen_links.Opacity = 100
        Me.btnKarteDrehen_links.OpacityOnChecked = 100
        Me.btnKarteDrehen_links.OpacityOnMouseMove = 100
        Me.btnKarteDrehen_links.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Right
        Me.btnKarteDrehen_links.PressButton = True
        Me.btnKarteDrehen_links.PressButtonDelayFirstEvent = True
        Me.btnKarteDrehen_links.PressButtonIntervall = 30
        Me.btnKarteDrehen_links.RadioButton = False
        Me.btnKarteDrehen_links.RadioButtonKennung = ""
        Me.btnKarteDrehen_links.StandardBlendMode = True
        Me.btnKarteDrehen_links.StandardBorderSize = True
        Me.btnKarteDrehen_links.StandardBorderWidth3D = True
        Me.btnKarteDrehen_links.StandardCornerRoundness = True
        Me.btnKarteDrehen_links.StandardForeColor = True
        Me.btnKarteDrehen_links.StandardIlluminationAngle = True
        Me.btnKarteDrehen_links.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKarteDrehen_links, resources.GetString("btnKarteDrehen_links.ToolTip"))
        Me.btnKarteDrehen_links.UseVisualStyleBackColor = True
        '
        'btnZoomMinus
        '
        Me.btnZoomMinus.AccessibleDescription = Nothing
        Me.btnZoomMinus.AccessibleName = Nothing
        Me.btnZoomMinus.Aktion = BelneNix.DKConst.enumProgrammState.frmMainBubendorf
        Me.btnZoomMinus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnZoomMinus, "btnZoomMinus")
        Me.btnZoomMinus.BackgroundImage = Nothing
        Me.btnZoomMinus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnZoomMinus.BorderColor = System.Drawing.Color.LightGray
        Me.btnZoomMinus.BorderWidth3D = 4
        Me.btnZoomMinus.CheckButton = False
        Me.btnZoomMinus.Checked = False
        Me.btnZoomMinus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnZoomMinus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    End Sub

#End Region


End Class
