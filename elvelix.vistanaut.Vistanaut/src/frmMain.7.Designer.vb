Partial Class frmMain
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnKPeilung2.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKPeilung2.InverseColors = False
        Me.btnKPeilung2.LocationX = 1.25!
        Me.btnKPeilung2.LocationY = 0!
        Me.btnKPeilung2.MenuBereich = BelneNix.DKConst.enumMenuBereich.Main
        Me.btnKPeilung2.MenuElement = False
        Me.btnKPeilung2.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKPeilung2.Name = "btnKPeilung2"
        Me.btnKPeilung2.Opacity = 100
        Me.btnKPeilung2.OpacityOnChecked = 100
        Me.btnKPeilung2.OpacityOnMouseMove = 100
        Me.btnKPeilung2.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Left
        Me.btnKPeilung2.PressButton = False
        Me.btnKPeilung2.PressButtonDelayFirstEvent = True
        Me.btnKPeilung2.PressButtonIntervall = 100
        Me.btnKPeilung2.RadioButton = True
        Me.btnKPeilung2.RadioButtonKennung = "KPeilung"
        Me.btnKPeilung2.StandardBlendMode = True
        Me.btnKPeilung2.StandardBorderSize = True
        Me.btnKPeilung2.StandardBorderWidth3D = True
        Me.btnKPeilung2.StandardCornerRoundness = True
        Me.btnKPeilung2.StandardForeColor = True
        Me.btnKPeilung2.StandardIlluminationAngle = True
        Me.btnKPeilung2.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKPeilung2, resources.GetString("btnKPeilung2.ToolTip"))
        Me.btnKPeilung2.UseVisualStyleBackColor = True
        '
        'btnKPeilungAus
        '
        Me.btnKPeilungAus.AccessibleDescription = Nothing
        Me.btnKPeilungAus.AccessibleName = Nothing
        Me.btnKPeilungAus.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnKPeilungAus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKPeilungAus, "btnKPeilungAus")
        Me.btnKPeilungAus.BackgroundImage = Nothing
        Me.btnKPeilungAus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MousOver
        Me.btnKPeilungAus.BorderColor = System.Drawing.Color.LightGray
        Me.btnKPeilungAus.BorderWidth3D = 4
        Me.btnKPeilungAus.CheckButton = False
        Me.btnKPeilungAus.Checked = False
        Me.btnKPeilungAus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKPeilungAus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilungAus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilungAus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKPeilungAus.CornerRoundness = 100
        Me.btnKPeilungAus.FaktorHeight = 1.0!
        Me.btnKPeilungAus.FaktorWidth = 1.5!
        Me.btnKPeilungAus.ForeColor = System.Drawing.Color.Navy
        Me.btnKPeilungAus.IlluminationAngle = 90
        Me.btnKPeilungAus.Image = My.Resources.Resources.Kurs_aus
        Me.btnKPeilungAus.ImageChecked = Nothing
        Me.btnKPeilungAus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKPeilungAus.InverseColors = False
        Me.btnKPeilungAus.LocationX = 0!
        Me.btnKPeilungAus.LocationY = 0!
        Me.btnKPeilungAus.MenuBereich = BelneNix.DKConst.enumMenuBereich.rBuch
        Me.btnKPeilungAus.MenuElement = False
        Me.btnKPeilungAus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKPeilungAus.Name = "btnKPeilungAus"
        Me.btnKPeilungAus.Opacity = 100
        Me.btnKPeilungAus.OpacityOnChecked = 100
        Me.btnKPeilungAus.OpacityOnMouseMove = 100
        Me.btnKPeilungAus.PressButton = False
        Me.btnKPeilungAus.PressButtonDelayFirstEvent = True
        Me.btnKPeilungAus.PressButtonIntervall = 100
        Me.btnKPeilungAus.RadioButton = False
        Me.btnKPeilungAus.RadioButtonKennung = ""
        Me.btnKPeilungAus.StandardBlendMode = True
        Me.btnKPeilungAus.StandardBorderSize = True
        Me.btnKPeilungAus.StandardBorderWidth3D = True
        Me.btnKPeilungAus.StandardCornerRoundness = True
        Me.btnKPeilungAus.StandardForeColor = True
        Me.btnKPeilungAus.StandardIlluminationAngle = True
        Me.btnKPeilungAus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKPeilungAus, resources.GetString("btnKPeilungAus.ToolTip"))
        Me.btnKPeilungAus.UseVisualStyleBackColor = True
        '
        'btnKPeilungWinkel
        '
        Me.btnKPeilungWinkel.AccessibleDescription = Nothing
        Me.btnKPeilungWinkel.AccessibleName = Nothing
        Me.btnKPeilungWinkel.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnKPeilungWinkel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKPeilungWinkel, "btnKPeilungWinkel")
        Me.btnKPeilungWinkel.BackgroundImage = Nothing
        Me.btnKPeilungWinkel.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MousOver
        Me.btnKPeilungWinkel.BorderColor = System.Drawing.Color.LightGray
        Me.btnKPeilungWinkel.BorderWidth3D = 4
        Me.btnKPeilungWinkel.CheckButton = False
        Me.btnKPeilungWinkel.Checked = False
        Me.btnKPeilungWinkel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKPeilungWinkel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilungWinkel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilungWinkel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKPeilungWinkel.CornerRoundness = 100
        Me.btnKPeilungWinkel.FaktorHeight = 1.0!
        Me.btnKPeilungWinkel.FaktorWidth = 1.5!
        Me.btnKPeilungWinkel.ForeColor = System.Drawing.Color.Navy
        Me.btnKPeilungWinkel.IlluminationAngle = 90
        Me.btnKPeilungWinkel.Image = My.Resources.Resources.Kurs_Set
        Me.btnKPeilungWinkel.ImageChecked = Nothing
        Me.btnKPeilungWinkel.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKPeilungWinkel.InverseColors = False
        Me.btnKPeilungWinkel.LocationX = 5.5!
        Me.btnKPeilungWinkel.LocationY = 0!
        Me.btnKPeilungWinkel.MenuBereich = BelneNix.DKConst.enumMenuBereich.Main
        Me.btnKPeilungWinkel.MenuElement = False
        Me.btnKPeilungWinkel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKPeilungWinkel.Name = "btnKPeilungWinkel"
        Me.btnKPeilungWinkel.Opacity = 100
        Me.btnKPeilungWinkel.OpacityOnChecked = 100
        Me.btnKPeilungWinkel.OpacityOnMouseMove = 100
        Me.btnKPeilungWinkel.PressButton = False
        Me.btnKPeilungWinkel.PressButtonDelayFirstEvent = True
        Me.btnKPeilungWinkel.PressButtonIntervall = 100
        Me.btnKPeilungWinkel.RadioButton = False
        Me.btnKPeilungWinkel.RadioButtonKennung = ""
        Me.btnKPeilungWinkel.StandardBlendMode = True
        Me.btnKPeilungWinkel.StandardBorderSize = True
        Me.btnKPeilungWinkel.StandardBorderWidth3D = True
        Me.btnKPeilungWinkel.StandardCornerRoundness = True
        Me.btnKPeilungWinkel.StandardForeColor = True
        Me.btnKPeilungWinkel.StandardIlluminationAngle = True
        Me.btnKPeilungWinkel.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKPeilungWinkel, resources.GetString("btnKPeilungWinkel.ToolTip"))
        Me.btnKPeilungWinkel.UseVisualStyleBackColor = True
        '
        'btnKPeilungWinkelMaus
        '
        Me.btnKPeilungWinkelMaus.AccessibleDescription = Nothing
        Me.btnKPeilungWinkelMaus.AccessibleName = Nothing
        Me.btnKPeilungWinkelMaus.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnKPeilungWinkelMaus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKPeilungWinkelMaus, "btnKPeilungWinkelMaus")
        Me.btnKPeilungWinkelMaus.BackgroundImage = Nothing
        Me.btnKPeilungWinkelMaus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.MousOver
        Me.btnKPeilungWinkelMaus.BorderColor = System.Drawing.Color.LightGray
        Me.btnKPeilungWinkelMaus.BorderWidth3D = 4
        Me.btnKPeilungWinkelMaus.CheckButton = True
        Me.btnKPeilungWinkelMaus.Checked = False
        Me.btnKPeilungWinkelMaus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKPeilungWinkelMaus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilungWinkelMaus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKPeilungWinkelMaus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKPeilungWinkelMaus.CornerRoundness = 100
        Me.btnKPeilungWinkelMaus.FaktorHeight = 1.0!
        Me.btnKPeilungWinkelMaus.FaktorWidth = 1.5!
        Me.btnKPeilungWinkelMaus.ForeColor = System.Drawing.Color.Navy
        Me.btnKPeilungWinkelMaus.IlluminationAngle = 90
        Me.btnKPeilungWinkelMaus.Image = My.Resources.Resources.Kurs
        Me.btnKPeilungWinkelMaus.ImageChecked = Nothing
        Me.btnKPeilungWinkelMaus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKPeilungWinkelMaus.InverseColors = False
        Me.btnKPeilungWinkelMaus.LocationX = 4.0!
        Me.btnKPeilungWinkelMaus.LocationY = 0!
        Me.btnKPeilungWinkelMaus.MenuBereich = BelneNix.DKConst.enumMenuBereich.Main
        Me.btnKPeilungWinkelMaus.MenuElement = False
        Me.btnKPeilungWinkelMaus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKPeilungWinkelMaus.Name = "btnKPeilungWinkelMaus"
        Me.btnKPeilungWinkelMaus.Opacity = 100
        Me.btnKPeilungWinkelMaus.OpacityOnChecked = 100
        Me.btnKPeilungWinkelMaus.OpacityOnMouseMove = 100
        Me.btnKPeilungWinkelMaus.PressButton = False
        Me.btnKPeilungWinkelMaus.PressButtonDelayFirstEvent = True
        Me.btnKPeilungWinkelMaus.PressButtonIntervall = 100
        Me.btnKPeilungWinkelMaus.RadioButton = False
        Me.btnKPeilungWinkelMaus.RadioButtonKennung = ""
        Me.btnKPeilungWinkelMaus.StandardBlendMode = True
        Me.btnKPeilungWinkelMaus.StandardBorderSize = True
        Me.btnKPeilungWinkelMaus.StandardBorderWidth3D = True
        Me.btnKPeilungWinkelMaus.StandardCornerRoundness = True
        Me.btnKPeilungWinkelMaus.StandardForeColor = True
        Me.btnKPeilungWinkelMaus.StandardIlluminationAngle = True
        Me.btnKPeilungWinkelMaus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKPeilungWinkelMaus, resources.GetString("btnKPeilungWinkelMaus.ToolTip"))
        Me.btnKPeilungWinkelMaus.UseVisualStyleBackColor = True
        '
        'lblKreuzPeilungPosBg
        '
        Me.lblKreuzPeilungPosBg.AccessibleDescription = Nothing
        Me.lblKreuzPeilungPosBg.AccessibleName = Nothing
        Me.lblKreuzPeilungPosBg.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        resources.ApplyResources(Me.lblKreuzPeilungPosBg, "lblKreuzPeilungPosBg")
        Me.lblKreuzPeilungPosBg.BackColor = System.Drawing.Color.Transparent
        Me.lblKreuzPeilungPosBg.ForeColor = System.Drawing.Color.Navy
        Me.lblKreuzPeilungPosBg.MenuBereich = BelneNix.DKConst.enumMenuBereich.NaviWerte
        Me.lblKreuzPeilungPosBg.Name = "lblKreuzPeilungPosBg"
        Me.lblKreuzPeilungPosBg.StandardBackColor = True
        Me.lblKreuzPeilungPosBg.StandardFont = True
        Me.lblKreuzPeilungPosBg.StandardForeColor = False
        Me.ToolTip_DK1.SetToolTip(Me.lblKreuzPeilungPosBg, resources.GetString("lblKreuzPeilungPosBg.ToolTip"))
        '
        'lblKreuzPeilungPosLg
        '
        Me.lblKreuzPeilungPosLg.AccessibleDescription = Nothing
        Me.lblKreuzPeilungPosLg.AccessibleName = Nothing
        Me.lblKreuzPeilungPosLg.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        resources.ApplyResources(Me.lblKreuzPeilungPosLg, "lblKreuzPeilungPosLg")
        Me.lblKreuzPeilungPosLg.BackColor = System.Drawing.Color.Transparent
        Me.lblKreuzPeilungPosLg.ForeColor = System.Drawing.Color.Navy
        Me.lblKreuzPeilungPosLg.MenuBereich = BelneNix.DKConst.enumMenuBereich.NaviWerte
        Me.lblKreuzPeilungPosLg.Name = "lblKreuzPeilungPosLg"
        Me.lblKreuzPeilungPosLg.StandardBackColor = True
        Me.lblKreuzPeilungPosLg.StandardFont = True
        Me.lblKreuzPeilungPosLg.StandardForeColor = False
        Me.ToolTip_DK1.SetToolTip(Me.lblKreuzPeilungPosLg, resources.GetString("lblKreuzPeilungPosLg.ToolTip"))
        '
        'btnMaximaizeUL
        '
        Me.btnMaximaizeUL.AccessibleDescription = Nothing
        Me.btnMaximaizeUL.AccessibleName = Nothing
        Me.btnMaximaizeUL.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMaximaizeUL.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMaximaizeUL, "btnMaximaizeUL")
        Me.btnMaximaizeUL.BackgroundImage = Nothing
        Me.btnMaximaizeUL.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMaximaizeUL.BorderColor = System.Drawing.Color.LightGray
        Me.btnMaximaizeUL.BorderSize = 0
        Me.btnMaximaizeUL.BorderWidth3D = 1
        Me.btnMaximaizeUL.CheckButton = True
        Me.btnMaximaizeUL.Checked = False
        Me.btnMaximaizeUL.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeUL.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMaximaizeUL.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMaximaizeUL.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeUL.CornerRoundness = 30
        Me.btnMaximaizeUL.FaktorHeight = 0.53!
        Me.btnMaximaizeUL.FaktorWidth = 0.53!
        Me.btnMaximaizeUL.ForeColor = System.Drawing.Color.Navy
        Me.btnMaximaizeUL.IlluminationAngle = 85
        Me.btnMaximaizeUL.Image = My.Resources.Resources.Maximize_UL
        Me.btnMaximaizeUL.ImageChecked = Nothing
        Me.btnMaximaizeUL.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMaximaizeUL.InverseColors = True
        Me.btnMaximaizeUL.LocationX = -1.0!
        Me.btnMaximaizeUL.LocationY = -1.0!
        Me.btnMaximaizeUL.MenuBereich = BelneNix.DKConst.enumMenuBereich.gbEx1
        Me.btnMaximaizeUL.MenuElement = False
        Me.btnMaximaizeUL.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMaximaizeUL.Name = "btnMaximaizeUL"
        Me.btnMaximaizeUL.Opacity = 100
        Me.btnMaximaizeUL.OpacityOnChecked = 100
        Me.btnMaximaizeUL.OpacityOnMouseMove = 100
        Me.btnMaximaizeUL.PressButton = False
        Me.btnMaximaizeUL.PressButtonDelayFirstEvent = True
        Me.btnMaximaizeUL.PressButtonIntervall = 100
        Me.btnMaximaizeUL.RadioButton = False
        Me.btnMaximaizeUL.RadioButtonKennung = ""
        Me.btnMaximaizeUL.StandardBlendMode = False
        Me.btnMaximaizeUL.StandardBorderSize = False
        Me.btnMaximaizeUL.StandardBorderWidth3D = False
        Me.btnMaximaizeUL.StandardCornerRoundness = False
        Me.btnMaximaizeUL.StandardForeColor = True
        Me.btnMaximaizeUL.StandardIlluminationAngle = False
        Me.btnMaximaizeUL.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMaximaizeUL, resources.GetString("btnMaximaizeUL.ToolTip"))
        Me.btnMaximaizeUL.UseVisualStyleBackColor = True
        '
        'btnMaximaizeUR
        '
        Me.btnMaximaizeUR.AccessibleDescription = Nothing
        Me.btnMaximaizeUR.AccessibleName = Nothing
        Me.btnMaximaizeUR.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMaximaizeUR.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMaximaizeUR, "btnMaximaizeUR")
        Me.btnMaximaizeUR.BackgroundImage = Nothing
        Me.btnMaximaizeUR.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMaximaizeUR.BorderColor = System.Drawing.Color.LightGray
        Me.btnMaximaizeUR.BorderSize = 0
        Me.btnMaximaizeUR.BorderWidth3D = 1
        Me.btnMaximaizeUR.CheckButton = True
        Me.btnMaximaizeUR.Checked = False
        Me.btnMaximaizeUR.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeUR.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMaximaizeUR.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMaximaizeUR.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeUR.CornerRoundness = 30
        Me.btnMaximaizeUR.FaktorHeight = 0.53!
        Me.btnMaximaizeUR.FaktorWidth = 0.53!
        Me.btnMaximaizeUR.ForeColor = System.Drawing.Color.Navy
        Me.btnMaximaizeUR.IlluminationAngle = 85
        Me.btnMaximaizeUR.Image = My.Resources.Resources.Maximize_UR
        Me.btnMaximaizeUR.ImageChecked = Nothing
        Me.btnMaximaizeUR.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMaximaizeUR.InverseColors = True
        Me.btnMaximaizeUR.LocationX = -1.0!
        Me.btnMaximaizeUR.LocationY = -1.0!
        Me.btnMaximaizeUR.MenuBereich = BelneNix.DKConst.enumMenuBereich.gbEx1
        Me.btnMaximaizeUR.MenuElement = False
        Me.btnMaximaizeUR.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMaximaizeUR.Name = "btnMaximaizeUR"
        Me.btnMaximaizeUR.Opacity = 100
        Me.btnMaximaizeUR.OpacityOnChecked = 100
        Me.btnMaximaizeUR.OpacityOnMouseMove = 100
        Me.btnMaximaizeUR.PressButton = False
        Me.btnMaximaizeUR.PressButtonDelayFirstEvent = True
        Me.btnMaximaizeUR.PressButtonIntervall = 100
        Me.btnMaximaizeUR.RadioButton = False
        Me.btnMaximaizeUR.RadioButtonKennung = ""
        Me.btnMaximaizeUR.StandardBlendMode = False
        Me.btnMaximaizeUR.StandardBorderSize = False
        Me.btnMaximaizeUR.StandardBorderWidth3D = False
        Me.btnMaximaizeUR.StandardCornerRoundness = False
        Me.btnMaximaizeUR.StandardForeColor = True
        Me.btnMaximaizeUR.StandardIlluminationAngle = False
        Me.btnMaximaizeUR.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMaximaizeUR, resources.GetString("btnMaximaizeUR.ToolTip"))
        Me.btnMaximaizeUR.UseVisualStyleBackColor = True
        '
        'btnMaximaizeOR
        '
        Me.btnMaximaizeOR.AccessibleDescription = Nothing
        Me.btnMaximaizeOR.AccessibleName = Nothing
        Me.btnMaximaizeOR.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMaximaizeOR.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMaximaizeOR, "btnMaximaizeOR")
        Me.btnMaximaizeOR.BackgroundImage = Nothing
        Me.btnMaximaizeOR.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMaximaizeOR.BorderColor = System.Drawing.Color.LightGray
        Me.btnMaximaizeOR.BorderSize = 0
        Me.btnMaximaizeOR.BorderWidth3D = 1
        Me.btnMaximaizeOR.CheckButton = True
        Me.btnMaximaizeOR.Checked = False
        Me.btnMaximaizeOR.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeOR.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMaximaizeOR.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMaximaizeOR.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeOR.CornerRoundness = 30
        Me.btnMaximaizeOR.FaktorHeight = 0.53!
        Me.btnMaximaizeOR.FaktorWidth = 0.53!
        Me.btnMaximaizeOR.ForeColor = System.Drawing.Color.Navy
        Me.btnMaximaizeOR.IlluminationAngle = 85
        Me.btnMaximaizeOR.Image = My.Resources.Resources.Maximize_OR
        Me.btnMaximaizeOR.ImageChecked = Nothing
        Me.btnMaximaizeOR.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMaximaizeOR.InverseColors = True
        Me.btnMaximaizeOR.LocationX = -1.0!
        Me.btnMaximaizeOR.LocationY = -1.0!
        Me.btnMaximaizeOR.MenuBereich = BelneNix.DKConst.enumMenuBereich.gbEx1
        Me.btnMaximaizeOR.MenuElement = False
        Me.btnMaximaizeOR.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMaximaizeOR.Name = "btnMaximaizeOR"
        Me.btnMaximaizeOR.Opacity = 100
        Me.btnMaximaizeOR.OpacityOnChecked = 100
        Me.btnMaximaizeOR.OpacityOnMouseMove = 100
        Me.btnMaximaizeOR.PressButton = False
        Me.btnMaximaizeOR.PressButtonDelayFirstEvent = True
        Me.btnMaximaizeOR.PressButtonIntervall = 100
        Me.btnMaximaizeOR.RadioButton = False
        Me.btnMaximaizeOR.RadioButtonKennung = ""
        Me.btnMaximaizeOR.StandardBlendMode = False
        Me.btnMaximaizeOR.StandardBorderSize = False
        Me.btnMaximaizeOR.StandardBorderWidth3D = False
        Me.btnMaximaizeOR.StandardCornerRoundness = False
        Me.btnMaximaizeOR.StandardForeColor = True
        Me.btnMaximaizeOR.StandardIlluminationAngle = False
        Me.btnMaximaizeOR.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMaximaizeOR, resources.GetString("btnMaximaizeOR.ToolTip"))
        Me.btnMaximaizeOR.UseVisualStyleBackColor = True
        '
        'btnMaximaizeOL
        '
        Me.btnMaximaizeOL.AccessibleDescription = Nothing
        Me.btnMaximaizeOL.AccessibleName = Nothing
        Me.btnMaximaizeOL.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMaximaizeOL.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMaximaizeOL, "btnMaximaizeOL")
        Me.btnMaximaizeOL.BackgroundImage = Nothing
        Me.btnMaximaizeOL.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMaximaizeOL.BorderColor = System.Drawing.Color.LightGray
        Me.btnMaximaizeOL.BorderSize = 0
        Me.btnMaximaizeOL.BorderWidth3D = 1
        Me.btnMaximaizeOL.CheckButton = True
        Me.btnMaximaizeOL.Checked = False
        Me.btnMaximaizeOL.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeOL.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMaximaizeOL.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMaximaizeOL.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMaximaizeOL.CornerRoundness = 30
        Me.btnMaximaizeOL.FaktorHeight = 0.5!
        Me.btnMaximaizeOL.FaktorWidth = 0.5!
        Me.btnMaximaizeOL.ForeColor = System.Drawing.Color.Navy
        Me.btnMaximaizeOL.IlluminationAngle = 85
        Me.btnMaximaizeOL.Image = My.Resources.Resources.Maximize_OL
        Me.btnMaximaizeOL.ImageChecked = Nothing
        Me.btnMaximaizeOL.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMaximaizeOL.InverseColors = True
        Me.btnMaximaizeOL.LocationX = -1.0!
        Me.btnMaximaizeOL.LocationY = -1.0!
        Me.btnMaximaizeOL.MenuBereich = BelneNix.DKConst.enumMenuBereich.gbEx1
        Me.btnMaximaizeOL.MenuElement = False
        Me.btnMaximaizeOL.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMaximaizeOL.Name = "btnMaximaizeOL"
        Me.btnMaximaizeOL.Opacity = 100
        Me.btnMaximaizeOL.OpacityOnChecked = 100
        Me.btnMaximaizeOL.OpacityOnMouseMove = 100
        Me.btnMaximaizeOL.PressButton = False
        Me.btnMaximaizeOL.PressButtonDelayFirstEvent = True
        Me.btnMaximaizeOL.PressButtonIntervall = 100
        Me.btnMaximaizeOL.RadioButton = False
        Me.btnMaximaizeOL.RadioButtonKennung = ""
        Me.btnMaximaizeOL.StandardBlendMode = False
        Me.btnMaximaizeOL.StandardBorderSize = False
        Me.btnMaximaizeOL.StandardBorderWidth3D = False
        Me.btnMaximaizeOL.StandardCornerRoundness = False
        Me.btnMaximaizeOL.StandardForeColor = True
        Me.btnMaximaizeOL.StandardIlluminationAngle = False
        Me.btnMaximaizeOL.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMaximaizeOL, resources.GetString("btnMaximaizeOL.ToolTip"))
        Me.btnMaximaizeOL.UseVisualStyleBackColor = True
        '
        'btnMinimizeUR_v
        '
        Me.btnMinimizeUR_v.AccessibleDescription = Nothing
        Me.btnMinimizeUR_v.AccessibleName = Nothing
        Me.btnMinimizeUR_v.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMinimizeUR_v.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeUR_v, "btnMinimizeUR_v")
        Me.btnMinimizeUR_v.BackgroundImage = Nothing
        Me.btnMinimizeUR_v.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMinimizeUR_v.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeUR_v.BorderWidth3D = 0
        Me.btnMinimizeUR_v.CheckButton = False
        Me.btnMinimizeUR_v.Checked = False
        Me.btnMinimizeUR_v.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUR_v.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeUR_v.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeUR_v.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUR_v.CornerRoundness = 0
        Me.btnMinimizeUR_v.FaktorHeight = 1.0!
        Me.btnMinimizeUR_v.FaktorWidth = 1.0!
        Me.btnMinimizeUR_v.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeUR_v.IlluminationAngle = 85
        Me.btnMinimizeUR_v.Image = My.Resources.Resources.Minimize_R
        Me.btnMinimizeUR_v.ImageChecked = Nothing
        Me.btnMinimizeUR_v.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeUR_v.InverseColors = True
        Me.btnMinimizeUR_v.LocationX = -1.0!
        Me.btnMinimizeUR_v.LocationY = -1.0!
        Me.btnMinimizeUR_v.MenuBereich = BelneNix.DKConst.enumMenuBereich.gbEx2
        Me.btnMinimizeUR_v.MenuElement = False
        Me.btnMinimizeUR_v.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeUR_v.Name = "btnMinimizeUR_v"
        Me.btnMinimizeUR_v.Opacity = 100
        Me.btnMinimizeUR_v.OpacityOnChecked = 100
        Me.btnMinimizeUR_v.OpacityOnMouseMove = 100
        Me.btnMinimizeUR_v.PressButton = False
        Me.btnMinimizeUR_v.PressButtonDelayFirstEvent = True
        Me.btnMinimizeUR_v.PressButtonIntervall = 100
        Me.btnMinimizeUR_v.RadioButton = False
        Me.btnMinimizeUR_v.RadioButtonKennung = ""
        Me.btnMinimizeUR_v.StandardBlendMode = False
        Me.btnMinimizeUR_v.StandardBorderSize = False
        Me.btnMinimizeUR_v.StandardBorderWidth3D = False
        Me.btnMinimizeUR_v.StandardCornerRoundness = False
        Me.btnMinimizeUR_v.StandardForeColor = True
        Me.btnMinimizeUR_v.StandardIlluminationAngle = False
        Me.btnMinimizeUR_v.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeUR_v, resources.GetString("btnMinimizeUR_v.ToolTip"))
        Me.btnMinimizeUR_v.UseVisualStyleBackColor = True
        '
        'btnMinimizeUR_h
        '
        Me.btnMinimizeUR_h.AccessibleDescription = Nothing
        Me.btnMinimizeUR_h.AccessibleName = Nothing
        Me.btnMinimizeUR_h.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMinimizeUR_h.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeUR_h, "btnMinimizeUR_h")
        Me.btnMinimizeUR_h.BackgroundImage = Nothing
        Me.btnMinimizeUR_h.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMinimizeUR_h.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeUR_h.BorderWidth3D = 0
        Me.btnMinimizeUR_h.CheckButton = False
        Me.btnMinimizeUR_h.Checked = False
        Me.btnMinimizeUR_h.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUR_h.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeUR_h.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeUR_h.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUR_h.CornerRoundness = 0
        Me.btnMinimizeUR_h.FaktorHeight = 1.0!
        Me.btnMinimizeUR_h.FaktorWidth = 1.0!
        Me.btnMinimizeUR_h.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeUR_h.IlluminationAngle = 85
        Me.btnMinimizeUR_h.Image = My.Resources.Resources.Minimize_U
        Me.btnMinimizeUR_h.ImageChecked = Nothing
        Me.btnMinimizeUR_h.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeUR_h.InverseColors = True
        Me.btnMinimizeUR_h.LocationX = -1.0!
        Me.btnMinimizeUR_h.LocationY = -1.0!
        Me.btnMinimizeUR_h.MenuBereich = BelneNix.DKConst.enumMenuBereich.gbEx2
        Me.btnMinimizeUR_h.MenuElement = False
        Me.btnMinimizeUR_h.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeUR_h.Name = "btnMinimizeUR_h"
        Me.btnMinimizeUR_h.Opacity = 100
        Me.btnMinimizeUR_h.OpacityOnChecked = 100
        Me.btnMinimizeUR_h.OpacityOnMouseMove = 100
        Me.btnMinimizeUR_h.PressButton = False
        Me.btnMinimizeUR_h.PressButtonDelayFirstEvent = True
        Me.btnMinimizeUR_h.PressButtonIntervall = 100
        Me.btnMinimizeUR_h.RadioButton = False
        Me.btnMinimizeUR_h.RadioButtonKennung = ""
        Me.btnMinimizeUR_h.StandardBlendMode = False
        Me.btnMinimizeUR_h.StandardBorderSize = False
        Me.btnMinimizeUR_h.StandardBorderWidth3D = False
        Me.btnMinimizeUR_h.StandardCornerRoundness = False
        Me.btnMinimizeUR_h.StandardForeColor = True
        Me.btnMinimizeUR_h.StandardIlluminationAngle = False
        Me.btnMinimizeUR_h.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeUR_h, resources.GetString("btnMinimizeUR_h.ToolTip"))
        Me.btnMinimizeUR_h.UseVisualStyleBackColor = True
        '
        'btnMinimizeOR_v
        '
        Me.btnMinimizeOR_v.AccessibleDescription = Nothing
        Me.btnMinimizeOR_v.AccessibleName = Nothing
        Me.btnMinimizeOR_v.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMinimizeOR_v.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeOR_v, "btnMinimizeOR_v")
        Me.btnMinimizeOR_v.BackgroundImage = Nothing
        Me.btnMinimizeOR_v.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMinimizeOR_v.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeOR_v.BorderWidth3D = 0
        Me.btnMinimizeOR_v.CheckButton = False
        Me.btnMinimizeOR_v.Checked = False
        Me.btnMinimizeOR_v.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOR_v.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeOR_v.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeOR_v.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOR_v.CornerRoundness = 0
        Me.btnMinimizeOR_v.FaktorHeight = 1.0!
        Me.btnMinimizeOR_v.FaktorWidth = 1.0!
        Me.btnMinimizeOR_v.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeOR_v.IlluminationAngle = 85
        Me.btnMinimizeOR_v.Image = My.Resources.Resources.Minimize_R
        Me.btnMinimizeOR_v.ImageChecked = Nothing
        Me.btnMinimizeOR_v.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeOR_v.InverseColors = True
        Me.btnMinimizeOR_v.LocationX = -1.0!
        Me.btnMinimizeOR_v.LocationY = -1.0!
        Me.btnMinimizeOR_v.MenuBereich = BelneNix.DKConst.enumMenuBereich.rBuch
        Me.btnMinimizeOR_v.MenuElement = False
        Me.btnMinimizeOR_v.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeOR_v.Name = "btnMinimizeOR_v"
        Me.btnMinimizeOR_v.Opacity = 100
        Me.btnMinimizeOR_v.OpacityOnChecked = 100
        Me.btnMinimizeOR_v.OpacityOnMouseMove = 100
        Me.btnMinimizeOR_v.PressButton = False
        Me.btnMinimizeOR_v.PressButtonDelayFirstEvent = True
        Me.btnMinimizeOR_v.PressButtonIntervall = 100
        Me.btnMinimizeOR_v.RadioButton = False
        Me.btnMinimizeOR_v.RadioButtonKennung = ""
        Me.btnMinimizeOR_v.StandardBlendMode = False
        Me.btnMinimizeOR_v.StandardBorderSize = False
        Me.btnMinimizeOR_v.StandardBorderWidth3D = False
        Me.btnMinimizeOR_v.StandardCornerRoundness = False
        Me.btnMinimizeOR_v.StandardForeColor = True
        Me.btnMinimizeOR_v.StandardIlluminationAngle = False
        Me.btnMinimizeOR_v.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeOR_v, resources.GetString("btnMinimizeOR_v.ToolTip"))
        Me.btnMinimizeOR_v.UseVisualStyleBackColor = True
        '
        'btnMinimizeOR_h
        '
        Me.btnMinimizeOR_h.AccessibleDescription = Nothing
        Me.btnMinimizeOR_h.AccessibleName = Nothing
        Me.btnMinimizeOR_h.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMinimizeOR_h.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeOR_h, "btnMinimizeOR_h")
        Me.btnMinimizeOR_h.BackgroundImage = Nothing
        Me.btnMinimizeOR_h.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMinimizeOR_h.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeOR_h.BorderWidth3D = 0
        Me.btnMinimizeOR_h.CheckButton = False
        Me.btnMinimizeOR_h.Checked = False
        Me.btnMinimizeOR_h.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOR_h.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeOR_h.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeOR_h.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeOR_h.CornerRoundness = 0
        Me.btnMinimizeOR_h.FaktorHeight = 1.0!
        Me.btnMinimizeOR_h.FaktorWidth = 1.0!
        Me.btnMinimizeOR_h.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeOR_h.IlluminationAngle = 85
        Me.btnMinimizeOR_h.Image = My.Resources.Resources.Minimize_O
        Me.btnMinimizeOR_h.ImageChecked = Nothing
        Me.btnMinimizeOR_h.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeOR_h.InverseColors = True
        Me.btnMinimizeOR_h.LocationX = -1.0!
        Me.btnMinimizeOR_h.LocationY = -1.0!
        Me.btnMinimizeOR_h.MenuBereich = BelneNix.DKConst.enumMenuBereich.rBuch
        Me.btnMinimizeOR_h.MenuElement = False
        Me.btnMinimizeOR_h.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeOR_h.Name = "btnMinimizeOR_h"
        Me.btnMinimizeOR_h.Opacity = 100
        Me.btnMinimizeOR_h.OpacityOnChecked = 100
        Me.btnMinimizeOR_h.OpacityOnMouseMove = 100
        Me.btnMinimizeOR_h.PressButton = False
        Me.btnMinimizeOR_h.PressButtonDelayFirstEvent = True
        Me.btnMinimizeOR_h.PressButtonIntervall = 100
        Me.btnMinimizeOR_h.RadioButton = False
        Me.btnMinimizeOR_h.RadioButtonKennung = ""
        Me.btnMinimizeOR_h.StandardBlendMode = False
        Me.btnMinimizeOR_h.StandardBorderSize = False
        Me.btnMinimizeOR_h.StandardBorderWidth3D = False
        Me.btnMinimizeOR_h.StandardCornerRoundness = False
        Me.btnMinimizeOR_h.StandardForeColor = True
        Me.btnMinimizeOR_h.StandardIlluminationAngle = False
        Me.btnMinimizeOR_h.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeOR_h, resources.GetString("btnMinimizeOR_h.ToolTip"))
        Me.btnMinimizeOR_h.UseVisualStyleBackColor = True
        '
        'btnMinimizeUL_v
        '
        Me.btnMinimizeUL_v.AccessibleDescription = Nothing
        Me.btnMinimizeUL_v.AccessibleName = Nothing
        Me.btnMinimizeUL_v.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMinimizeUL_v.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeUL_v, "btnMinimizeUL_v")
        Me.btnMinimizeUL_v.BackgroundImage = Nothing
        Me.btnMinimizeUL_v.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
        Me.btnMinimizeUL_v.BorderColor = System.Drawing.Color.LightGray
        Me.btnMinimizeUL_v.BorderWidth3D = 0
        Me.btnMinimizeUL_v.CheckButton = False
        Me.btnMinimizeUL_v.Checked = False
        Me.btnMinimizeUL_v.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUL_v.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMinimizeUL_v.Color1 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMinimizeUL_v.Color2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMinimizeUL_v.CornerRoundness = 0
        Me.btnMinimizeUL_v.FaktorHeight = 1.0!
        Me.btnMinimizeUL_v.FaktorWidth = 1.0!
        Me.btnMinimizeUL_v.ForeColor = System.Drawing.Color.Navy
        Me.btnMinimizeUL_v.IlluminationAngle = 85
        Me.btnMinimizeUL_v.Image = My.Resources.Resources.Minimize_L
        Me.btnMinimizeUL_v.ImageChecked = Nothing
        Me.btnMinimizeUL_v.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnMinimizeUL_v.InverseColors = True
        Me.btnMinimizeUL_v.LocationX = -1.0!
        Me.btnMinimizeUL_v.LocationY = -1.0!
        Me.btnMinimizeUL_v.MenuBereich = BelneNix.DKConst.enumMenuBereich.NaviWerte
        Me.btnMinimizeUL_v.MenuElement = False
        Me.btnMinimizeUL_v.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMinimizeUL_v.Name = "btnMinimizeUL_v"
        Me.btnMinimizeUL_v.Opacity = 100
        Me.btnMinimizeUL_v.OpacityOnChecked = 100
        Me.btnMinimizeUL_v.OpacityOnMouseMove = 100
        Me.btnMinimizeUL_v.PressButton = False
        Me.btnMinimizeUL_v.PressButtonDelayFirstEvent = True
        Me.btnMinimizeUL_v.PressButtonIntervall = 100
        Me.btnMinimizeUL_v.RadioButton = False
        Me.btnMinimizeUL_v.RadioButtonKennung = ""
        Me.btnMinimizeUL_v.StandardBlendMode = False
        Me.btnMinimizeUL_v.StandardBorderSize = False
        Me.btnMinimizeUL_v.StandardBorderWidth3D = False
        Me.btnMinimizeUL_v.StandardCornerRoundness = False
        Me.btnMinimizeUL_v.StandardForeColor = True
        Me.btnMinimizeUL_v.StandardIlluminationAngle = False
        Me.btnMinimizeUL_v.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnMinimizeUL_v, resources.GetString("btnMinimizeUL_v.ToolTip"))
        Me.btnMinimizeUL_v.UseVisualStyleBackColor = True
        '
        'btnMinimizeUL_h
        '
        Me.btnMinimizeUL_h.AccessibleDescription = Nothing
        Me.btnMinimizeUL_h.AccessibleName = Nothing
        Me.btnMinimizeUL_h.Aktion = BelneNix.DKConst.enumProgrammState.Manuell
        Me.btnMinimizeUL_h.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMinimizeUL_h, "btnMinimizeUL_h")
        Me.btnMinimizeUL_h.BackgroundImage = Nothing
        Me.btnMinimizeUL_h.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.PushButton
    End Sub

End Class
