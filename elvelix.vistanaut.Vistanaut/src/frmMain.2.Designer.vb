Partial Public Class frmMain
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'btnZoomMinus
        '
        Me.btnZoomMinus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnZoomMinus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnZoomMinus.CornerRoundness = 100
        Me.btnZoomMinus.FaktorHeight = 1.0!
        Me.btnZoomMinus.FaktorWidth = 1.0!
        Me.btnZoomMinus.ForeColor = System.Drawing.Color.Navy
        Me.btnZoomMinus.IlluminationAngle = 90
        Me.btnZoomMinus.Image = My.Resources.Resources.Zoom_minus
        Me.btnZoomMinus.ImageChecked = Nothing
        Me.btnZoomMinus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnZoomMinus.InverseColors = False
        Me.btnZoomMinus.LocationX = 0.0!
        Me.btnZoomMinus.LocationY = 0.0!
        Me.btnZoomMinus.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnZoomMinus.MenuElement = False
        Me.btnZoomMinus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnZoomMinus.Name = "btnZoomMinus"
        Me.btnZoomMinus.Opacity = 100
        Me.btnZoomMinus.OpacityOnChecked = 100
        Me.btnZoomMinus.OpacityOnMouseMove = 100
        Me.btnZoomMinus.PressButton = True
        Me.btnZoomMinus.PressButtonDelayFirstEvent = True
        Me.btnZoomMinus.PressButtonIntervall = 100
        Me.btnZoomMinus.RadioButton = False
        Me.btnZoomMinus.RadioButtonKennung = ""
        Me.btnZoomMinus.StandardBlendMode = True
        Me.btnZoomMinus.StandardBorderSize = True
        Me.btnZoomMinus.StandardBorderWidth3D = True
        Me.btnZoomMinus.StandardCornerRoundness = True
        Me.btnZoomMinus.StandardForeColor = True
        Me.btnZoomMinus.StandardIlluminationAngle = True
        Me.btnZoomMinus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnZoomMinus, resources.GetString("btnZoomMinus.ToolTip"))
        Me.btnZoomMinus.UseVisualStyleBackColor = True
        '
        'btnKarteDrehen_rechts
        '
        Me.btnKarteDrehen_rechts.AccessibleDescription = Nothing
        Me.btnKarteDrehen_rechts.AccessibleName = Nothing
        Me.btnKarteDrehen_rechts.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnKarteDrehen_rechts.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKarteDrehen_rechts, "btnKarteDrehen_rechts")
        Me.btnKarteDrehen_rechts.BackgroundImage = Nothing
        Me.btnKarteDrehen_rechts.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnKarteDrehen_rechts.BorderColor = System.Drawing.Color.LightGray
        Me.btnKarteDrehen_rechts.BorderWidth3D = 4
        Me.btnKarteDrehen_rechts.CheckButton = False
        Me.btnKarteDrehen_rechts.Checked = False
        Me.btnKarteDrehen_rechts.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKarteDrehen_rechts.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteDrehen_rechts.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteDrehen_rechts.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKarteDrehen_rechts.CornerRoundness = 100
        Me.btnKarteDrehen_rechts.FaktorHeight = 1.0!
        Me.btnKarteDrehen_rechts.FaktorWidth = 1.0!
        Me.btnKarteDrehen_rechts.ForeColor = System.Drawing.Color.Navy
        Me.btnKarteDrehen_rechts.IlluminationAngle = 90
        Me.btnKarteDrehen_rechts.Image = My.Resources.Resources.Karte_rechtsdrehen
        Me.btnKarteDrehen_rechts.ImageChecked = Nothing
        Me.btnKarteDrehen_rechts.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKarteDrehen_rechts.InverseColors = False
        Me.btnKarteDrehen_rechts.LocationX = 4.0!
        Me.btnKarteDrehen_rechts.LocationY = 1.0!
        Me.btnKarteDrehen_rechts.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnKarteDrehen_rechts.MenuElement = False
        Me.btnKarteDrehen_rechts.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKarteDrehen_rechts.Name = "btnKarteDrehen_rechts"
        Me.btnKarteDrehen_rechts.Opacity = 100
        Me.btnKarteDrehen_rechts.OpacityOnChecked = 100
        Me.btnKarteDrehen_rechts.OpacityOnMouseMove = 100
        Me.btnKarteDrehen_rechts.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Left
        Me.btnKarteDrehen_rechts.PressButton = True
        Me.btnKarteDrehen_rechts.PressButtonDelayFirstEvent = True
        Me.btnKarteDrehen_rechts.PressButtonIntervall = 30
        Me.btnKarteDrehen_rechts.RadioButton = False
        Me.btnKarteDrehen_rechts.RadioButtonKennung = ""
        Me.btnKarteDrehen_rechts.StandardBlendMode = True
        Me.btnKarteDrehen_rechts.StandardBorderSize = True
        Me.btnKarteDrehen_rechts.StandardBorderWidth3D = True
        Me.btnKarteDrehen_rechts.StandardCornerRoundness = True
        Me.btnKarteDrehen_rechts.StandardForeColor = True
        Me.btnKarteDrehen_rechts.StandardIlluminationAngle = True
        Me.btnKarteDrehen_rechts.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKarteDrehen_rechts, resources.GetString("btnKarteDrehen_rechts.ToolTip"))
        Me.btnKarteDrehen_rechts.UseVisualStyleBackColor = True
        '
        'btnKarteNeigungAb
        '
        Me.btnKarteNeigungAb.AccessibleDescription = Nothing
        Me.btnKarteNeigungAb.AccessibleName = Nothing
        Me.btnKarteNeigungAb.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnKarteNeigungAb.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKarteNeigungAb, "btnKarteNeigungAb")
        Me.btnKarteNeigungAb.BackgroundImage = Nothing
        Me.btnKarteNeigungAb.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnKarteNeigungAb.BorderColor = System.Drawing.Color.LightGray
        Me.btnKarteNeigungAb.BorderWidth3D = 4
        Me.btnKarteNeigungAb.CheckButton = False
        Me.btnKarteNeigungAb.Checked = False
        Me.btnKarteNeigungAb.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKarteNeigungAb.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteNeigungAb.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteNeigungAb.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKarteNeigungAb.CornerRoundness = 100
        Me.btnKarteNeigungAb.FaktorHeight = 1.0!
        Me.btnKarteNeigungAb.FaktorWidth = 1.0!
        Me.btnKarteNeigungAb.ForeColor = System.Drawing.Color.Navy
        Me.btnKarteNeigungAb.IlluminationAngle = 90
        Me.btnKarteNeigungAb.Image = My.Resources.Resources.Karte_neigen_ab
        Me.btnKarteNeigungAb.ImageChecked = Nothing
        Me.btnKarteNeigungAb.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKarteNeigungAb.InverseColors = False
        Me.btnKarteNeigungAb.LocationX = 6.0!
        Me.btnKarteNeigungAb.LocationY = 1.0!
        Me.btnKarteNeigungAb.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnKarteNeigungAb.MenuElement = False
        Me.btnKarteNeigungAb.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKarteNeigungAb.Name = "btnKarteNeigungAb"
        Me.btnKarteNeigungAb.Opacity = 100
        Me.btnKarteNeigungAb.OpacityOnChecked = 100
        Me.btnKarteNeigungAb.OpacityOnMouseMove = 100
        Me.btnKarteNeigungAb.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Left
        Me.btnKarteNeigungAb.PressButton = True
        Me.btnKarteNeigungAb.PressButtonDelayFirstEvent = True
        Me.btnKarteNeigungAb.PressButtonIntervall = 30
        Me.btnKarteNeigungAb.RadioButton = False
        Me.btnKarteNeigungAb.RadioButtonKennung = ""
        Me.btnKarteNeigungAb.StandardBlendMode = True
        Me.btnKarteNeigungAb.StandardBorderSize = True
        Me.btnKarteNeigungAb.StandardBorderWidth3D = True
        Me.btnKarteNeigungAb.StandardCornerRoundness = True
        Me.btnKarteNeigungAb.StandardForeColor = True
        Me.btnKarteNeigungAb.StandardIlluminationAngle = True
        Me.btnKarteNeigungAb.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKarteNeigungAb, resources.GetString("btnKarteNeigungAb.ToolTip"))
        Me.btnKarteNeigungAb.UseVisualStyleBackColor = True
        '
        'btnZoomPlus
        '
        Me.btnZoomPlus.AccessibleDescription = Nothing
        Me.btnZoomPlus.AccessibleName = Nothing
        Me.btnZoomPlus.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnZoomPlus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnZoomPlus, "btnZoomPlus")
        Me.btnZoomPlus.BackgroundImage = Nothing
        Me.btnZoomPlus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnZoomPlus.BorderColor = System.Drawing.Color.LightGray
        Me.btnZoomPlus.BorderWidth3D = 4
        Me.btnZoomPlus.CheckButton = False
        Me.btnZoomPlus.Checked = False
        Me.btnZoomPlus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnZoomPlus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnZoomPlus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnZoomPlus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnZoomPlus.CornerRoundness = 100
        Me.btnZoomPlus.FaktorHeight = 1.0!
        Me.btnZoomPlus.FaktorWidth = 1.0!
        Me.btnZoomPlus.ForeColor = System.Drawing.Color.Navy
        Me.btnZoomPlus.IlluminationAngle = 90
        Me.btnZoomPlus.Image = My.Resources.Resources.Zoom_plus
        Me.btnZoomPlus.ImageChecked = Nothing
        Me.btnZoomPlus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnZoomPlus.InverseColors = False
        Me.btnZoomPlus.LocationX = 7.0!
        Me.btnZoomPlus.LocationY = 0.0!
        Me.btnZoomPlus.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnZoomPlus.MenuElement = False
        Me.btnZoomPlus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnZoomPlus.Name = "btnZoomPlus"
        Me.btnZoomPlus.Opacity = 100
        Me.btnZoomPlus.OpacityOnChecked = 100
        Me.btnZoomPlus.OpacityOnMouseMove = 100
        Me.btnZoomPlus.PressButton = True
        Me.btnZoomPlus.PressButtonDelayFirstEvent = True
        Me.btnZoomPlus.PressButtonIntervall = 100
        Me.btnZoomPlus.RadioButton = False
        Me.btnZoomPlus.RadioButtonKennung = ""
        Me.btnZoomPlus.StandardBlendMode = True
        Me.btnZoomPlus.StandardBorderSize = True
        Me.btnZoomPlus.StandardBorderWidth3D = True
        Me.btnZoomPlus.StandardCornerRoundness = True
        Me.btnZoomPlus.StandardForeColor = True
        Me.btnZoomPlus.StandardIlluminationAngle = True
        Me.btnZoomPlus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnZoomPlus, resources.GetString("btnZoomPlus.ToolTip"))
        Me.btnZoomPlus.UseVisualStyleBackColor = True
        '
        'btnKarteNeigungAuf
        '
        Me.btnKarteNeigungAuf.AccessibleDescription = Nothing
        Me.btnKarteNeigungAuf.AccessibleName = Nothing
        Me.btnKarteNeigungAuf.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnKarteNeigungAuf.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKarteNeigungAuf, "btnKarteNeigungAuf")
        Me.btnKarteNeigungAuf.BackgroundImage = Nothing
        Me.btnKarteNeigungAuf.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnKarteNeigungAuf.BorderColor = System.Drawing.Color.LightGray
        Me.btnKarteNeigungAuf.BorderWidth3D = 4
        Me.btnKarteNeigungAuf.CheckButton = False
        Me.btnKarteNeigungAuf.Checked = False
        Me.btnKarteNeigungAuf.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKarteNeigungAuf.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteNeigungAuf.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteNeigungAuf.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKarteNeigungAuf.CornerRoundness = 100
        Me.btnKarteNeigungAuf.FaktorHeight = 1.0!
        Me.btnKarteNeigungAuf.FaktorWidth = 1.0!
        Me.btnKarteNeigungAuf.ForeColor = System.Drawing.Color.Navy
        Me.btnKarteNeigungAuf.IlluminationAngle = 90
        Me.btnKarteNeigungAuf.Image = My.Resources.Resources.Karte_neigen_auf
        Me.btnKarteNeigungAuf.ImageChecked = Nothing
        Me.btnKarteNeigungAuf.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKarteNeigungAuf.InverseColors = False
        Me.btnKarteNeigungAuf.LocationX = 5.0!
        Me.btnKarteNeigungAuf.LocationY = 1.0!
        Me.btnKarteNeigungAuf.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnKarteNeigungAuf.MenuElement = False
        Me.btnKarteNeigungAuf.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKarteNeigungAuf.Name = "btnKarteNeigungAuf"
        Me.btnKarteNeigungAuf.Opacity = 100
        Me.btnKarteNeigungAuf.OpacityOnChecked = 100
        Me.btnKarteNeigungAuf.OpacityOnMouseMove = 100
        Me.btnKarteNeigungAuf.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Right
        Me.btnKarteNeigungAuf.PressButton = True
        Me.btnKarteNeigungAuf.PressButtonDelayFirstEvent = True
        Me.btnKarteNeigungAuf.PressButtonIntervall = 30
        Me.btnKarteNeigungAuf.RadioButton = False
        Me.btnKarteNeigungAuf.RadioButtonKennung = ""
        Me.btnKarteNeigungAuf.StandardBlendMode = True
        Me.btnKarteNeigungAuf.StandardBorderSize = True
        Me.btnKarteNeigungAuf.StandardBorderWidth3D = True
        Me.btnKarteNeigungAuf.StandardCornerRoundness = True
        Me.btnKarteNeigungAuf.StandardForeColor = True
        Me.btnKarteNeigungAuf.StandardIlluminationAngle = True
        Me.btnKarteNeigungAuf.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKarteNeigungAuf, resources.GetString("btnKarteNeigungAuf.ToolTip"))
        Me.btnKarteNeigungAuf.UseVisualStyleBackColor = True
        '
        'btnKatalogLaden
        '
        Me.btnKatalogLaden.AccessibleDescription = Nothing
        Me.btnKatalogLaden.AccessibleName = Nothing
        Me.btnKatalogLaden.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnKatalogLaden.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKatalogLaden, "btnKatalogLaden")
        Me.btnKatalogLaden.BackgroundImage = Nothing
        Me.btnKatalogLaden.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnKatalogLaden.BorderColor = System.Drawing.Color.LightGray
        Me.btnKatalogLaden.BorderWidth3D = 4
        Me.btnKatalogLaden.CheckButton = False
        Me.btnKatalogLaden.Checked = False
        Me.btnKatalogLaden.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKatalogLaden.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKatalogLaden.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKatalogLaden.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKatalogLaden.CornerRoundness = 100
        Me.btnKatalogLaden.FaktorHeight = 1.0!
        Me.btnKatalogLaden.FaktorWidth = 1.0!
        Me.btnKatalogLaden.ForeColor = System.Drawing.Color.Navy
        Me.btnKatalogLaden.IlluminationAngle = 90
        Me.btnKatalogLaden.Image = My.Resources.Resources.katalog_karte
        Me.btnKatalogLaden.ImageChecked = Nothing
        Me.btnKatalogLaden.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKatalogLaden.InverseColors = False
        Me.btnKatalogLaden.LocationX = 0.0!
        Me.btnKatalogLaden.LocationY = 2.0!
        Me.btnKatalogLaden.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnKatalogLaden.MenuElement = False
        Me.btnKatalogLaden.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKatalogLaden.Name = "btnKatalogLaden"
        Me.btnKatalogLaden.Opacity = 100
        Me.btnKatalogLaden.OpacityOnChecked = 100
        Me.btnKatalogLaden.OpacityOnMouseMove = 100
        Me.btnKatalogLaden.PressButton = False
        Me.btnKatalogLaden.PressButtonDelayFirstEvent = True
        Me.btnKatalogLaden.PressButtonIntervall = 100
        Me.btnKatalogLaden.RadioButton = False
        Me.btnKatalogLaden.RadioButtonKennung = ""
        Me.btnKatalogLaden.StandardBlendMode = True
        Me.btnKatalogLaden.StandardBorderSize = True
        Me.btnKatalogLaden.StandardBorderWidth3D = True
        Me.btnKatalogLaden.StandardCornerRoundness = True
        Me.btnKatalogLaden.StandardForeColor = True
        Me.btnKatalogLaden.StandardIlluminationAngle = True
        Me.btnKatalogLaden.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKatalogLaden, resources.GetString("btnKatalogLaden.ToolTip"))
        Me.btnKatalogLaden.UseVisualStyleBackColor = True
        '
        'btnKatalogWahl
        '
        Me.btnKatalogWahl.AccessibleDescription = Nothing
        Me.btnKatalogWahl.AccessibleName = Nothing
        Me.btnKatalogWahl.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnKatalogWahl.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKatalogWahl, "btnKatalogWahl")
        Me.btnKatalogWahl.BackgroundImage = Nothing
        Me.btnKatalogWahl.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnKatalogWahl.BorderColor = System.Drawing.Color.LightGray
        Me.btnKatalogWahl.BorderWidth3D = 4
        Me.btnKatalogWahl.CheckButton = False
        Me.btnKatalogWahl.Checked = False
        Me.btnKatalogWahl.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKatalogWahl.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKatalogWahl.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKatalogWahl.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKatalogWahl.CornerRoundness = 100
        Me.btnKatalogWahl.FaktorHeight = 1.0!
        Me.btnKatalogWahl.FaktorWidth = 1.0!
        Me.btnKatalogWahl.ForeColor = System.Drawing.Color.Navy
        Me.btnKatalogWahl.IlluminationAngle = 90
        Me.btnKatalogWahl.Image = My.Resources.Resources.katalog_auswahl
        Me.btnKatalogWahl.ImageChecked = Nothing
        Me.btnKatalogWahl.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKatalogWahl.InverseColors = False
        Me.btnKatalogWahl.LocationX = 0.0!
        Me.btnKatalogWahl.LocationY = 3.0!
        Me.btnKatalogWahl.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnKatalogWahl.MenuElement = False
        Me.btnKatalogWahl.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKatalogWahl.Name = "btnKatalogWahl"
        Me.btnKatalogWahl.Opacity = 100
        Me.btnKatalogWahl.OpacityOnChecked = 100
        Me.btnKatalogWahl.OpacityOnMouseMove = 100
        Me.btnKatalogWahl.PressButton = False
        Me.btnKatalogWahl.PressButtonDelayFirstEvent = True
        Me.btnKatalogWahl.PressButtonIntervall = 100
        Me.btnKatalogWahl.RadioButton = False
        Me.btnKatalogWahl.RadioButtonKennung = ""
        Me.btnKatalogWahl.StandardBlendMode = True
        Me.btnKatalogWahl.StandardBorderSize = True
        Me.btnKatalogWahl.StandardBorderWidth3D = True
        Me.btnKatalogWahl.StandardCornerRoundness = True
        Me.btnKatalogWahl.StandardForeColor = True
        Me.btnKatalogWahl.StandardIlluminationAngle = True
        Me.btnKatalogWahl.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKatalogWahl, resources.GetString("btnKatalogWahl.ToolTip"))
        Me.btnKatalogWahl.UseVisualStyleBackColor = True
        '
        'btnNavKarte
        '
        Me.btnNavKarte.AccessibleDescription = Nothing
        Me.btnNavKarte.AccessibleName = Nothing
        Me.btnNavKarte.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnNavKarte.AlwaysDisabled = False
        resources.ApplyResources(Me.btnNavKarte, "btnNavKarte")
        Me.btnNavKarte.BackgroundImage = Nothing
        Me.btnNavKarte.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnNavKarte.BorderColor = System.Drawing.Color.LightGray
        Me.btnNavKarte.BorderWidth3D = 4
        Me.btnNavKarte.CheckButton = False
        Me.btnNavKarte.Checked = False
        Me.btnNavKarte.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnNavKarte.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNavKarte.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNavKarte.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnNavKarte.CornerRoundness = 100
        Me.btnNavKarte.FaktorHeight = 1.0!
        Me.btnNavKarte.FaktorWidth = 1.0!
        Me.btnNavKarte.ForeColor = System.Drawing.Color.Navy
        Me.btnNavKarte.IlluminationAngle = 90
        Me.btnNavKarte.Image = My.Resources.Resources.katalog_detailkarte
        Me.btnNavKarte.ImageChecked = Nothing
        Me.btnNavKarte.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnNavKarte.InverseColors = False
        Me.btnNavKarte.LocationX = 1.0!
        Me.btnNavKarte.LocationY = 2.0!
        Me.btnNavKarte.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnNavKarte.MenuElement = False
        Me.btnNavKarte.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnNavKarte.Name = "btnNavKarte"
        Me.btnNavKarte.Opacity = 100
        Me.btnNavKarte.OpacityOnChecked = 100
        Me.btnNavKarte.OpacityOnMouseMove = 100
        Me.btnNavKarte.PressButton = False
        Me.btnNavKarte.PressButtonDelayFirstEvent = True
        Me.btnNavKarte.PressButtonIntervall = 100
        Me.btnNavKarte.RadioButton = False
        Me.btnNavKarte.RadioButtonKennung = ""
        Me.btnNavKarte.StandardBlendMode = True
        Me.btnNavKarte.StandardBorderSize = True
        Me.btnNavKarte.StandardBorderWidth3D = True
        Me.btnNavKarte.StandardCornerRoundness = True
        Me.btnNavKarte.StandardForeColor = True
        Me.btnNavKarte.StandardIlluminationAngle = True
        Me.btnNavKarte.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnNavKarte, resources.GetString("btnNavKarte.ToolTip"))
        Me.btnNavKarte.UseVisualStyleBackColor = True
        '
        'BtnMassstabMinus
        '
        Me.BtnMassstabMinus.AccessibleDescription = Nothing
        Me.BtnMassstabMinus.AccessibleName = Nothing
        Me.BtnMassstabMinus.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.BtnMassstabMinus.AlwaysDisabled = False
        resources.ApplyResources(Me.BtnMassstabMinus, "BtnMassstabMinus")
        Me.BtnMassstabMinus.BackgroundImage = Nothing
        Me.BtnMassstabMinus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.BtnMassstabMinus.BorderColor = System.Drawing.Color.LightGray
        Me.BtnMassstabMinus.BorderWidth3D = 4
        Me.BtnMassstabMinus.CheckButton = False
        Me.BtnMassstabMinus.Checked = False
        Me.BtnMassstabMinus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.BtnMassstabMinus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.BtnMassstabMinus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.BtnMassstabMinus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.BtnMassstabMinus.CornerRoundness = 100
        Me.BtnMassstabMinus.FaktorHeight = 1.0!
        Me.BtnMassstabMinus.FaktorWidth = 2.0!
        Me.BtnMassstabMinus.ForeColor = System.Drawing.Color.Navy
        Me.BtnMassstabMinus.IlluminationAngle = 90
        Me.BtnMassstabMinus.Image = Nothing
        Me.BtnMassstabMinus.ImageChecked = Nothing
        Me.BtnMassstabMinus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BtnMassstabMinus.InverseColors = False
        Me.BtnMassstabMinus.LocationX = 5.0!
        Me.BtnMassstabMinus.LocationY = 0.0!
        Me.BtnMassstabMinus.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.BtnMassstabMinus.MenuElement = False
        Me.BtnMassstabMinus.MouseOverColor = System.Drawing.Color.Yellow
        Me.BtnMassstabMinus.Name = "BtnMassstabMinus"
        Me.BtnMassstabMinus.Opacity = 100
        Me.BtnMassstabMinus.OpacityOnChecked = 100
        Me.BtnMassstabMinus.OpacityOnMouseMove = 100
        Me.BtnMassstabMinus.PressButton = False
        Me.BtnMassstabMinus.PressButtonDelayFirstEvent = True
        Me.BtnMassstabMinus.PressButtonIntervall = 100
        Me.BtnMassstabMinus.RadioButton = False
        Me.BtnMassstabMinus.RadioButtonKennung = ""
        Me.BtnMassstabMinus.StandardBlendMode = True
        Me.BtnMassstabMinus.StandardBorderSize = True
        Me.BtnMassstabMinus.StandardBorderWidth3D = True
        Me.BtnMassstabMinus.StandardCornerRoundness = True
        Me.BtnMassstabMinus.StandardForeColor = True
        Me.BtnMassstabMinus.StandardIlluminationAngle = True
        Me.BtnMassstabMinus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.BtnMassstabMinus, resources.GetString("BtnMassstabMinus.ToolTip"))
        Me.BtnMassstabMinus.UseVisualStyleBackColor = True
        '
        'btnEnde
        '
        Me.btnEnde.AccessibleDescription = Nothing
        Me.btnEnde.AccessibleName = Nothing
        Me.btnEnde.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnEnde.AlwaysDisabled = False
        resources.ApplyResources(Me.btnEnde, "btnEnde")
        Me.btnEnde.BackgroundImage = Nothing
        Me.btnEnde.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnEnde.BorderColor = System.Drawing.Color.LightGray
        Me.btnEnde.BorderWidth3D = 4
        Me.btnEnde.CheckButton = False
        Me.btnEnde.Checked = False
        Me.btnEnde.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnEnde.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEnde.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEnde.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnEnde.CornerRoundness = 100
        Me.btnEnde.FaktorHeight = 1.0!
        Me.btnEnde.FaktorWidth = 1.0!
        Me.btnEnde.ForeColor = System.Drawing.Color.Navy
        Me.btnEnde.IlluminationAngle = 90
        Me.btnEnde.Image = My.Resources.Resources.EndeBild
        Me.btnEnde.ImageChecked = Nothing
        Me.btnEnde.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnEnde.InverseColors = False
        Me.btnEnde.LocationX = 0.0!
        Me.btnEnde.LocationY = 0.0!
        Me.btnEnde.MenuBereich = BelneNix.DKConst.enumMenuBereich.Charts
        Me.btnEnde.MenuElement = False
        Me.btnEnde.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnEnde.Name = "btnEnde"
        Me.btnEnde.Opacity = 100
        Me.btnEnde.OpacityOnChecked = 100
        Me.btnEnde.OpacityOnMouseMove = 100
        Me.btnEnde.PressButton = False
        Me.btnEnde.PressButtonDelayFirstEvent = True
        Me.btnEnde.PressButtonIntervall = 100
        Me.btnEnde.RadioButton = False
        Me.btnEnde.RadioButtonKennung = ""
        Me.btnEnde.StandardBlendMode = True
        Me.btnEnde.StandardBorderSize = True
        Me.btnEnde.StandardBorderWidth3D = True
        Me.btnEnde.StandardCornerRoundness = True
        Me.btnEnde.StandardForeColor = True
        Me.btnEnde.StandardIlluminationAngle = True
        Me.btnEnde.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnEnde, resources.GetString("btnEnde.ToolTip"))
        Me.btnEnde.UseVisualStyleBackColor = True
        '
        'btnKurs_Up
        '
        Me.btnKurs_Up.AccessibleDescription = Nothing
        Me.btnKurs_Up.AccessibleName = Nothing
        Me.btnKurs_Up.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnKurs_Up.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKurs_Up, "btnKurs_Up")
        Me.btnKurs_Up.BackgroundImage = Nothing
        Me.btnKurs_Up.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnKurs_Up.BorderColor = System.Drawing.Color.LightGray
        Me.btnKurs_Up.BorderWidth3D = 4
        Me.btnKurs_Up.CheckButton = True
        Me.btnKurs_Up.Checked = False
        Me.btnKurs_Up.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKurs_Up.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKurs_Up.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKurs_Up.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKurs_Up.CornerRoundness = 100
        Me.btnKurs_Up.FaktorHeight = 1.0!
        Me.btnKurs_Up.FaktorWidth = 1.0!
        Me.btnKurs_Up.ForeColor = System.Drawing.Color.Navy
        Me.btnKurs_Up.IlluminationAngle = 90
        Me.btnKurs_Up.Image = My.Resources.Resources.Kurs_Up
        Me.btnKurs_Up.ImageChecked = Nothing
        Me.btnKurs_Up.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKurs_Up.InverseColors = False
        Me.btnKurs_Up.LocationX = 2.0!
        Me.btnKurs_Up.LocationY = 1.0!
        Me.btnKurs_Up.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnKurs_Up.MenuElement = False
        Me.btnKurs_Up.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKurs_Up.Name = "btnKurs_Up"
        Me.btnKurs_Up.Opacity = 100
        Me.btnKurs_Up.OpacityOnChecked = 100
        Me.btnKurs_Up.OpacityOnMouseMove = 100
        Me.btnKurs_Up.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Left
        Me.btnKurs_Up.PressButton = False
        Me.btnKurs_Up.PressButtonDelayFirstEvent = True
        Me.btnKurs_Up.PressButtonIntervall = 100
        Me.btnKurs_Up.RadioButton = False
        Me.btnKurs_Up.RadioButtonKennung = "KursNorth_Up_1"
        Me.btnKurs_Up.StandardBlendMode = True
        Me.btnKurs_Up.StandardBorderSize = True
        Me.btnKurs_Up.StandardBorderWidth3D = True
        Me.btnKurs_Up.StandardCornerRoundness = True
        Me.btnKurs_Up.StandardForeColor = True
        Me.btnKurs_Up.StandardIlluminationAngle = True
        Me.btnKurs_Up.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKurs_Up, resources.GetString("btnKurs_Up.ToolTip"))
        Me.btnKurs_Up.UseVisualStyleBackColor = True
        '
        'btnRoute_PktDel
        '
        Me.btnRoute_PktDel.AccessibleDescription = Nothing
        Me.btnRoute_PktDel.AccessibleName = Nothing
        Me.btnRoute_PktDel.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnRoute_PktDel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRoute_PktDel, "btnRoute_PktDel")
        Me.btnRoute_PktDel.BackgroundImage = Nothing
        Me.btnRoute_PktDel.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnRoute_PktDel.BorderColor = System.Drawing.Color.LightGray
        Me.btnRoute_PktDel.BorderWidth3D = 4
        Me.btnRoute_PktDel.CheckButton = True
        Me.btnRoute_PktDel.Checked = False
        Me.btnRoute_PktDel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRoute_PktDel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktDel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRoute_PktDel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRoute_PktDel.CornerRoundness = 100
        Me.btnRoute_PktDel.FaktorHeight = 1.0!
        Me.btnRoute_PktDel.FaktorWidth = 1.5!
        Me.btnRoute_PktDel.ForeColor = System.Drawing.Color.Navy
        Me.btnRoute_PktDel.IlluminationAngle = 90
        Me.btnRoute_PktDel.Image = My.Resources.Resources.Routen_WP_Del
        Me.btnRoute_PktDel.ImageChecked = Nothing
        Me.btnRoute_PktDel.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnRoute_PktDel.InverseColors = False
        Me.btnRoute_PktDel.LocationX = 4.5!
        Me.btnRoute_PktDel.LocationY = 0.0!
        Me.btnRoute_PktDel.MenuBereich = BelneNix.DKConst.enumMenuBereich.Routing
        Me.btnRoute_PktDel.MenuElement = False
        Me.btnRoute_PktDel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRoute_PktDel.Name = "btnRoute_PktDel"
        Me.btnRoute_PktDel.Opacity = 100
        Me.btnRoute_PktDel.OpacityOnChecked = 100
        Me.btnRoute_PktDel.OpacityOnMouseMove = 100
        Me.btnRoute_PktDel.PressButton = False
        Me.btnRoute_PktDel.PressButtonDelayFirstEvent = True
        Me.btnRoute_PktDel.PressButtonIntervall = 100
        Me.btnRoute_PktDel.RadioButton = False
        Me.btnRoute_PktDel.RadioButtonKennung = ""
        Me.btnRoute_PktDel.StandardBlendMode = True
        Me.btnRoute_PktDel.StandardBorderSize = True
        Me.btnRoute_PktDel.StandardBorderWidth3D = True
        Me.btnRoute_PktDel.StandardCornerRoundness = True
        Me.btnRoute_PktDel.StandardForeColor = True
        Me.btnRoute_PktDel.StandardIlluminationAngle = True
        Me.btnRoute_PktDel.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnRoute_PktDel, resources.GetString("btnRoute_PktDel.ToolTip"))
        Me.btnRoute_PktDel.UseVisualStyleBackColor = True
        '
        'btnESC
        '
        Me.btnESC.AccessibleDescription = Nothing
        Me.btnESC.AccessibleName = Nothing
        Me.btnESC.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnESC.AlwaysDisabled = False
        resources.ApplyResources(Me.btnESC, "btnESC")
        Me.btnESC.BackgroundImage = Nothing
        Me.btnESC.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnESC.BorderColor = System.Drawing.Color.LightGray
        Me.btnESC.BorderWidth3D = 4
        Me.btnESC.CheckButton = False
        Me.btnESC.Checked = False
        Me.btnESC.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnESC.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnESC.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnESC.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnESC.CornerRoundness = 100
        Me.btnESC.FaktorHeight = 1.0!
        Me.btnESC.FaktorWidth = 1.0!
        Me.btnESC.ForeColor = System.Drawing.Color.Navy
        Me.btnESC.IlluminationAngle = 90
        Me.btnESC.Image = My.Resources.Resources.Reset
        Me.btnESC.ImageChecked = Nothing
        Me.btnESC.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnESC.InverseColors = False
        Me.btnESC.LocationX = 0.0!
        Me.btnESC.LocationY = 1.0!
        Me.btnESC.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnESC.MenuElement = False
        Me.btnESC.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnESC.Name = "btnESC"
        Me.btnESC.Opacity = 100
        Me.btnESC.OpacityOnChecked = 100
        Me.btnESC.OpacityOnMouseMove = 100
        Me.btnESC.PressButton = False
        Me.btnESC.PressButtonDelayFirstEvent = True
        Me.btnESC.PressButtonIntervall = 100
        Me.btnESC.RadioButton = False
        Me.btnESC.RadioButtonKennung = ""
        Me.btnESC.StandardBlendMode = True
        Me.btnESC.StandardBorderSize = True
        Me.btnESC.StandardBorderWidth3D = True
        Me.btnESC.StandardCornerRoundness = True
        Me.btnESC.StandardForeColor = True
        Me.btnESC.StandardIlluminationAngle = True
        Me.btnESC.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnESC, resources.GetString("btnESC.ToolTip"))
        Me.btnESC.UseVisualStyleBackColor = True
        '
        'btnKarteZentr
        '
        Me.btnKarteZentr.AccessibleDescription = Nothing
        Me.btnKarteZentr.AccessibleName = Nothing
        Me.btnKarteZentr.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.btnKarteZentr.Aktion = BelneNix.DKConst.enumProgrammState.Automatic
        Me.btnKarteZentr.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKarteZentr, "btnKarteZentr")
        Me.btnKarteZentr.BackgroundImage = Nothing
        Me.btnKarteZentr.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Building
        Me.btnKarteZentr.BorderColor = System.Drawing.Color.LightGray
        Me.btnKarteZentr.BorderWidth3D = 4
        Me.btnKarteZentr.CheckButton = True
        Me.btnKarteZentr.Checked = False
        Me.btnKarteZentr.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKarteZentr.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteZentr.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarteZentr.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKarteZentr.CornerRoundness = 100
        Me.btnKarteZentr.FaktorHeight = 1.0!
        Me.btnKarteZentr.FaktorWidth = 1.0!
        Me.btnKarteZentr.ForeColor = System.Drawing.Color.Navy
        Me.btnKarteZentr.IlluminationAngle = 90
        Me.btnKarteZentr.Image = My.Resources.Resources.FixierungGPSPos
        Me.btnKarteZentr.ImageChecked = Nothing
        Me.btnKarteZentr.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnKarteZentr.InverseColors = False
        Me.btnKarteZentr.LocationX = 7.0!
        Me.btnKarteZentr.LocationY = 1.0!
        Me.btnKarteZentr.MenuBereich = BelneNix.DKConst.enumMenuBereich.Kartenansicht
        Me.btnKarteZentr.MenuElement = False
        Me.btnKarteZentr.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKarteZentr.Name = "btnKarteZentr"
        Me.btnKarteZentr.Opacity = 100
        Me.btnKarteZentr.OpacityOnChecked = 100
        Me.btnKarteZentr.OpacityOnMouseMove = 100
        Me.btnKarteZentr.PressButton = False
        Me.btnKarteZentr.PressButtonDelayFirstEvent = True
        Me.btnKarteZentr.PressButtonIntervall = 100
    End Sub

End Class
