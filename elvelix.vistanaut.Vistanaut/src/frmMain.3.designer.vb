Partial Public Class frmMain
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'btnKarteZentr
        '
        Me.btnKarteZentr.RadioButton = False
        Me.btnKarteZentr.RadioButtonKennung = ""
        Me.btnKarteZentr.StandardBlendMode = True
        Me.btnKarteZentr.StandardBorderSize = True
        Me.btnKarteZentr.StandardBorderWidth3D = True
        Me.btnKarteZentr.StandardCornerRoundness = True
        Me.btnKarteZentr.StandardForeColor = True
        Me.btnKarteZentr.StandardIlluminationAngle = True
        Me.btnKarteZentr.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnKarteZentr, resources.GetString("btnKarteZentr.ToolTip"))
        Me.btnKarteZentr.UseVisualStyleBackColor = True
        '
        'btnWetterStroemung
        '
        Me.btnWetterStroemung.AccessibleDescription = Nothing
        Me.btnWetterStroemung.AccessibleName = Nothing
        Me.btnWetterStroemung.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnWetterStroemung.AlwaysDisabled = True
        resources.ApplyResources(Me.btnWetterStroemung, "btnWetterStroemung")
        Me.btnWetterStroemung.BackgroundImage = Nothing
        Me.btnWetterStroemung.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnWetterStroemung.BorderColor = System.Drawing.Color.LightGray
        Me.btnWetterStroemung.BorderWidth3D = 4
        Me.btnWetterStroemung.CheckButton = True
        Me.btnWetterStroemung.Checked = False
        Me.btnWetterStroemung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWetterStroemung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWetterStroemung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWetterStroemung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWetterStroemung.CornerRoundness = 100
        Me.btnWetterStroemung.FaktorHeight = 1.0!
        Me.btnWetterStroemung.FaktorWidth = 1.0!
        Me.btnWetterStroemung.ForeColor = System.Drawing.Color.Navy
        Me.btnWetterStroemung.IlluminationAngle = 90
        Me.btnWetterStroemung.Image = My.Resources.Resources.Wetter_klein
        Me.btnWetterStroemung.ImageChecked = Nothing
        Me.btnWetterStroemung.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnWetterStroemung.InverseColors = False
        Me.btnWetterStroemung.LocationX = 2.0!
        Me.btnWetterStroemung.LocationY = 0.0!
        Me.btnWetterStroemung.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnWetterStroemung.MenuElement = False
        Me.btnWetterStroemung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWetterStroemung.Name = "btnWetterStroemung"
        Me.btnWetterStroemung.Opacity = 100
        Me.btnWetterStroemung.OpacityOnChecked = 100
        Me.btnWetterStroemung.OpacityOnMouseMove = 100
        Me.btnWetterStroemung.PressButton = False
        Me.btnWetterStroemung.PressButtonDelayFirstEvent = True
        Me.btnWetterStroemung.PressButtonIntervall = 100
        Me.btnWetterStroemung.RadioButton = False
        Me.btnWetterStroemung.RadioButtonKennung = ""
        Me.btnWetterStroemung.StandardBlendMode = True
        Me.btnWetterStroemung.StandardBorderSize = True
        Me.btnWetterStroemung.StandardBorderWidth3D = True
        Me.btnWetterStroemung.StandardCornerRoundness = True
        Me.btnWetterStroemung.StandardForeColor = True
        Me.btnWetterStroemung.StandardIlluminationAngle = True
        Me.btnWetterStroemung.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnWetterStroemung, resources.GetString("btnWetterStroemung.ToolTip"))
        Me.btnWetterStroemung.UseVisualStyleBackColor = True
        '
        'btnNachtsichtModus
        '
        Me.btnNachtsichtModus.AccessibleDescription = Nothing
        Me.btnNachtsichtModus.AccessibleName = Nothing
        Me.btnNachtsichtModus.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnNachtsichtModus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnNachtsichtModus, "btnNachtsichtModus")
        Me.btnNachtsichtModus.BackgroundImage = Nothing
        Me.btnNachtsichtModus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnNachtsichtModus.BorderColor = System.Drawing.Color.LightGray
        Me.btnNachtsichtModus.BorderWidth3D = 4
        Me.btnNachtsichtModus.CheckButton = True
        Me.btnNachtsichtModus.Checked = False
        Me.btnNachtsichtModus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnNachtsichtModus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNachtsichtModus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNachtsichtModus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnNachtsichtModus.CornerRoundness = 100
        Me.btnNachtsichtModus.FaktorHeight = 1.0!
        Me.btnNachtsichtModus.FaktorWidth = 1.0!
        Me.btnNachtsichtModus.ForeColor = System.Drawing.Color.Navy
        Me.btnNachtsichtModus.IlluminationAngle = 90
        Me.btnNachtsichtModus.Image = My.Resources.Resources.Nachsichtmodus
        Me.btnNachtsichtModus.ImageChecked = Nothing
        Me.btnNachtsichtModus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnNachtsichtModus.InverseColors = False
        Me.btnNachtsichtModus.LocationX = 6.0!
        Me.btnNachtsichtModus.LocationY = 1.0!
        Me.btnNachtsichtModus.MenuBereich = BelneNix.DKConst.enumMenuBereich.AnzeigeOptionen
        Me.btnNachtsichtModus.MenuElement = False
        Me.btnNachtsichtModus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnNachtsichtModus.Name = "btnNachtsichtModus"
        Me.btnNachtsichtModus.Opacity = 100
        Me.btnNachtsichtModus.OpacityOnChecked = 100
        Me.btnNachtsichtModus.OpacityOnMouseMove = 100
        Me.btnNachtsichtModus.PressButton = False
        Me.btnNachtsichtModus.PressButtonDelayFirstEvent = True
        Me.btnNachtsichtModus.PressButtonIntervall = 100
        Me.btnNachtsichtModus.RadioButton = False
        Me.btnNachtsichtModus.RadioButtonKennung = ""
        Me.btnNachtsichtModus.StandardBlendMode = True
        Me.btnNachtsichtModus.StandardBorderSize = True
        Me.btnNachtsichtModus.StandardBorderWidth3D = True
        Me.btnNachtsichtModus.StandardCornerRoundness = True
        Me.btnNachtsichtModus.StandardForeColor = True
        Me.btnNachtsichtModus.StandardIlluminationAngle = True
        Me.btnNachtsichtModus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnNachtsichtModus, resources.GetString("btnNachtsichtModus.ToolTip"))
        Me.btnNachtsichtModus.UseVisualStyleBackColor = True
        '
        'btnAIS
        '
        Me.btnAIS.AccessibleDescription = Nothing
        Me.btnAIS.AccessibleName = Nothing
        Me.btnAIS.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnAIS.AlwaysDisabled = True
        resources.ApplyResources(Me.btnAIS, "btnAIS")
        Me.btnAIS.BackgroundImage = Nothing
        Me.btnAIS.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnAIS.BorderColor = System.Drawing.Color.LightGray
        Me.btnAIS.BorderWidth3D = 4
        Me.btnAIS.CheckButton = True
        Me.btnAIS.Checked = False
        Me.btnAIS.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnAIS.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAIS.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAIS.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAIS.CornerRoundness = 100
        Me.btnAIS.FaktorHeight = 1.0!
        Me.btnAIS.FaktorWidth = 1.0!
        Me.btnAIS.ForeColor = System.Drawing.Color.Navy
        Me.btnAIS.IlluminationAngle = 90
        Me.btnAIS.Image = My.Resources.Resources.AIS_NoSign
        Me.btnAIS.ImageChecked = Nothing
        Me.btnAIS.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAIS.InverseColors = False
        Me.btnAIS.LocationX = 6.0!
        Me.btnAIS.LocationY = 0.0!
        Me.btnAIS.MenuBereich = BelneNix.DKConst.enumMenuBereich.AnzeigeOptionen
        Me.btnAIS.MenuElement = False
        Me.btnAIS.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAIS.Name = "btnAIS"
        Me.btnAIS.Opacity = 100
        Me.btnAIS.OpacityOnChecked = 100
        Me.btnAIS.OpacityOnMouseMove = 100
        Me.btnAIS.PressButton = False
        Me.btnAIS.PressButtonDelayFirstEvent = True
        Me.btnAIS.PressButtonIntervall = 100
        Me.btnAIS.RadioButton = False
        Me.btnAIS.RadioButtonKennung = ""
        Me.btnAIS.StandardBlendMode = True
        Me.btnAIS.StandardBorderSize = True
        Me.btnAIS.StandardBorderWidth3D = True
        Me.btnAIS.StandardCornerRoundness = True
        Me.btnAIS.StandardForeColor = False
        Me.btnAIS.StandardIlluminationAngle = True
        Me.btnAIS.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAIS, resources.GetString("btnAIS.ToolTip"))
        Me.btnAIS.UseVisualStyleBackColor = True
        '
        'panWegpunkte
        '
        Me.panWegpunkte.AccessibleDescription = Nothing
        Me.panWegpunkte.AccessibleName = Nothing
        resources.ApplyResources(Me.panWegpunkte, "panWegpunkte")
        Me.panWegpunkte.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panWegpunkte.BackgroundImage = Nothing
        Me.panWegpunkte.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panWegpunkte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWegpunkte.BorderWidth = 3
        Me.panWegpunkte.Controls.Add(Me.btnWP_Add)
        Me.panWegpunkte.Controls.Add(Me.btnWP_Save)
        Me.panWegpunkte.Controls.Add(Me.btnWP_Load)
        Me.panWegpunkte.Controls.Add(Me.btnPositionWP)
        Me.panWegpunkte.Controls.Add(Me.btnWP_Aus)
        Me.panWegpunkte.Font = Nothing
        Me.panWegpunkte.Image = Nothing
        Me.panWegpunkte.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWegpunkte.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panWegpunkte.Name = "panWegpunkte"
        Me.ToolTip_DK1.SetToolTip(Me.panWegpunkte, resources.GetString("panWegpunkte.ToolTip"))
        Me.panWegpunkte.Typ = BelneNix.PanelMenu_DK.enumTyp.MenuItemBox
        '
        'btnWP_Add
        '
        Me.btnWP_Add.AccessibleDescription = Nothing
        Me.btnWP_Add.AccessibleName = Nothing
        Me.btnWP_Add.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnWP_Add.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWP_Add, "btnWP_Add")
        Me.btnWP_Add.BackgroundImage = Nothing
        Me.btnWP_Add.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnWP_Add.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Add.BorderWidth3D = 4
        Me.btnWP_Add.CheckButton = True
        Me.btnWP_Add.Checked = False
        Me.btnWP_Add.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Add.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Add.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Add.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Add.CornerRoundness = 100
        Me.btnWP_Add.FaktorHeight = 1.0!
        Me.btnWP_Add.FaktorWidth = 1.5!
        Me.btnWP_Add.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Add.IlluminationAngle = 90
        Me.btnWP_Add.Image = My.Resources.Resources.WP_set
        Me.btnWP_Add.ImageChecked = Nothing
        Me.btnWP_Add.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnWP_Add.InverseColors = False
        Me.btnWP_Add.LocationX = 0.0!
        Me.btnWP_Add.LocationY = 0.0!
        Me.btnWP_Add.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnWP_Add.MenuElement = False
        Me.btnWP_Add.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWP_Add.Name = "btnWP_Add"
        Me.btnWP_Add.Opacity = 100
        Me.btnWP_Add.OpacityOnChecked = 100
        Me.btnWP_Add.OpacityOnMouseMove = 100
        Me.btnWP_Add.PressButton = False
        Me.btnWP_Add.PressButtonDelayFirstEvent = True
        Me.btnWP_Add.PressButtonIntervall = 100
        Me.btnWP_Add.RadioButton = False
        Me.btnWP_Add.RadioButtonKennung = ""
        Me.btnWP_Add.StandardBlendMode = True
        Me.btnWP_Add.StandardBorderSize = True
        Me.btnWP_Add.StandardBorderWidth3D = True
        Me.btnWP_Add.StandardCornerRoundness = True
        Me.btnWP_Add.StandardForeColor = True
        Me.btnWP_Add.StandardIlluminationAngle = True
        Me.btnWP_Add.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnWP_Add, resources.GetString("btnWP_Add.ToolTip"))
        Me.btnWP_Add.UseVisualStyleBackColor = True
        '
        'btnWP_Save
        '
        Me.btnWP_Save.AccessibleDescription = Nothing
        Me.btnWP_Save.AccessibleName = Nothing
        Me.btnWP_Save.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnWP_Save.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWP_Save, "btnWP_Save")
        Me.btnWP_Save.BackgroundImage = Nothing
        Me.btnWP_Save.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnWP_Save.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Save.BorderWidth3D = 4
        Me.btnWP_Save.CheckButton = False
        Me.btnWP_Save.Checked = False
        Me.btnWP_Save.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Save.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Save.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Save.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Save.CornerRoundness = 100
        Me.btnWP_Save.FaktorHeight = 1.0!
        Me.btnWP_Save.FaktorWidth = 1.5!
        Me.btnWP_Save.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Save.IlluminationAngle = 90
        Me.btnWP_Save.Image = My.Resources.Resources.Wp_save
        Me.btnWP_Save.ImageChecked = Nothing
        Me.btnWP_Save.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnWP_Save.InverseColors = False
        Me.btnWP_Save.LocationX = 4.5!
        Me.btnWP_Save.LocationY = 0.0!
        Me.btnWP_Save.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnWP_Save.MenuElement = False
        Me.btnWP_Save.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWP_Save.Name = "btnWP_Save"
        Me.btnWP_Save.Opacity = 100
        Me.btnWP_Save.OpacityOnChecked = 100
        Me.btnWP_Save.OpacityOnMouseMove = 100
        Me.btnWP_Save.PressButton = False
        Me.btnWP_Save.PressButtonDelayFirstEvent = True
        Me.btnWP_Save.PressButtonIntervall = 100
        Me.btnWP_Save.RadioButton = False
        Me.btnWP_Save.RadioButtonKennung = ""
        Me.btnWP_Save.StandardBlendMode = True
        Me.btnWP_Save.StandardBorderSize = True
        Me.btnWP_Save.StandardBorderWidth3D = True
        Me.btnWP_Save.StandardCornerRoundness = True
        Me.btnWP_Save.StandardForeColor = True
        Me.btnWP_Save.StandardIlluminationAngle = True
        Me.btnWP_Save.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnWP_Save, resources.GetString("btnWP_Save.ToolTip"))
        Me.btnWP_Save.UseVisualStyleBackColor = True
        '
        'btnWP_Load
        '
        Me.btnWP_Load.AccessibleDescription = Nothing
        Me.btnWP_Load.AccessibleName = Nothing
        Me.btnWP_Load.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnWP_Load.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWP_Load, "btnWP_Load")
        Me.btnWP_Load.BackgroundImage = Nothing
        Me.btnWP_Load.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnWP_Load.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Load.BorderWidth3D = 4
        Me.btnWP_Load.CheckButton = False
        Me.btnWP_Load.Checked = False
        Me.btnWP_Load.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Load.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Load.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Load.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Load.CornerRoundness = 100
        Me.btnWP_Load.FaktorHeight = 1.0!
        Me.btnWP_Load.FaktorWidth = 1.5!
        Me.btnWP_Load.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Load.IlluminationAngle = 90
        Me.btnWP_Load.Image = My.Resources.Resources.WP_load
        Me.btnWP_Load.ImageChecked = Nothing
        Me.btnWP_Load.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnWP_Load.InverseColors = False
        Me.btnWP_Load.LocationX = 3.0!
        Me.btnWP_Load.LocationY = 0.0!
        Me.btnWP_Load.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnWP_Load.MenuElement = False
        Me.btnWP_Load.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWP_Load.Name = "btnWP_Load"
        Me.btnWP_Load.Opacity = 100
        Me.btnWP_Load.OpacityOnChecked = 100
        Me.btnWP_Load.OpacityOnMouseMove = 100
        Me.btnWP_Load.PressButton = False
        Me.btnWP_Load.PressButtonDelayFirstEvent = True
        Me.btnWP_Load.PressButtonIntervall = 100
        Me.btnWP_Load.RadioButton = False
        Me.btnWP_Load.RadioButtonKennung = ""
        Me.btnWP_Load.StandardBlendMode = True
        Me.btnWP_Load.StandardBorderSize = True
        Me.btnWP_Load.StandardBorderWidth3D = True
        Me.btnWP_Load.StandardCornerRoundness = True
        Me.btnWP_Load.StandardForeColor = True
        Me.btnWP_Load.StandardIlluminationAngle = True
        Me.btnWP_Load.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnWP_Load, resources.GetString("btnWP_Load.ToolTip"))
        Me.btnWP_Load.UseVisualStyleBackColor = True
        '
        'btnPositionWP
        '
        Me.btnPositionWP.AccessibleDescription = Nothing
        Me.btnPositionWP.AccessibleName = Nothing
        Me.btnPositionWP.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnPositionWP.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPositionWP, "btnPositionWP")
        Me.btnPositionWP.BackgroundImage = Nothing
        Me.btnPositionWP.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnPositionWP.BorderColor = System.Drawing.Color.LightGray
        Me.btnPositionWP.BorderWidth3D = 4
        Me.btnPositionWP.CheckButton = False
        Me.btnPositionWP.Checked = False
        Me.btnPositionWP.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPositionWP.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPositionWP.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPositionWP.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPositionWP.CornerRoundness = 100
        Me.btnPositionWP.FaktorHeight = 1.0!
        Me.btnPositionWP.FaktorWidth = 1.5!
        Me.btnPositionWP.ForeColor = System.Drawing.Color.Navy
        Me.btnPositionWP.IlluminationAngle = 90
        Me.btnPositionWP.Image = My.Resources.Resources.Position
        Me.btnPositionWP.ImageChecked = Nothing
        Me.btnPositionWP.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPositionWP.InverseColors = False
        Me.btnPositionWP.LocationX = 1.5!
        Me.btnPositionWP.LocationY = 0.0!
        Me.btnPositionWP.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnPositionWP.MenuElement = False
        Me.btnPositionWP.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPositionWP.Name = "btnPositionWP"
        Me.btnPositionWP.Opacity = 100
        Me.btnPositionWP.OpacityOnChecked = 100
        Me.btnPositionWP.OpacityOnMouseMove = 100
        Me.btnPositionWP.PressButton = False
        Me.btnPositionWP.PressButtonDelayFirstEvent = True
        Me.btnPositionWP.PressButtonIntervall = 100
        Me.btnPositionWP.RadioButton = False
        Me.btnPositionWP.RadioButtonKennung = ""
        Me.btnPositionWP.StandardBlendMode = True
        Me.btnPositionWP.StandardBorderSize = True
        Me.btnPositionWP.StandardBorderWidth3D = True
        Me.btnPositionWP.StandardCornerRoundness = True
        Me.btnPositionWP.StandardForeColor = True
        Me.btnPositionWP.StandardIlluminationAngle = True
        Me.btnPositionWP.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPositionWP, resources.GetString("btnPositionWP.ToolTip"))
        Me.btnPositionWP.UseVisualStyleBackColor = True
        '
        'btnWP_Aus
        '
        Me.btnWP_Aus.AccessibleDescription = Nothing
        Me.btnWP_Aus.AccessibleName = Nothing
        Me.btnWP_Aus.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnWP_Aus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWP_Aus, "btnWP_Aus")
        Me.btnWP_Aus.BackgroundImage = Nothing
        Me.btnWP_Aus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnWP_Aus.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Aus.BorderWidth3D = 4
        Me.btnWP_Aus.CheckButton = False
        Me.btnWP_Aus.Checked = False
        Me.btnWP_Aus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Aus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Aus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Aus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Aus.CornerRoundness = 100
        Me.btnWP_Aus.FaktorHeight = 1.0!
        Me.btnWP_Aus.FaktorWidth = 1.5!
        Me.btnWP_Aus.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Aus.IlluminationAngle = 90
        Me.btnWP_Aus.Image = My.Resources.Resources.WP_aus
        Me.btnWP_Aus.ImageChecked = Nothing
        Me.btnWP_Aus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnWP_Aus.InverseColors = False
        Me.btnWP_Aus.LocationX = 6.0!
        Me.btnWP_Aus.LocationY = 0.0!
        Me.btnWP_Aus.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnWP_Aus.MenuElement = False
        Me.btnWP_Aus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWP_Aus.Name = "btnWP_Aus"
        Me.btnWP_Aus.Opacity = 100
        Me.btnWP_Aus.OpacityOnChecked = 100
        Me.btnWP_Aus.OpacityOnMouseMove = 100
        Me.btnWP_Aus.PressButton = False
        Me.btnWP_Aus.PressButtonDelayFirstEvent = True
        Me.btnWP_Aus.PressButtonIntervall = 100
        Me.btnWP_Aus.RadioButton = False
        Me.btnWP_Aus.RadioButtonKennung = ""
        Me.btnWP_Aus.StandardBlendMode = True
        Me.btnWP_Aus.StandardBorderSize = True
        Me.btnWP_Aus.StandardBorderWidth3D = True
        Me.btnWP_Aus.StandardCornerRoundness = True
        Me.btnWP_Aus.StandardForeColor = True
        Me.btnWP_Aus.StandardIlluminationAngle = True
        Me.btnWP_Aus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnWP_Aus, resources.GetString("btnWP_Aus.ToolTip"))
        Me.btnWP_Aus.UseVisualStyleBackColor = True
        '
        'panPeilung
        '
        Me.panPeilung.AccessibleDescription = Nothing
        Me.panPeilung.AccessibleName = Nothing
        resources.ApplyResources(Me.panPeilung, "panPeilung")
        Me.panPeilung.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panPeilung.BackgroundImage = Nothing
        Me.panPeilung.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panPeilung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPeilung.BorderWidth = 3
        Me.panPeilung.Controls.Add(Me.btnPeilungPlanortBezug)
        Me.panPeilung.Controls.Add(Me.btnPeilungGPSBezug)
        Me.panPeilung.Controls.Add(Me.btnPeilungKursAus)
        Me.panPeilung.Controls.Add(Me.btnPeilungWinkel)
        Me.panPeilung.Controls.Add(Me.btnPeilungWinkelMaus)
        Me.panPeilung.Font = Nothing
        Me.panPeilung.Image = Nothing
        Me.panPeilung.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPeilung.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPeilung.Name = "panPeilung"
        Me.ToolTip_DK1.SetToolTip(Me.panPeilung, resources.GetString("panPeilung.ToolTip"))
        Me.panPeilung.Typ = BelneNix.PanelMenu_DK.enumTyp.MenuItemBox
        '
        'btnPeilungPlanortBezug
        '
        Me.btnPeilungPlanortBezug.AccessibleDescription = Nothing
        Me.btnPeilungPlanortBezug.AccessibleName = Nothing
        Me.btnPeilungPlanortBezug.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnPeilungPlanortBezug.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPeilungPlanortBezug, "btnPeilungPlanortBezug")
        Me.btnPeilungPlanortBezug.BackgroundImage = Nothing
        Me.btnPeilungPlanortBezug.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnPeilungPlanortBezug.BorderColor = System.Drawing.Color.LightGray
        Me.btnPeilungPlanortBezug.BorderWidth3D = 4
        Me.btnPeilungPlanortBezug.CheckButton = True
        Me.btnPeilungPlanortBezug.Checked = False
        Me.btnPeilungPlanortBezug.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPeilungPlanortBezug.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungPlanortBezug.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungPlanortBezug.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPeilungPlanortBezug.CornerRoundness = 100
        Me.btnPeilungPlanortBezug.FaktorHeight = 1.0!
        Me.btnPeilungPlanortBezug.FaktorWidth = 1.0!
        Me.btnPeilungPlanortBezug.ForeColor = System.Drawing.Color.Navy
        Me.btnPeilungPlanortBezug.IlluminationAngle = 90
        Me.btnPeilungPlanortBezug.Image = My.Resources.Resources.RefPos_Planort
        Me.btnPeilungPlanortBezug.ImageChecked = Nothing
        Me.btnPeilungPlanortBezug.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPeilungPlanortBezug.InverseColors = False
        Me.btnPeilungPlanortBezug.LocationX = 3.0!
        Me.btnPeilungPlanortBezug.LocationY = 0.0!
        Me.btnPeilungPlanortBezug.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnPeilungPlanortBezug.MenuElement = False
        Me.btnPeilungPlanortBezug.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPeilungPlanortBezug.Name = "btnPeilungPlanortBezug"
        Me.btnPeilungPlanortBezug.Opacity = 100
        Me.btnPeilungPlanortBezug.OpacityOnChecked = 100
        Me.btnPeilungPlanortBezug.OpacityOnMouseMove = 100
        Me.btnPeilungPlanortBezug.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Right
        Me.btnPeilungPlanortBezug.PressButton = False
        Me.btnPeilungPlanortBezug.PressButtonDelayFirstEvent = True
        Me.btnPeilungPlanortBezug.PressButtonIntervall = 100
        Me.btnPeilungPlanortBezug.RadioButton = True
        Me.btnPeilungPlanortBezug.RadioButtonKennung = "RefPosPeilung"
        Me.btnPeilungPlanortBezug.StandardBlendMode = True
        Me.btnPeilungPlanortBezug.StandardBorderSize = True
        Me.btnPeilungPlanortBezug.StandardBorderWidth3D = True
        Me.btnPeilungPlanortBezug.StandardCornerRoundness = True
        Me.btnPeilungPlanortBezug.StandardForeColor = True
        Me.btnPeilungPlanortBezug.StandardIlluminationAngle = True
        Me.btnPeilungPlanortBezug.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPeilungPlanortBezug, resources.GetString("btnPeilungPlanortBezug.ToolTip"))
        Me.btnPeilungPlanortBezug.UseVisualStyleBackColor = True
        '
        'btnPeilungGPSBezug
        '
        Me.btnPeilungGPSBezug.AccessibleDescription = Nothing
        Me.btnPeilungGPSBezug.AccessibleName = Nothing
        Me.btnPeilungGPSBezug.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnPeilungGPSBezug.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPeilungGPSBezug, "btnPeilungGPSBezug")
        Me.btnPeilungGPSBezug.BackgroundImage = Nothing
        Me.btnPeilungGPSBezug.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnPeilungGPSBezug.BorderColor = System.Drawing.Color.LightGray
        Me.btnPeilungGPSBezug.BorderWidth3D = 4
        Me.btnPeilungGPSBezug.CheckButton = True
        Me.btnPeilungGPSBezug.Checked = False
        Me.btnPeilungGPSBezug.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPeilungGPSBezug.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungGPSBezug.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungGPSBezug.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPeilungGPSBezug.CornerRoundness = 100
        Me.btnPeilungGPSBezug.FaktorHeight = 1.0!
        Me.btnPeilungGPSBezug.FaktorWidth = 1.0!
        Me.btnPeilungGPSBezug.ForeColor = System.Drawing.Color.Navy
        Me.btnPeilungGPSBezug.IlluminationAngle = 90
        Me.btnPeilungGPSBezug.Image = My.Resources.Resources.RefPos_GPS
        Me.btnPeilungGPSBezug.ImageChecked = Nothing
        Me.btnPeilungGPSBezug.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPeilungGPSBezug.InverseColors = False
        Me.btnPeilungGPSBezug.LocationX = 4.0!
        Me.btnPeilungGPSBezug.LocationY = 0.0!
        Me.btnPeilungGPSBezug.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnPeilungGPSBezug.MenuElement = False
        Me.btnPeilungGPSBezug.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPeilungGPSBezug.Name = "btnPeilungGPSBezug"
        Me.btnPeilungGPSBezug.Opacity = 100
        Me.btnPeilungGPSBezug.OpacityOnChecked = 100
        Me.btnPeilungGPSBezug.OpacityOnMouseMove = 100
        Me.btnPeilungGPSBezug.OpenSide = TeamControls_V2.ControlPaint.enmOpenSide.Left
        Me.btnPeilungGPSBezug.PressButton = False
        Me.btnPeilungGPSBezug.PressButtonDelayFirstEvent = True
        Me.btnPeilungGPSBezug.PressButtonIntervall = 100
        Me.btnPeilungGPSBezug.RadioButton = True
        Me.btnPeilungGPSBezug.RadioButtonKennung = "RefPosPeilung"
        Me.btnPeilungGPSBezug.StandardBlendMode = True
        Me.btnPeilungGPSBezug.StandardBorderSize = True
        Me.btnPeilungGPSBezug.StandardBorderWidth3D = True
        Me.btnPeilungGPSBezug.StandardCornerRoundness = True
        Me.btnPeilungGPSBezug.StandardForeColor = True
        Me.btnPeilungGPSBezug.StandardIlluminationAngle = True
        Me.btnPeilungGPSBezug.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPeilungGPSBezug, resources.GetString("btnPeilungGPSBezug.ToolTip"))
        Me.btnPeilungGPSBezug.UseVisualStyleBackColor = True
        '
        'btnPeilungKursAus
        '
        Me.btnPeilungKursAus.AccessibleDescription = Nothing
        Me.btnPeilungKursAus.AccessibleName = Nothing
        Me.btnPeilungKursAus.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnPeilungKursAus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPeilungKursAus, "btnPeilungKursAus")
        Me.btnPeilungKursAus.BackgroundImage = Nothing
        Me.btnPeilungKursAus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnPeilungKursAus.BorderColor = System.Drawing.Color.LightGray
        Me.btnPeilungKursAus.BorderWidth3D = 4
        Me.btnPeilungKursAus.CheckButton = False
        Me.btnPeilungKursAus.Checked = False
        Me.btnPeilungKursAus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPeilungKursAus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungKursAus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungKursAus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPeilungKursAus.CornerRoundness = 100
        Me.btnPeilungKursAus.FaktorHeight = 1.0!
        Me.btnPeilungKursAus.FaktorWidth = 1.5!
        Me.btnPeilungKursAus.ForeColor = System.Drawing.Color.Navy
        Me.btnPeilungKursAus.IlluminationAngle = 90
        Me.btnPeilungKursAus.Image = My.Resources.Resources.Kurs_aus
        Me.btnPeilungKursAus.ImageChecked = Nothing
        Me.btnPeilungKursAus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPeilungKursAus.InverseColors = False
        Me.btnPeilungKursAus.LocationX = 5.0!
        Me.btnPeilungKursAus.LocationY = 0.0!
        Me.btnPeilungKursAus.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnPeilungKursAus.MenuElement = False
        Me.btnPeilungKursAus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPeilungKursAus.Name = "btnPeilungKursAus"
        Me.btnPeilungKursAus.Opacity = 100
        Me.btnPeilungKursAus.OpacityOnChecked = 100
        Me.btnPeilungKursAus.OpacityOnMouseMove = 100
        Me.btnPeilungKursAus.PressButton = False
        Me.btnPeilungKursAus.PressButtonDelayFirstEvent = True
        Me.btnPeilungKursAus.PressButtonIntervall = 100
        Me.btnPeilungKursAus.RadioButton = False
        Me.btnPeilungKursAus.RadioButtonKennung = ""
        Me.btnPeilungKursAus.StandardBlendMode = True
        Me.btnPeilungKursAus.StandardBorderSize = True
        Me.btnPeilungKursAus.StandardBorderWidth3D = True
        Me.btnPeilungKursAus.StandardCornerRoundness = True
        Me.btnPeilungKursAus.StandardForeColor = True
        Me.btnPeilungKursAus.StandardIlluminationAngle = True
        Me.btnPeilungKursAus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPeilungKursAus, resources.GetString("btnPeilungKursAus.ToolTip"))
        Me.btnPeilungKursAus.UseVisualStyleBackColor = True
        '
        'btnPeilungWinkel
        '
        Me.btnPeilungWinkel.AccessibleDescription = Nothing
        Me.btnPeilungWinkel.AccessibleName = Nothing
        Me.btnPeilungWinkel.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnPeilungWinkel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPeilungWinkel, "btnPeilungWinkel")
        Me.btnPeilungWinkel.BackgroundImage = Nothing
        Me.btnPeilungWinkel.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnPeilungWinkel.BorderColor = System.Drawing.Color.LightGray
        Me.btnPeilungWinkel.BorderWidth3D = 4
        Me.btnPeilungWinkel.CheckButton = False
        Me.btnPeilungWinkel.Checked = False
        Me.btnPeilungWinkel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPeilungWinkel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungWinkel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPeilungWinkel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPeilungWinkel.CornerRoundness = 100
        Me.btnPeilungWinkel.FaktorHeight = 1.0!
        Me.btnPeilungWinkel.FaktorWidth = 1.5!
        Me.btnPeilungWinkel.ForeColor = System.Drawing.Color.Navy
        Me.btnPeilungWinkel.IlluminationAngle = 90
        Me.btnPeilungWinkel.Image = My.Resources.Resources.Kurs_Set
        Me.btnPeilungWinkel.ImageChecked = Nothing
        Me.btnPeilungWinkel.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPeilungWinkel.InverseColors = False
        Me.btnPeilungWinkel.LocationX = 1.5!
        Me.btnPeilungWinkel.LocationY = 0.0!
        Me.btnPeilungWinkel.MenuBereich = BelneNix.DKConst.enumMenuBereich.PilotNavigieren
        Me.btnPeilungWinkel.MenuElement = False
        Me.btnPeilungWinkel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPeilungWinkel.Name = "btnPeilungWinkel"
        Me.btnPeilungWinkel.Opacity = 100
        Me.btnPeilungWinkel.OpacityOnChecked = 100
        Me.btnPeilungWinkel.OpacityOnMouseMove = 100
        Me.btnPeilungWinkel.PressButton = False
        Me.btnPeilungWinkel.PressButtonDelayFirstEvent = True
        Me.btnPeilungWinkel.PressButtonIntervall = 100
        Me.btnPeilungWinkel.RadioButton = False
        Me.btnPeilungWinkel.RadioButtonKennung = ""
        Me.btnPeilungWinkel.StandardBlendMode = True
        Me.btnPeilungWinkel.StandardBorderSize = True
        Me.btnPeilungWinkel.StandardBorderWidth3D = True
        Me.btnPeilungWinkel.StandardCornerRoundness = True
        Me.btnPeilungWinkel.StandardForeColor = True
        Me.btnPeilungWinkel.StandardIlluminationAngle = True
        Me.btnPeilungWinkel.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnPeilungWinkel, resources.GetString("btnPeilungWinkel.ToolTip"))
        Me.btnPeilungWinkel.UseVisualStyleBackColor = True
        '
        'btnPeilungWinkelMaus
        '
        Me.btnPeilungWinkelMaus.AccessibleDescription = Nothing
        Me.btnPeilungWinkelMaus.AccessibleName = Nothing
        Me.btnPeilungWinkelMaus.Aktion = BelneNix.DKConst.enumProgrammState.unbestimmt
        Me.btnPeilungWinkelMaus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPeilungWinkelMaus, "btnPeilungWinkelMaus")
        Me.btnPeilungWinkelMaus.BackgroundImage = Nothing
        Me.btnPeilungWinkelMaus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.NORMAL
        Me.btnPeilungWinkelMaus.BorderColor = System.Drawing.Color.LightGray
        Me.btnPeilungWinkelMaus.BorderWidth3D = 4
        Me.btnPeilungWinkelMaus.CheckButton = True
        Me.btnPeilungWinkelMaus.Checked = False
    End Sub

End Class
