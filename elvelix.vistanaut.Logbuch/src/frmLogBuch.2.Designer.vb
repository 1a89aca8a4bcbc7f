Partial Class frmLogBuch
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogBuch))
        Me.btnLogNautik = New BelneNix.Button_DK
        Me.btnLogEreigniss = New BelneNix.Button_DK
        Me.btnLogTechnik = New BelneNix.Button_DK
        Me.btnLogWetter = New BelneNix.Button_DK
        Me.panNautik = New BelneNix.Panel_DK
        Me.btnEditNautik = New BelneNix.StandardButton_dk
        Me.btnAddNautik = New BelneNix.StandardButton_dk
        Me.btnDeleteNautik = New BelneNix.StandardButton_dk
        Me.grdNautik = New BelneNix.Grid_DK
        Me.panTechnik = New BelneNix.Panel_DK
        Me.btnSaveTechnik = New BelneNix.StandardButton_dk
        Me.grdTechnikVerbrauch = New BelneNix.Grid_DK
        Me.txtTechnikKommentar = New BelneNix.TextBox_DK
        Me.grdTechnikKontrolle = New BelneNix.Grid_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.txtEreignisEintrag = New BelneNix.TextBox_DK
        Me.panEreignis = New BelneNix.Panel_DK
        Me.btnSaveEreignis = New BelneNix.StandardButton_dk
        Me.panMenu = New BelneNix.Panel_DK
        Me.btnPolardiagramm = New BelneNix.Button_DK
        Me.btnFilm = New BelneNix.Button_DK
        Me.btnStatistik = New BelneNix.Button_DK
        Me.btnDrucken = New BelneNix.Button_DK
        Me.btnLogbuchWaehlen = New BelneNix.Button_DK
        Me.btnTrackAufzeichnen = New BelneNix.Button_DK
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.lblStatus = New BelneNix.Label_DK
        Me.lblLogbuchName = New BelneNix.Label_DK
        Me.panWetter = New BelneNix.Panel_DK
        Me.btnEditWetter = New BelneNix.StandardButton_dk
        Me.btnDeleteWetter = New BelneNix.StandardButton_dk
        Me.btnAddWetter = New BelneNix.StandardButton_dk
        Me.grdWetter = New BelneNix.Grid_DK
        Me.lblDatumZusatz = New BelneNix.Label_DK
        Me.DateEdit_Datum = New BelneNix.DateEdit_DK
        Me.btnDatumMinus = New BelneNix.Button_DK
        Me.btnDatumPlus = New BelneNix.Button_DK
        Me.panLeiste = New BelneNix.Panel_DK
        Me.lblTitel = New BelneNix.Label_DK
        Me.ToolTip_DK1 = New BelneNix.ToolTip_DK
        Me.panNautik.SuspendLayout()
        CType(Me.grdNautik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTechnik.SuspendLayout()
        CType(Me.grdTechnikVerbrauch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTechnikKontrolle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panEreignis.SuspendLayout()
        Me.panMenu.SuspendLayout()
        Me.panWetter.SuspendLayout()
        CType(Me.grdWetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit_Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLeiste.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLogNautik
        '
        Me.btnLogNautik.AccessibleDescription = Nothing
        Me.btnLogNautik.AccessibleName = Nothing
        Me.btnLogNautik.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLogNautik, "btnLogNautik")
        Me.btnLogNautik.BackgroundImage = Nothing
        Me.btnLogNautik.BorderColor = System.Drawing.Color.LightGray
        Me.btnLogNautik.CheckButton = True
        Me.btnLogNautik.Checked = False
        Me.btnLogNautik.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLogNautik.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogNautik.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogNautik.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLogNautik.CornerRoundness = 100
        Me.btnLogNautik.ForeColor = System.Drawing.Color.Navy
        Me.btnLogNautik.IlluminationAngle = 85
        Me.btnLogNautik.Image = My.Resources.Resources.LogNautikIcon
        Me.btnLogNautik.ImageChecked = Nothing
        Me.btnLogNautik.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLogNautik.InverseColors = False
        Me.btnLogNautik.MenuElement = False
        Me.btnLogNautik.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLogNautik.Name = "btnLogNautik"
        Me.btnLogNautik.Opacity = 100
        Me.btnLogNautik.OpacityOnChecked = 100
        Me.btnLogNautik.OpacityOnMouseMove = 100
        Me.btnLogNautik.PressButton = False
        Me.btnLogNautik.PressButtonDelayFirstEvent = True
        Me.btnLogNautik.PressButtonIntervall = 100
        Me.btnLogNautik.RadioButton = True
        Me.btnLogNautik.RadioButtonKennung = ""
        Me.btnLogNautik.StandardBlendMode = True
        Me.btnLogNautik.StandardBorderSize = True
        Me.btnLogNautik.StandardBorderWidth3D = True
        Me.btnLogNautik.StandardCornerRoundness = True
        Me.btnLogNautik.StandardForeColor = True
        Me.btnLogNautik.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnLogNautik, resources.GetString("btnLogNautik.ToolTip"))
        Me.btnLogNautik.UseVisualStyleBackColor = True
        '
        'btnLogEreigniss
        '
        Me.btnLogEreigniss.AccessibleDescription = Nothing
        Me.btnLogEreigniss.AccessibleName = Nothing
        Me.btnLogEreigniss.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLogEreigniss, "btnLogEreigniss")
        Me.btnLogEreigniss.BackgroundImage = Nothing
        Me.btnLogEreigniss.BorderColor = System.Drawing.Color.LightGray
        Me.btnLogEreigniss.CheckButton = True
        Me.btnLogEreigniss.Checked = False
        Me.btnLogEreigniss.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLogEreigniss.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogEreigniss.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogEreigniss.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLogEreigniss.CornerRoundness = 100
        Me.btnLogEreigniss.ForeColor = System.Drawing.Color.Navy
        Me.btnLogEreigniss.IlluminationAngle = 85
        Me.btnLogEreigniss.Image = My.Resources.Resources.LogEreignisIcon
        Me.btnLogEreigniss.ImageChecked = Nothing
        Me.btnLogEreigniss.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLogEreigniss.InverseColors = False
        Me.btnLogEreigniss.MenuElement = False
        Me.btnLogEreigniss.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLogEreigniss.Name = "btnLogEreigniss"
        Me.btnLogEreigniss.Opacity = 100
        Me.btnLogEreigniss.OpacityOnChecked = 100
        Me.btnLogEreigniss.OpacityOnMouseMove = 100
        Me.btnLogEreigniss.PressButton = False
        Me.btnLogEreigniss.PressButtonDelayFirstEvent = True
        Me.btnLogEreigniss.PressButtonIntervall = 100
        Me.btnLogEreigniss.RadioButton = True
        Me.btnLogEreigniss.RadioButtonKennung = ""
        Me.btnLogEreigniss.StandardBlendMode = True
        Me.btnLogEreigniss.StandardBorderSize = True
        Me.btnLogEreigniss.StandardBorderWidth3D = True
        Me.btnLogEreigniss.StandardCornerRoundness = True
        Me.btnLogEreigniss.StandardForeColor = True
        Me.btnLogEreigniss.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnLogEreigniss, resources.GetString("btnLogEreigniss.ToolTip"))
        Me.btnLogEreigniss.UseVisualStyleBackColor = True
        '
        'btnLogTechnik
        '
        Me.btnLogTechnik.AccessibleDescription = Nothing
        Me.btnLogTechnik.AccessibleName = Nothing
        Me.btnLogTechnik.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLogTechnik, "btnLogTechnik")
        Me.btnLogTechnik.BackgroundImage = Nothing
        Me.btnLogTechnik.BorderColor = System.Drawing.Color.LightGray
        Me.btnLogTechnik.CheckButton = True
        Me.btnLogTechnik.Checked = False
        Me.btnLogTechnik.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLogTechnik.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogTechnik.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogTechnik.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLogTechnik.CornerRoundness = 100
        Me.btnLogTechnik.ForeColor = System.Drawing.Color.Navy
        Me.btnLogTechnik.IlluminationAngle = 85
        Me.btnLogTechnik.Image = My.Resources.Resources.LogTechnikIcon
        Me.btnLogTechnik.ImageChecked = Nothing
        Me.btnLogTechnik.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLogTechnik.InverseColors = False
        Me.btnLogTechnik.MenuElement = False
        Me.btnLogTechnik.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLogTechnik.Name = "btnLogTechnik"
        Me.btnLogTechnik.Opacity = 100
        Me.btnLogTechnik.OpacityOnChecked = 100
        Me.btnLogTechnik.OpacityOnMouseMove = 100
        Me.btnLogTechnik.PressButton = False
        Me.btnLogTechnik.PressButtonDelayFirstEvent = True
        Me.btnLogTechnik.PressButtonIntervall = 100
        Me.btnLogTechnik.RadioButton = True
        Me.btnLogTechnik.RadioButtonKennung = ""
        Me.btnLogTechnik.StandardBlendMode = True
        Me.btnLogTechnik.StandardBorderSize = True
        Me.btnLogTechnik.StandardBorderWidth3D = True
        Me.btnLogTechnik.StandardCornerRoundness = True
        Me.btnLogTechnik.StandardForeColor = True
        Me.btnLogTechnik.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnLogTechnik, resources.GetString("btnLogTechnik.ToolTip"))
        Me.btnLogTechnik.UseVisualStyleBackColor = True
        '
        'btnLogWetter
        '
        Me.btnLogWetter.AccessibleDescription = Nothing
        Me.btnLogWetter.AccessibleName = Nothing
        Me.btnLogWetter.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLogWetter, "btnLogWetter")
        Me.btnLogWetter.BackgroundImage = Nothing
        Me.btnLogWetter.BorderColor = System.Drawing.Color.LightGray
        Me.btnLogWetter.CheckButton = True
        Me.btnLogWetter.Checked = False
        Me.btnLogWetter.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLogWetter.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogWetter.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogWetter.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLogWetter.CornerRoundness = 100
        Me.btnLogWetter.ForeColor = System.Drawing.Color.Navy
        Me.btnLogWetter.IlluminationAngle = 85
        Me.btnLogWetter.Image = My.Resources.Resources.LogWetterIcon
        Me.btnLogWetter.ImageChecked = Nothing
        Me.btnLogWetter.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLogWetter.InverseColors = False
        Me.btnLogWetter.MenuElement = False
        Me.btnLogWetter.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLogWetter.Name = "btnLogWetter"
        Me.btnLogWetter.Opacity = 100
        Me.btnLogWetter.OpacityOnChecked = 100
        Me.btnLogWetter.OpacityOnMouseMove = 100
        Me.btnLogWetter.PressButton = False
        Me.btnLogWetter.PressButtonDelayFirstEvent = True
        Me.btnLogWetter.PressButtonIntervall = 100
        Me.btnLogWetter.RadioButton = True
        Me.btnLogWetter.RadioButtonKennung = ""
        Me.btnLogWetter.StandardBlendMode = True
        Me.btnLogWetter.StandardBorderSize = True
        Me.btnLogWetter.StandardBorderWidth3D = True
        Me.btnLogWetter.StandardCornerRoundness = True
        Me.btnLogWetter.StandardForeColor = True
        Me.btnLogWetter.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnLogWetter, resources.GetString("btnLogWetter.ToolTip"))
        Me.btnLogWetter.UseVisualStyleBackColor = True
        '
        'panNautik
        '
        Me.panNautik.AccessibleDescription = Nothing
        Me.panNautik.AccessibleName = Nothing
        resources.ApplyResources(Me.panNautik, "panNautik")
        Me.panNautik.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panNautik.BackgroundImage = Nothing
        Me.panNautik.BorderColor = System.Drawing.Color.Navy
        Me.panNautik.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNautik.BorderWidth = 2
        Me.panNautik.Controls.Add(Me.btnEditNautik)
        Me.panNautik.Controls.Add(Me.btnAddNautik)
        Me.panNautik.Controls.Add(Me.btnDeleteNautik)
        Me.panNautik.Controls.Add(Me.grdNautik)
        Me.panNautik.ForeColor = System.Drawing.Color.Navy
        Me.panNautik.Image = Nothing
        Me.panNautik.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panNautik.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panNautik.Name = "panNautik"
        Me.ToolTip_DK1.SetToolTip(Me.panNautik, resources.GetString("panNautik.ToolTip"))
        Me.panNautik.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'btnEditNautik
        '
        Me.btnEditNautik.AccessibleDescription = Nothing
        Me.btnEditNautik.AccessibleName = Nothing
        Me.btnEditNautik.AlwaysDisabled = False
        resources.ApplyResources(Me.btnEditNautik, "btnEditNautik")
        Me.btnEditNautik.BackgroundImage = Nothing
        Me.btnEditNautik.BorderColor = System.Drawing.Color.LightGray
        Me.btnEditNautik.CheckButton = False
        Me.btnEditNautik.Checked = False
        Me.btnEditNautik.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnEditNautik.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEditNautik.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEditNautik.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnEditNautik.CornerRoundness = 100
        Me.btnEditNautik.ForeColor = System.Drawing.Color.Navy
        Me.btnEditNautik.IlluminationAngle = 85
        Me.btnEditNautik.ImageChecked = Nothing
        Me.btnEditNautik.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEditNautik.InverseColors = False
        Me.btnEditNautik.MenuElement = False
        Me.btnEditNautik.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnEditNautik.Name = "btnEditNautik"
        Me.btnEditNautik.Opacity = 100
        Me.btnEditNautik.OpacityOnChecked = 100
        Me.btnEditNautik.OpacityOnMouseMove = 100
        Me.btnEditNautik.PressButton = False
        Me.btnEditNautik.PressButtonDelayFirstEvent = True
        Me.btnEditNautik.PressButtonIntervall = 100
        Me.btnEditNautik.RadioButton = False
        Me.btnEditNautik.RadioButtonKennung = ""
        Me.btnEditNautik.StandardBlendMode = True
        Me.btnEditNautik.StandardBorderSize = True
        Me.btnEditNautik.StandardBorderWidth3D = True
        Me.btnEditNautik.StandardCornerRoundness = True
        Me.btnEditNautik.StandardForeColor = True
        Me.btnEditNautik.StandardHeight = True
        Me.btnEditNautik.StandardIlluminationAngle = True
        Me.btnEditNautik.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnEditNautik, resources.GetString("btnEditNautik.ToolTip"))
        Me.btnEditNautik.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Edit
        Me.btnEditNautik.UseVisualStyleBackColor = True
        '
        'btnAddNautik
        '
        Me.btnAddNautik.AccessibleDescription = Nothing
        Me.btnAddNautik.AccessibleName = Nothing
        Me.btnAddNautik.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAddNautik, "btnAddNautik")
        Me.btnAddNautik.BackgroundImage = Nothing
        Me.btnAddNautik.BorderColor = System.Drawing.Color.LightGray
        Me.btnAddNautik.CheckButton = False
        Me.btnAddNautik.Checked = False
        Me.btnAddNautik.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnAddNautik.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAddNautik.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAddNautik.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAddNautik.CornerRoundness = 100
        Me.btnAddNautik.ForeColor = System.Drawing.Color.Navy
        Me.btnAddNautik.IlluminationAngle = 85
        Me.btnAddNautik.ImageChecked = Nothing
        Me.btnAddNautik.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAddNautik.InverseColors = False
        Me.btnAddNautik.MenuElement = False
        Me.btnAddNautik.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAddNautik.Name = "btnAddNautik"
        Me.btnAddNautik.Opacity = 100
        Me.btnAddNautik.OpacityOnChecked = 100
        Me.btnAddNautik.OpacityOnMouseMove = 100
        Me.btnAddNautik.PressButton = False
        Me.btnAddNautik.PressButtonDelayFirstEvent = True
        Me.btnAddNautik.PressButtonIntervall = 100
        Me.btnAddNautik.RadioButton = False
        Me.btnAddNautik.RadioButtonKennung = ""
        Me.btnAddNautik.StandardBlendMode = True
        Me.btnAddNautik.StandardBorderSize = True
        Me.btnAddNautik.StandardBorderWidth3D = True
        Me.btnAddNautik.StandardCornerRoundness = True
        Me.btnAddNautik.StandardForeColor = True
        Me.btnAddNautik.StandardHeight = True
        Me.btnAddNautik.StandardIlluminationAngle = True
        Me.btnAddNautik.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnAddNautik, resources.GetString("btnAddNautik.ToolTip"))
        Me.btnAddNautik.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Add
        Me.btnAddNautik.UseVisualStyleBackColor = True
        '
        'btnDeleteNautik
        '
        Me.btnDeleteNautik.AccessibleDescription = Nothing
        Me.btnDeleteNautik.AccessibleName = Nothing
        Me.btnDeleteNautik.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDeleteNautik, "btnDeleteNautik")
        Me.btnDeleteNautik.BackgroundImage = Nothing
        Me.btnDeleteNautik.BorderColor = System.Drawing.Color.LightGray
        Me.btnDeleteNautik.CheckButton = False
        Me.btnDeleteNautik.Checked = False
        Me.btnDeleteNautik.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDeleteNautik.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDeleteNautik.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDeleteNautik.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDeleteNautik.CornerRoundness = 100
        Me.btnDeleteNautik.ForeColor = System.Drawing.Color.Navy
        Me.btnDeleteNautik.IlluminationAngle = 85
        Me.btnDeleteNautik.ImageChecked = Nothing
        Me.btnDeleteNautik.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDeleteNautik.InverseColors = False
        Me.btnDeleteNautik.MenuElement = False
        Me.btnDeleteNautik.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDeleteNautik.Name = "btnDeleteNautik"
        Me.btnDeleteNautik.Opacity = 100
        Me.btnDeleteNautik.OpacityOnChecked = 100
        Me.btnDeleteNautik.OpacityOnMouseMove = 100
        Me.btnDeleteNautik.PressButton = False
        Me.btnDeleteNautik.PressButtonDelayFirstEvent = True
        Me.btnDeleteNautik.PressButtonIntervall = 100
        Me.btnDeleteNautik.RadioButton = False
        Me.btnDeleteNautik.RadioButtonKennung = ""
        Me.btnDeleteNautik.StandardBlendMode = True
        Me.btnDeleteNautik.StandardBorderSize = True
        Me.btnDeleteNautik.StandardBorderWidth3D = True
        Me.btnDeleteNautik.StandardCornerRoundness = True
        Me.btnDeleteNautik.StandardForeColor = True
        Me.btnDeleteNautik.StandardHeight = True
        Me.btnDeleteNautik.StandardIlluminationAngle = True
        Me.btnDeleteNautik.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnDeleteNautik, resources.GetString("btnDeleteNautik.ToolTip"))
        Me.btnDeleteNautik.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Delete
        Me.btnDeleteNautik.UseVisualStyleBackColor = True
        '
        'grdNautik
        '
        Me.grdNautik.AccessibleDescription = Nothing
        Me.grdNautik.AccessibleName = Nothing
        Me.grdNautik.AllowEditing = False
        resources.ApplyResources(Me.grdNautik, "grdNautik")
        Me.grdNautik.BackColor = System.Drawing.Color.Ivory
        Me.grdNautik.BackgroundImage = Nothing
        Me.grdNautik.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.grdNautik.ForeColor = System.Drawing.Color.Navy
        Me.grdNautik.Name = "grdNautik"
        Me.grdNautik.Rows.DefaultSize = 23
        Me.grdNautik.StyleInfo = resources.GetString("grdNautik.StyleInfo")
        Me.ToolTip_DK1.SetToolTip(Me.grdNautik, resources.GetString("grdNautik.ToolTip"))
        '
        'panTechnik
        '
        Me.panTechnik.AccessibleDescription = Nothing
        Me.panTechnik.AccessibleName = Nothing
        resources.ApplyResources(Me.panTechnik, "panTechnik")
        Me.panTechnik.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTechnik.BackgroundImage = Nothing
        Me.panTechnik.BorderColor = System.Drawing.Color.Navy
        Me.panTechnik.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTechnik.BorderWidth = 2
        Me.panTechnik.Controls.Add(Me.btnSaveTechnik)
        Me.panTechnik.Controls.Add(Me.grdTechnikVerbrauch)
        Me.panTechnik.Controls.Add(Me.txtTechnikKommentar)
        Me.panTechnik.Controls.Add(Me.grdTechnikKontrolle)
        Me.panTechnik.Controls.Add(Me.Label_DK1)
        Me.panTechnik.ForeColor = System.Drawing.Color.Navy
        Me.panTechnik.Image = Nothing
        Me.panTechnik.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTechnik.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTechnik.Name = "panTechnik"
        Me.ToolTip_DK1.SetToolTip(Me.panTechnik, resources.GetString("panTechnik.ToolTip"))
        Me.panTechnik.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'btnSaveTechnik
        '
        Me.btnSaveTechnik.AccessibleDescription = Nothing
        Me.btnSaveTechnik.AccessibleName = Nothing
        Me.btnSaveTechnik.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSaveTechnik, "btnSaveTechnik")
        Me.btnSaveTechnik.BackgroundImage = Nothing
        Me.btnSaveTechnik.BorderColor = System.Drawing.Color.LightGray
        Me.btnSaveTechnik.CheckButton = False
        Me.btnSaveTechnik.Checked = False
        Me.btnSaveTechnik.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSaveTechnik.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSaveTechnik.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSaveTechnik.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSaveTechnik.CornerRoundness = 100
        Me.btnSaveTechnik.ForeColor = System.Drawing.Color.Navy
        Me.btnSaveTechnik.IlluminationAngle = 85
        Me.btnSaveTechnik.ImageChecked = Nothing
        Me.btnSaveTechnik.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSaveTechnik.InverseColors = False
        Me.btnSaveTechnik.MenuElement = False
        Me.btnSaveTechnik.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSaveTechnik.Name = "btnSaveTechnik"
        Me.btnSaveTechnik.Opacity = 100
        Me.btnSaveTechnik.OpacityOnChecked = 100
        Me.btnSaveTechnik.OpacityOnMouseMove = 100
        Me.btnSaveTechnik.PressButton = False
        Me.btnSaveTechnik.PressButtonDelayFirstEvent = True
        Me.btnSaveTechnik.PressButtonIntervall = 100
        Me.btnSaveTechnik.RadioButton = False
        Me.btnSaveTechnik.RadioButtonKennung = ""
        Me.btnSaveTechnik.StandardBlendMode = True
        Me.btnSaveTechnik.StandardBorderSize = True
        Me.btnSaveTechnik.StandardBorderWidth3D = True
        Me.btnSaveTechnik.StandardCornerRoundness = True
        Me.btnSaveTechnik.StandardForeColor = True
        Me.btnSaveTechnik.StandardHeight = True
        Me.btnSaveTechnik.StandardIlluminationAngle = True
        Me.btnSaveTechnik.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnSaveTechnik, resources.GetString("btnSaveTechnik.ToolTip"))
        Me.btnSaveTechnik.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Save
        Me.btnSaveTechnik.UseVisualStyleBackColor = True
        '
        'grdTechnikVerbrauch
        '
        Me.grdTechnikVerbrauch.AccessibleDescription = Nothing
        Me.grdTechnikVerbrauch.AccessibleName = Nothing
        Me.grdTechnikVerbrauch.AllowEditing = False
        resources.ApplyResources(Me.grdTechnikVerbrauch, "grdTechnikVerbrauch")
        Me.grdTechnikVerbrauch.BackColor = System.Drawing.Color.Ivory
        Me.grdTechnikVerbrauch.BackgroundImage = Nothing
        Me.grdTechnikVerbrauch.ForeColor = System.Drawing.Color.Navy
        Me.grdTechnikVerbrauch.Name = "grdTechnikVerbrauch"
        Me.grdTechnikVerbrauch.Rows.Count = 8
        Me.grdTechnikVerbrauch.Rows.DefaultSize = 23
        Me.grdTechnikVerbrauch.StyleInfo = resources.GetString("grdTechnikVerbrauch.StyleInfo")
        Me.ToolTip_DK1.SetToolTip(Me.grdTechnikVerbrauch, resources.GetString("grdTechnikVerbrauch.ToolTip"))
        '
        'txtTechnikKommentar
        '
        Me.txtTechnikKommentar.AccessibleDescription = Nothing
        Me.txtTechnikKommentar.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTechnikKommentar, "txtTechnikKommentar")
        Me.txtTechnikKommentar.BackColor = System.Drawing.Color.Ivory
        Me.txtTechnikKommentar.BackgroundImage = Nothing
        Me.txtTechnikKommentar.ForeColor = System.Drawing.Color.Navy
        Me.txtTechnikKommentar.Name = "txtTechnikKommentar"
        Me.ToolTip_DK1.SetToolTip(Me.txtTechnikKommentar, resources.GetString("txtTechnikKommentar.ToolTip"))
        '
        'grdTechnikKontrolle
        '
        Me.grdTechnikKontrolle.AccessibleDescription = Nothing
        Me.grdTechnikKontrolle.AccessibleName = Nothing
        Me.grdTechnikKontrolle.AllowEditing = False
        resources.ApplyResources(Me.grdTechnikKontrolle, "grdTechnikKontrolle")
        Me.grdTechnikKontrolle.BackColor = System.Drawing.Color.Ivory
        Me.grdTechnikKontrolle.BackgroundImage = Nothing
        Me.grdTechnikKontrolle.ForeColor = System.Drawing.Color.Navy
        Me.grdTechnikKontrolle.Name = "grdTechnikKontrolle"
        Me.grdTechnikKontrolle.Rows.Count = 13
        Me.grdTechnikKontrolle.Rows.DefaultSize = 23
        Me.grdTechnikKontrolle.StyleInfo = resources.GetString("grdTechnikKontrolle.StyleInfo")
        Me.ToolTip_DK1.SetToolTip(Me.grdTechnikKontrolle, resources.GetString("grdTechnikKontrolle.ToolTip"))
        '
        'Label_DK1
        '
        Me.Label_DK1.AccessibleDescription = Nothing
        Me.Label_DK1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK1, "Label_DK1")
        Me.Label_DK1.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK1.Name = "Label_DK1"
        Me.Label_DK1.StandardBackColor = True
        Me.Label_DK1.StandardFont = True
        Me.Label_DK1.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.Label_DK1, resources.GetString("Label_DK1.ToolTip"))
        '
        'txtEreignisEintrag
        '
        Me.txtEreignisEintrag.AccessibleDescription = Nothing
        Me.txtEreignisEintrag.AccessibleName = Nothing
        resources.ApplyResources(Me.txtEreignisEintrag, "txtEreignisEintrag")
        Me.txtEreignisEintrag.BackColor = System.Drawing.Color.Ivory
        Me.txtEreignisEintrag.BackgroundImage = Nothing
        Me.txtEreignisEintrag.ForeColor = System.Drawing.Color.Navy
        Me.txtEreignisEintrag.Name = "txtEreignisEintrag"
        Me.ToolTip_DK1.SetToolTip(Me.txtEreignisEintrag, resources.GetString("txtEreignisEintrag.ToolTip"))
        '
        'panEreignis
        '
        Me.panEreignis.AccessibleDescription = Nothing
        Me.panEreignis.AccessibleName = Nothing
        resources.ApplyResources(Me.panEreignis, "panEreignis")
        Me.panEreignis.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panEreignis.BackgroundImage = Nothing
        Me.panEreignis.BorderColor = System.Drawing.Color.Navy
        Me.panEreignis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panEreignis.BorderWidth = 2
        Me.panEreignis.Controls.Add(Me.btnSaveEreignis)
        Me.panEreignis.Controls.Add(Me.txtEreignisEintrag)
        Me.panEreignis.ForeColor = System.Drawing.Color.Navy
        Me.panEreignis.Image = Nothing
        Me.panEreignis.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panEreignis.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panEreignis.Name = "panEreignis"
        Me.ToolTip_DK1.SetToolTip(Me.panEreignis, resources.GetString("panEreignis.ToolTip"))
        Me.panEreignis.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'btnSaveEreignis
        '
        Me.btnSaveEreignis.AccessibleDescription = Nothing
        Me.btnSaveEreignis.AccessibleName = Nothing
        Me.btnSaveEreignis.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSaveEreignis, "btnSaveEreignis")
        Me.btnSaveEreignis.BackgroundImage = Nothing
        Me.btnSaveEreignis.BorderColor = System.Drawing.Color.LightGray
        Me.btnSaveEreignis.CheckButton = False
        Me.btnSaveEreignis.Checked = False
        Me.btnSaveEreignis.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSaveEreignis.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSaveEreignis.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSaveEreignis.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSaveEreignis.CornerRoundness = 100
        Me.btnSaveEreignis.ForeColor = System.Drawing.Color.Navy
        Me.btnSaveEreignis.IlluminationAngle = 85
        Me.btnSaveEreignis.ImageChecked = Nothing
        Me.btnSaveEreignis.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSaveEreignis.InverseColors = False
        Me.btnSaveEreignis.MenuElement = False
        Me.btnSaveEreignis.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSaveEreignis.Name = "btnSaveEreignis"
        Me.btnSaveEreignis.Opacity = 100
        Me.btnSaveEreignis.OpacityOnChecked = 100
        Me.btnSaveEreignis.OpacityOnMouseMove = 100
        Me.btnSaveEreignis.PressButton = False
        Me.btnSaveEreignis.PressButtonDelayFirstEvent = True
        Me.btnSaveEreignis.PressButtonIntervall = 100
        Me.btnSaveEreignis.RadioButton = False
        Me.btnSaveEreignis.RadioButtonKennung = ""
        Me.btnSaveEreignis.StandardBlendMode = True
        Me.btnSaveEreignis.StandardBorderSize = True
        Me.btnSaveEreignis.StandardBorderWidth3D = True
        Me.btnSaveEreignis.StandardCornerRoundness = True
        Me.btnSaveEreignis.StandardForeColor = True
        Me.btnSaveEreignis.StandardHeight = True
        Me.btnSaveEreignis.StandardIlluminationAngle = True
        Me.btnSaveEreignis.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnSaveEreignis, resources.GetString("btnSaveEreignis.ToolTip"))
        Me.btnSaveEreignis.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Save
        Me.btnSaveEreignis.UseVisualStyleBackColor = True
        '
        'panMenu
        '
        Me.panMenu.AccessibleDescription = Nothing
        Me.panMenu.AccessibleName = Nothing
        resources.ApplyResources(Me.panMenu, "panMenu")
        Me.panMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panMenu.BackgroundImage = Nothing
        Me.panMenu.BorderColor = System.Drawing.Color.Navy
        Me.panMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMenu.BorderWidth = 2
        Me.panMenu.Controls.Add(Me.btnPolardiagramm)
        Me.panMenu.Controls.Add(Me.btnFilm)
        Me.panMenu.Controls.Add(Me.btnStatistik)
        Me.panMenu.Controls.Add(Me.btnDrucken)
        Me.panMenu.Controls.Add(Me.btnLogNautik)
        Me.panMenu.Controls.Add(Me.btnLogbuchWaehlen)
        Me.panMenu.Controls.Add(Me.btnTrackAufzeichnen)
        Me.panMenu.Controls.Add(Me.btnLogWetter)
        Me.panMenu.Controls.Add(Me.btnLogTechnik)
        Me.panMenu.Controls.Add(Me.btnLogEreigniss)
        Me.panMenu.Controls.Add(Me.btnCancel)
        Me.panMenu.ForeColor = System.Drawing.Color.Navy
        Me.panMenu.Image = Nothing
        Me.panMenu.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMenu.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMenu.Name = "panMenu"
        Me.ToolTip_DK1.SetToolTip(Me.panMenu, resources.GetString("panMenu.ToolTip"))
        Me.panMenu.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'btnPolardiagramm
        '
        Me.btnPolardiagramm.AccessibleDescription = Nothing
        Me.btnPolardiagramm.AccessibleName = Nothing
        Me.btnPolardiagramm.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPolardiagramm, "btnPolardiagramm")
        Me.btnPolardiagramm.BackgroundImage = Nothing
        Me.btnPolardiagramm.BorderColor = System.Drawing.Color.LightGray
        Me.btnPolardiagramm.CheckButton = False
        Me.btnPolardiagramm.Checked = False
        Me.btnPolardiagramm.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPolardiagramm.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPolardiagramm.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPolardiagramm.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPolardiagramm.CornerRoundness = 100
        Me.btnPolardiagramm.ForeColor = System.Drawing.Color.Navy
        Me.btnPolardiagramm.IlluminationAngle = 85
        Me.btnPolardiagramm.Image = My.Resources.Resources.Segelparameter
        Me.btnPolardiagramm.ImageChecked = Nothing
        Me.btnPolardiagramm.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnPolardiagramm.InverseColors = False
        Me.btnPolardiagramm.MenuElement = False
        Me.btnPolardiagramm.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPolardiagramm.Name = "btnPolardiagramm"
        Me.btnPolardiagramm.Opacity = 100
        Me.btnPolardiagramm.OpacityOnChecked = 100
        Me.btnPolardiagramm.OpacityOnMouseMove = 100
        Me.btnPolardiagramm.PressButton = False
        Me.btnPolardiagramm.PressButtonDelayFirstEvent = True
        Me.btnPolardiagramm.PressButtonIntervall = 100
        Me.btnPolardiagramm.RadioButton = False
        Me.btnPolardiagramm.RadioButtonKennung = ""
        Me.btnPolardiagramm.StandardBlendMode = True
        Me.btnPolardiagramm.StandardBorderSize = True
        Me.btnPolardiagramm.StandardBorderWidth3D = True
        Me.btnPolardiagramm.StandardCornerRoundness = True
        Me.btnPolardiagramm.StandardForeColor = True
        Me.btnPolardiagramm.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnPolardiagramm, resources.GetString("btnPolardiagramm.ToolTip"))
        Me.btnPolardiagramm.UseVisualStyleBackColor = True
        '
        'btnFilm
        '
        Me.btnFilm.AccessibleDescription = Nothing
        Me.btnFilm.AccessibleName = Nothing
        Me.btnFilm.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFilm, "btnFilm")
        Me.btnFilm.BackgroundImage = Nothing
        Me.btnFilm.BorderColor = System.Drawing.Color.LightGray
        Me.btnFilm.CheckButton = True
        Me.btnFilm.Checked = False
        Me.btnFilm.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFilm.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFilm.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFilm.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFilm.CornerRoundness = 100
        Me.btnFilm.ForeColor = System.Drawing.Color.Navy
        Me.btnFilm.IlluminationAngle = 85
        Me.btnFilm.Image = My.Resources.Resources.film
        Me.btnFilm.ImageChecked = My.Resources.Resources.filmAus
        Me.btnFilm.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFilm.InverseColors = False
        Me.btnFilm.MenuElement = False
        Me.btnFilm.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFilm.Name = "btnFilm"
        Me.btnFilm.Opacity = 100
        Me.btnFilm.OpacityOnChecked = 100
        Me.btnFilm.OpacityOnMouseMove = 100
        Me.btnFilm.PressButton = False
        Me.btnFilm.PressButtonDelayFirstEvent = True
        Me.btnFilm.PressButtonIntervall = 100
        Me.btnFilm.RadioButton = False
        Me.btnFilm.RadioButtonKennung = ""
        Me.btnFilm.StandardBlendMode = True
        Me.btnFilm.StandardBorderSize = True
        Me.btnFilm.StandardBorderWidth3D = True
        Me.btnFilm.StandardCornerRoundness = True
        Me.btnFilm.StandardForeColor = True
        Me.btnFilm.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnFilm, resources.GetString("btnFilm.ToolTip"))
        Me.btnFilm.UseVisualStyleBackColor = True
        '
        'btnStatistik
        '
        Me.btnStatistik.AccessibleDescription = Nothing
        Me.btnStatistik.AccessibleName = Nothing
        Me.btnStatistik.AlwaysDisabled = False
        resources.ApplyResources(Me.btnStatistik, "btnStatistik")
        Me.btnStatistik.BackgroundImage = Nothing
        Me.btnStatistik.BorderColor = System.Drawing.Color.LightGray
        Me.btnStatistik.CheckButton = False
        Me.btnStatistik.Checked = False
        Me.btnStatistik.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnStatistik.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStatistik.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStatistik.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnStatistik.CornerRoundness = 100
        Me.btnStatistik.ForeColor = System.Drawing.Color.Navy
        Me.btnStatistik.IlluminationAngle = 85
        Me.btnStatistik.Image = My.Resources.Resources.statistik
        Me.btnStatistik.ImageChecked = Nothing
        Me.btnStatistik.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnStatistik.InverseColors = False
        Me.btnStatistik.MenuElement = False
        Me.btnStatistik.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnStatistik.Name = "btnStatistik"
        Me.btnStatistik.Opacity = 100
        Me.btnStatistik.OpacityOnChecked = 100
        Me.btnStatistik.OpacityOnMouseMove = 100
        Me.btnStatistik.PressButton = False
        Me.btnStatistik.PressButtonDelayFirstEvent = True
        Me.btnStatistik.PressButtonIntervall = 100
        Me.btnStatistik.RadioButton = False
        Me.btnStatistik.RadioButtonKennung = ""
        Me.btnStatistik.StandardBlendMode = True
        Me.btnStatistik.StandardBorderSize = True
        Me.btnStatistik.StandardBorderWidth3D = True
        Me.btnStatistik.StandardCornerRoundness = True
        Me.btnStatistik.StandardForeColor = True
        Me.btnStatistik.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnStatistik, resources.GetString("btnStatistik.ToolTip"))
        Me.btnStatistik.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.AccessibleDescription = Nothing
        Me.btnDrucken.AccessibleName = Nothing
        Me.btnDrucken.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDrucken, "btnDrucken")
        Me.btnDrucken.BackgroundImage = Nothing
        Me.btnDrucken.BorderColor = System.Drawing.Color.LightGray
        Me.btnDrucken.CheckButton = False
        Me.btnDrucken.Checked = False
        Me.btnDrucken.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDrucken.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDrucken.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDrucken.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDrucken.CornerRoundness = 100
        Me.btnDrucken.ForeColor = System.Drawing.Color.Navy
        Me.btnDrucken.IlluminationAngle = 85
        Me.btnDrucken.Image = My.Resources.Resources.drucker
        Me.btnDrucken.ImageChecked = Nothing
        Me.btnDrucken.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnDrucken.InverseColors = False
        Me.btnDrucken.MenuElement = False
        Me.btnDrucken.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Opacity = 100
        Me.btnDrucken.OpacityOnChecked = 100
        Me.btnDrucken.OpacityOnMouseMove = 100
        Me.btnDrucken.PressButton = False
        Me.btnDrucken.PressButtonDelayFirstEvent = True
        Me.btnDrucken.PressButtonIntervall = 100
        Me.btnDrucken.RadioButton = False
        Me.btnDrucken.RadioButtonKennung = ""
        Me.btnDrucken.StandardBlendMode = True
        Me.btnDrucken.StandardBorderSize = True
        Me.btnDrucken.StandardBorderWidth3D = True
        Me.btnDrucken.StandardCornerRoundness = True
        Me.btnDrucken.StandardForeColor = True
        Me.btnDrucken.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnDrucken, resources.GetString("btnDrucken.ToolTip"))
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'btnLogbuchWaehlen
        '
        Me.btnLogbuchWaehlen.AccessibleDescription = Nothing
        Me.btnLogbuchWaehlen.AccessibleName = Nothing
        Me.btnLogbuchWaehlen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLogbuchWaehlen, "btnLogbuchWaehlen")
        Me.btnLogbuchWaehlen.BackgroundImage = Nothing
        Me.btnLogbuchWaehlen.BorderColor = System.Drawing.Color.LightGray
        Me.btnLogbuchWaehlen.CheckButton = False
        Me.btnLogbuchWaehlen.Checked = False
        Me.btnLogbuchWaehlen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLogbuchWaehlen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogbuchWaehlen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogbuchWaehlen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLogbuchWaehlen.CornerRoundness = 100
        Me.btnLogbuchWaehlen.ForeColor = System.Drawing.Color.Navy
        Me.btnLogbuchWaehlen.IlluminationAngle = 85
        Me.btnLogbuchWaehlen.Image = My.Resources.Resources.LogService
        Me.btnLogbuchWaehlen.ImageChecked = Nothing
        Me.btnLogbuchWaehlen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLogbuchWaehlen.InverseColors = False
        Me.btnLogbuchWaehlen.MenuElement = False
        Me.btnLogbuchWaehlen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLogbuchWaehlen.Name = "btnLogbuchWaehlen"
        Me.btnLogbuchWaehlen.Opacity = 100
        Me.btnLogbuchWaehlen.OpacityOnChecked = 100
        Me.btnLogbuchWaehlen.OpacityOnMouseMove = 100
        Me.btnLogbuchWaehlen.PressButton = False
        Me.btnLogbuchWaehlen.PressButtonDelayFirstEvent = True
        Me.btnLogbuchWaehlen.PressButtonIntervall = 100
        Me.btnLogbuchWaehlen.RadioButton = False
        Me.btnLogbuchWaehlen.RadioButtonKennung = ""
        Me.btnLogbuchWaehlen.StandardBlendMode = True
        Me.btnLogbuchWaehlen.StandardBorderSize = True
        Me.btnLogbuchWaehlen.StandardBorderWidth3D = True
        Me.btnLogbuchWaehlen.StandardCornerRoundness = True
        Me.btnLogbuchWaehlen.StandardForeColor = True
        Me.btnLogbuchWaehlen.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnLogbuchWaehlen, resources.GetString("btnLogbuchWaehlen.ToolTip"))
        Me.btnLogbuchWaehlen.UseVisualStyleBackColor = True
        '
        'btnTrackAufzeichnen
        '
        Me.btnTrackAufzeichnen.AccessibleDescription = Nothing
        Me.btnTrackAufzeichnen.AccessibleName = Nothing
        Me.btnTrackAufzeichnen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnTrackAufzeichnen, "btnTrackAufzeichnen")
        Me.btnTrackAufzeichnen.BackgroundImage = Nothing
        Me.btnTrackAufzeichnen.BorderColor = System.Drawing.Color.LightGray
        Me.btnTrackAufzeichnen.CheckButton = True
        Me.btnTrackAufzeichnen.Checked = False
        Me.btnTrackAufzeichnen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTrackAufzeichnen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTrackAufzeichnen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTrackAufzeichnen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTrackAufzeichnen.CornerRoundness = 100
        Me.btnTrackAufzeichnen.ForeColor = System.Drawing.Color.Navy
        Me.btnTrackAufzeichnen.IlluminationAngle = 85
        Me.btnTrackAufzeichnen.Image = My.Resources.Resources.SpeichernStart
        Me.btnTrackAufzeichnen.ImageChecked = My.Resources.Resources.SpeichernEnde
        Me.btnTrackAufzeichnen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnTrackAufzeichnen.InverseColors = False
        Me.btnTrackAufzeichnen.MenuElement = False
        Me.btnTrackAufzeichnen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTrackAufzeichnen.Name = "btnTrackAufzeichnen"
        Me.btnTrackAufzeichnen.Opacity = 100
        Me.btnTrackAufzeichnen.OpacityOnChecked = 100
        Me.btnTrackAufzeichnen.OpacityOnMouseMove = 100
        Me.btnTrackAufzeichnen.PressButton = False
        Me.btnTrackAufzeichnen.PressButtonDelayFirstEvent = True
        Me.btnTrackAufzeichnen.PressButtonIntervall = 100
        Me.btnTrackAufzeichnen.RadioButton = False
        Me.btnTrackAufzeichnen.RadioButtonKennung = ""
        Me.btnTrackAufzeichnen.StandardBlendMode = True
        Me.btnTrackAufzeichnen.StandardBorderSize = True
        Me.btnTrackAufzeichnen.StandardBorderWidth3D = True
        Me.btnTrackAufzeichnen.StandardCornerRoundness = True
        Me.btnTrackAufzeichnen.StandardForeColor = True
        Me.btnTrackAufzeichnen.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnTrackAufzeichnen, resources.GetString("btnTrackAufzeichnen.ToolTip"))
        Me.btnTrackAufzeichnen.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        Me.btnCancel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.BorderColor = System.Drawing.Color.LightGray
        Me.btnCancel.CheckButton = False
        Me.btnCancel.Checked = False
        Me.btnCancel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnCancel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnCancel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnCancel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnCancel.CornerRoundness = 100
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.Navy
        Me.btnCancel.IlluminationAngle = 85
        Me.btnCancel.ImageChecked = Nothing
        Me.btnCancel.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCancel.InverseColors = False
        Me.btnCancel.MenuElement = False
        Me.btnCancel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Opacity = 100
        Me.btnCancel.OpacityOnChecked = 100
        Me.btnCancel.OpacityOnMouseMove = 100
        Me.btnCancel.PressButton = False
        Me.btnCancel.PressButtonDelayFirstEvent = True
        Me.btnCancel.PressButtonIntervall = 100
        Me.btnCancel.RadioButton = False
        Me.btnCancel.RadioButtonKennung = ""
        Me.btnCancel.StandardBlendMode = True
        Me.btnCancel.StandardBorderSize = True
        Me.btnCancel.StandardBorderWidth3D = True
        Me.btnCancel.StandardCornerRoundness = True
        Me.btnCancel.StandardForeColor = True
        Me.btnCancel.StandardHeight = True
        Me.btnCancel.StandardIlluminationAngle = True
        Me.btnCancel.StandardWidth = False
        Me.ToolTip_DK1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Cancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AccessibleDescription = Nothing
        Me.lblStatus.AccessibleName = Nothing
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.StandardBackColor = True
        Me.lblStatus.StandardFont = True
        Me.lblStatus.StandardForeColor = False
        Me.ToolTip_DK1.SetToolTip(Me.lblStatus, resources.GetString("lblStatus.ToolTip"))
        '
        'lblLogbuchName
        '
        Me.lblLogbuchName.AccessibleDescription = Nothing
        Me.lblLogbuchName.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLogbuchName, "lblLogbuchName")
        Me.lblLogbuchName.BackColor = System.Drawing.Color.Transparent
        Me.lblLogbuchName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogbuchName.ForeColor = System.Drawing.Color.Navy
        Me.lblLogbuchName.Name = "lblLogbuchName"
        Me.lblLogbuchName.StandardBackColor = True
        Me.lblLogbuchName.StandardFont = True
        Me.lblLogbuchName.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblLogbuchName, resources.GetString("lblLogbuchName.ToolTip"))
        '
        'panWetter
        '
        Me.panWetter.AccessibleDescription = Nothing
        Me.panWetter.AccessibleName = Nothing
        resources.ApplyResources(Me.panWetter, "panWetter")
        Me.panWetter.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panWetter.BackgroundImage = Nothing
        Me.panWetter.BorderColor = System.Drawing.Color.Navy
        Me.panWetter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWetter.BorderWidth = 2
        Me.panWetter.Controls.Add(Me.btnEditWetter)
        Me.panWetter.Controls.Add(Me.btnDeleteWetter)
        Me.panWetter.Controls.Add(Me.btnAddWetter)
        Me.panWetter.Controls.Add(Me.grdWetter)
        Me.panWetter.ForeColor = System.Drawing.Color.Navy
        Me.panWetter.Image = Nothing
        Me.panWetter.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWetter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panWetter.Name = "panWetter"
        Me.ToolTip_DK1.SetToolTip(Me.panWetter, resources.GetString("panWetter.ToolTip"))
        Me.panWetter.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'btnEditWetter
        '
        Me.btnEditWetter.AccessibleDescription = Nothing
        Me.btnEditWetter.AccessibleName = Nothing
        Me.btnEditWetter.AlwaysDisabled = False
        resources.ApplyResources(Me.btnEditWetter, "btnEditWetter")
        Me.btnEditWetter.BackgroundImage = Nothing
        Me.btnEditWetter.BorderColor = System.Drawing.Color.LightGray
        Me.btnEditWetter.CheckButton = False
        Me.btnEditWetter.Checked = False
        Me.btnEditWetter.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnEditWetter.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEditWetter.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEditWetter.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnEditWetter.CornerRoundness = 100
        Me.btnEditWetter.ForeColor = System.Drawing.Color.Navy
        Me.btnEditWetter.IlluminationAngle = 85
        Me.btnEditWetter.ImageChecked = Nothing
        Me.btnEditWetter.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEditWetter.InverseColors = False
        Me.btnEditWetter.MenuElement = False
        Me.btnEditWetter.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnEditWetter.Name = "btnEditWetter"
        Me.btnEditWetter.Opacity = 100
        Me.btnEditWetter.OpacityOnChecked = 100
        Me.btnEditWetter.OpacityOnMouseMove = 100
        Me.btnEditWetter.PressButton = False
        Me.btnEditWetter.PressButtonDelayFirstEvent = True
        Me.btnEditWetter.PressButtonIntervall = 100
        Me.btnEditWetter.RadioButton = False
        Me.btnEditWetter.RadioButtonKennung = ""
        Me.btnEditWetter.StandardBlendMode = True
        Me.btnEditWetter.StandardBorderSize = True
        Me.btnEditWetter.StandardBorderWidth3D = True
        Me.btnEditWetter.StandardCornerRoundness = True
        Me.btnEditWetter.StandardForeColor = True
        Me.btnEditWetter.StandardHeight = True
        Me.btnEditWetter.StandardIlluminationAngle = True
        Me.btnEditWetter.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnEditWetter, resources.GetString("btnEditWetter.ToolTip"))
        Me.btnEditWetter.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Edit
        Me.btnEditWetter.UseVisualStyleBackColor = True
        '
        'btnDeleteWetter
        '
        Me.btnDeleteWetter.AccessibleDescription = Nothing
        Me.btnDeleteWetter.AccessibleName = Nothing
        Me.btnDeleteWetter.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDeleteWetter, "btnDeleteWetter")
        Me.btnDeleteWetter.BackgroundImage = Nothing
        Me.btnDeleteWetter.BorderColor = System.Drawing.Color.LightGray
        Me.btnDeleteWetter.CheckButton = False
        Me.btnDeleteWetter.Checked = False
        Me.btnDeleteWetter.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDeleteWetter.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDeleteWetter.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDeleteWetter.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDeleteWetter.CornerRoundness = 100
        Me.btnDeleteWetter.ForeColor = System.Drawing.Color.Navy
        Me.btnDeleteWetter.IlluminationAngle = 85
        Me.btnDeleteWetter.ImageChecked = Nothing
        Me.btnDeleteWetter.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDeleteWetter.InverseColors = False
        Me.btnDeleteWetter.MenuElement = False
        Me.btnDeleteWetter.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDeleteWetter.Name = "btnDeleteWetter"
        Me.btnDeleteWetter.Opacity = 100
        Me.btnDeleteWetter.OpacityOnChecked = 100
        Me.btnDeleteWetter.OpacityOnMouseMove = 100
        Me.btnDeleteWetter.PressButton = False
        Me.btnDeleteWetter.PressButtonDelayFirstEvent = True
        Me.btnDeleteWetter.PressButtonIntervall = 100
        Me.btnDeleteWetter.RadioButton = False
        Me.btnDeleteWetter.RadioButtonKennung = ""
        Me.btnDeleteWetter.StandardBlendMode = True
        Me.btnDeleteWetter.StandardBorderSize = True
        Me.btnDeleteWetter.StandardBorderWidth3D = True
        Me.btnDeleteWetter.StandardCornerRoundness = True
        Me.btnDeleteWetter.StandardForeColor = True
        Me.btnDeleteWetter.StandardHeight = True
        Me.btnDeleteWetter.StandardIlluminationAngle = True
        Me.btnDeleteWetter.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnDeleteWetter, resources.GetString("btnDeleteWetter.ToolTip"))
        Me.btnDeleteWetter.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Delete
        Me.btnDeleteWetter.UseVisualStyleBackColor = True
        '
        'btnAddWetter
        '
        Me.btnAddWetter.AccessibleDescription = Nothing
        Me.btnAddWetter.AccessibleName = Nothing
        Me.btnAddWetter.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAddWetter, "btnAddWetter")
        Me.btnAddWetter.BackgroundImage = Nothing
        Me.btnAddWetter.BorderColor = System.Drawing.Color.LightGray
        Me.btnAddWetter.CheckButton = False
        Me.btnAddWetter.Checked = False
        Me.btnAddWetter.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnAddWetter.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAddWetter.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAddWetter.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAddWetter.CornerRoundness = 100
        Me.btnAddWetter.ForeColor = System.Drawing.Color.Navy
        Me.btnAddWetter.IlluminationAngle = 85
        Me.btnAddWetter.ImageChecked = Nothing
        Me.btnAddWetter.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAddWetter.InverseColors = False
        Me.btnAddWetter.MenuElement = False
        Me.btnAddWetter.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAddWetter.Name = "btnAddWetter"
        Me.btnAddWetter.Opacity = 100
        Me.btnAddWetter.OpacityOnChecked = 100
        Me.btnAddWetter.OpacityOnMouseMove = 100
        Me.btnAddWetter.PressButton = False
        Me.btnAddWetter.PressButtonDelayFirstEvent = True
        Me.btnAddWetter.PressButtonIntervall = 100
        Me.btnAddWetter.RadioButton = False
        Me.btnAddWetter.RadioButtonKennung = ""
        Me.btnAddWetter.StandardBlendMode = True
        Me.btnAddWetter.StandardBorderSize = True
        Me.btnAddWetter.StandardBorderWidth3D = True
        Me.btnAddWetter.StandardCornerRoundness = True
        Me.btnAddWetter.StandardForeColor = True
        Me.btnAddWetter.StandardHeight = True
        Me.btnAddWetter.StandardIlluminationAngle = True
        Me.btnAddWetter.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnAddWetter, resources.GetString("btnAddWetter.ToolTip"))
        Me.btnAddWetter.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Add
        Me.btnAddWetter.UseVisualStyleBackColor = True
        '
        'grdWetter
        '
        Me.grdWetter.AccessibleDescription = Nothing
        Me.grdWetter.AccessibleName = Nothing
        Me.grdWetter.AllowEditing = False
        resources.ApplyResources(Me.grdWetter, "grdWetter")
        Me.grdWetter.BackColor = System.Drawing.Color.Ivory
        Me.grdWetter.BackgroundImage = Nothing
        Me.grdWetter.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.grdWetter.ForeColor = System.Drawing.Color.Navy
        Me.grdWetter.Name = "grdWetter"
        Me.grdWetter.Rows.DefaultSize = 23
        Me.grdWetter.StyleInfo = resources.GetString("grdWetter.StyleInfo")
        Me.ToolTip_DK1.SetToolTip(Me.grdWetter, resources.GetString("grdWetter.ToolTip"))
        '
        'lblDatumZusatz
        '
        Me.lblDatumZusatz.AccessibleDescription = Nothing
        Me.lblDatumZusatz.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDatumZusatz, "lblDatumZusatz")
        Me.lblDatumZusatz.BackColor = System.Drawing.Color.Transparent
        Me.lblDatumZusatz.ForeColor = System.Drawing.Color.Navy
        Me.lblDatumZusatz.Name = "lblDatumZusatz"
        Me.lblDatumZusatz.StandardBackColor = True
        Me.lblDatumZusatz.StandardFont = True
        Me.lblDatumZusatz.StandardForeColor = False
        Me.ToolTip_DK1.SetToolTip(Me.lblDatumZusatz, resources.GetString("lblDatumZusatz.ToolTip"))
        '
        'DateEdit_Datum
        '
        resources.ApplyResources(Me.DateEdit_Datum, "DateEdit_Datum")
        Me.DateEdit_Datum.AccessibleDescription = Nothing
        Me.DateEdit_Datum.AccessibleName = Nothing
        Me.DateEdit_Datum.BackColor = System.Drawing.Color.Ivory
        Me.DateEdit_Datum.BackgroundImage = Nothing
        Me.DateEdit_Datum.Calendar.AccessibleDescription = Nothing
        Me.DateEdit_Datum.Calendar.AccessibleName = Nothing
        Me.DateEdit_Datum.Calendar.BackgroundImage = Nothing
        Me.DateEdit_Datum.Calendar.BackgroundImageLayout = CType(resources.GetObject("DateEdit_Datum.Calendar.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.DateEdit_Datum.Calendar.FirstDayOfWeek = CType(resources.GetObject("DateEdit_Datum.Calendar.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.DateEdit_Datum.Calendar.Font = Nothing
        Me.DateEdit_Datum.Calendar.ImeMode = CType(resources.GetObject("DateEdit_Datum.Calendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DateEdit_Datum.Calendar.RightToLeft = CType(resources.GetObject("DateEdit_Datum.Calendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DateEdit_Datum.Calendar.RightToLeftLayout = CType(resources.GetObject("DateEdit_Datum.Calendar.RightToLeftLayout"), Boolean)
        Me.DateEdit_Datum.Calendar.ShowClearButton = CType(resources.GetObject("DateEdit_Datum.Calendar.ShowClearButton"), Boolean)
        Me.DateEdit_Datum.Calendar.ShowTodayButton = CType(resources.GetObject("DateEdit_Datum.Calendar.ShowTodayButton"), Boolean)
        Me.DateEdit_Datum.Calendar.ShowWeekNumbers = CType(resources.GetObject("DateEdit_Datum.Calendar.ShowWeekNumbers"), Boolean)
        Me.DateEdit_Datum.DisplayFormat.Inherit = CType(resources.GetObject("DateEdit_Datum.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.DateEdit_Datum.EditFormat.Inherit = CType(resources.GetObject("DateEdit_Datum.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.DateEdit_Datum.EditMask = Nothing
        Me.DateEdit_Datum.ErrorInfo.BeepOnError = CType(resources.GetObject("DateEdit_Datum.ErrorInfo.BeepOnError"), Boolean)
        Me.DateEdit_Datum.ErrorInfo.ErrorMessage = resources.GetString("DateEdit_Datum.ErrorInfo.ErrorMessage")
        Me.DateEdit_Datum.ErrorInfo.ErrorMessageCaption = resources.GetString("DateEdit_Datum.ErrorInfo.ErrorMessageCaption")
        Me.DateEdit_Datum.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("DateEdit_Datum.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.DateEdit_Datum.ForeColor = System.Drawing.Color.Navy
        Me.DateEdit_Datum.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("DateEdit_Datum.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.DateEdit_Datum.MaskInfo.CopyWithLiterals = CType(resources.GetObject("DateEdit_Datum.MaskInfo.CopyWithLiterals"), Boolean)
        Me.DateEdit_Datum.MaskInfo.Inherit = CType(resources.GetObject("DateEdit_Datum.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.DateEdit_Datum.MaskInfo.PromptChar = CType(resources.GetObject("DateEdit_Datum.MaskInfo.PromptChar"), Char)
        Me.DateEdit_Datum.MaskInfo.ShowLiterals = CType(resources.GetObject("DateEdit_Datum.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.DateEdit_Datum.MaskInfo.StoredEmptyChar = CType(resources.GetObject("DateEdit_Datum.MaskInfo.StoredEmptyChar"), Char)
        Me.DateEdit_Datum.Name = "DateEdit_Datum"
        Me.DateEdit_Datum.ParseInfo.DateTimeStyle = CType(resources.GetObject("DateEdit_Datum.ParseInfo.DateTimeStyle"), C1.Win.C1Input.DateTimeStyleFlags)
        Me.DateEdit_Datum.ParseInfo.Inherit = CType(resources.GetObject("DateEdit_Datum.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.DateEdit_Datum.PostValidation.Inherit = CType(resources.GetObject("DateEdit_Datum.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.DateEdit_Datum.PostValidation.Validation = CType(resources.GetObject("DateEdit_Datum.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.DateEdit_Datum.PreValidation.Inherit = CType(resources.GetObject("DateEdit_Datum.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.DateEdit_Datum.PreValidation.ItemSeparator = resources.GetString("DateEdit_Datum.PreValidation.ItemSeparator")
        Me.DateEdit_Datum.PreValidation.PatternString = resources.GetString("DateEdit_Datum.PreValidation.PatternString")
        Me.DateEdit_Datum.PreValidation.RegexOptions = CType(resources.GetObject("DateEdit_Datum.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.DateEdit_Datum.PreValidation.Validation = CType(resources.GetObject("DateEdit_Datum.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.DateEdit_Datum.Tag = Nothing
        Me.ToolTip_DK1.SetToolTip(Me.DateEdit_Datum, resources.GetString("DateEdit_Datum.ToolTip"))
        '
        'btnDatumMinus
        '
        Me.btnDatumMinus.AccessibleDescription = Nothing
        Me.btnDatumMinus.AccessibleName = Nothing
        Me.btnDatumMinus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDatumMinus, "btnDatumMinus")
        Me.btnDatumMinus.BackgroundImage = Nothing
        Me.btnDatumMinus.BorderColor = System.Drawing.Color.LightGray
        Me.btnDatumMinus.CheckButton = False
        Me.btnDatumMinus.Checked = False
        Me.btnDatumMinus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDatumMinus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDatumMinus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDatumMinus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDatumMinus.CornerRoundness = 100
        Me.btnDatumMinus.ForeColor = System.Drawing.Color.Navy
        Me.btnDatumMinus.IlluminationAngle = 85
        Me.btnDatumMinus.Image = Nothing
        Me.btnDatumMinus.ImageChecked = Nothing
        Me.btnDatumMinus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnDatumMinus.InverseColors = False
        Me.btnDatumMinus.MenuElement = False
        Me.btnDatumMinus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDatumMinus.Name = "btnDatumMinus"
        Me.btnDatumMinus.Opacity = 100
        Me.btnDatumMinus.OpacityOnChecked = 100
        Me.btnDatumMinus.OpacityOnMouseMove = 100
        Me.btnDatumMinus.PressButton = False
        Me.btnDatumMinus.PressButtonDelayFirstEvent = True
        Me.btnDatumMinus.PressButtonIntervall = 400
        Me.btnDatumMinus.RadioButton = False
        Me.btnDatumMinus.RadioButtonKennung = ""
        Me.btnDatumMinus.StandardBlendMode = True
        Me.btnDatumMinus.StandardBorderSize = True
        Me.btnDatumMinus.StandardBorderWidth3D = True
        Me.btnDatumMinus.StandardCornerRoundness = True
        Me.btnDatumMinus.StandardForeColor = True
        Me.btnDatumMinus.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnDatumMinus, resources.GetString("btnDatumMinus.ToolTip"))
        Me.btnDatumMinus.UseVisualStyleBackColor = True
        '
        'btnDatumPlus
        '
        Me.btnDatumPlus.AccessibleDescription = Nothing
        Me.btnDatumPlus.AccessibleName = Nothing
        Me.btnDatumPlus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDatumPlus, "btnDatumPlus")
        Me.btnDatumPlus.BackgroundImage = Nothing
        Me.btnDatumPlus.BorderColor = System.Drawing.Color.LightGray
        Me.btnDatumPlus.CheckButton = False
        Me.btnDatumPlus.Checked = False
        Me.btnDatumPlus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDatumPlus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDatumPlus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDatumPlus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDatumPlus.CornerRoundness = 100
        Me.btnDatumPlus.ForeColor = System.Drawing.Color.Navy
        Me.btnDatumPlus.IlluminationAngle = 85
        Me.btnDatumPlus.Image = Nothing
        Me.btnDatumPlus.ImageChecked = Nothing
        Me.btnDatumPlus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnDatumPlus.InverseColors = False
        Me.btnDatumPlus.MenuElement = False
        Me.btnDatumPlus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDatumPlus.Name = "btnDatumPlus"
        Me.btnDatumPlus.Opacity = 100
        Me.btnDatumPlus.OpacityOnChecked = 100
        Me.btnDatumPlus.OpacityOnMouseMove = 100
        Me.btnDatumPlus.PressButton = False
        Me.btnDatumPlus.PressButtonDelayFirstEvent = True
        Me.btnDatumPlus.PressButtonIntervall = 400
        Me.btnDatumPlus.RadioButton = False
        Me.btnDatumPlus.RadioButtonKennung = ""
        Me.btnDatumPlus.StandardBlendMode = True
        Me.btnDatumPlus.StandardBorderSize = True
        Me.btnDatumPlus.StandardBorderWidth3D = True
        Me.btnDatumPlus.StandardCornerRoundness = True
        Me.btnDatumPlus.StandardForeColor = True
        Me.btnDatumPlus.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnDatumPlus, resources.GetString("btnDatumPlus.ToolTip"))
        Me.btnDatumPlus.UseVisualStyleBackColor = True
        '
        'panLeiste
        '
        Me.panLeiste.AccessibleDescription = Nothing
        Me.panLeiste.AccessibleName = Nothing
        resources.ApplyResources(Me.panLeiste, "panLeiste")
        Me.panLeiste.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panLeiste.BackgroundImage = Nothing
        Me.panLeiste.BorderColor = System.Drawing.Color.Navy
        Me.panLeiste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panLeiste.BorderWidth = 2
        Me.panLeiste.Controls.Add(Me.btnDatumPlus)
        Me.panLeiste.Controls.Add(Me.lblStatus)
        Me.panLeiste.Controls.Add(Me.lblLogbuchName)
        Me.panLeiste.Controls.Add(Me.btnDatumMinus)
        Me.panLeiste.Controls.Add(Me.DateEdit_Datum)
        Me.panLeiste.Controls.Add(Me.lblDatumZusatz)
        Me.panLeiste.ForeColor = System.Drawing.Color.Navy
        Me.panLeiste.Image = Nothing
        Me.panLeiste.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panLeiste.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panLeiste.Name = "panLeiste"
        Me.ToolTip_DK1.SetToolTip(Me.panLeiste, resources.GetString("panLeiste.ToolTip"))
        Me.panLeiste.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'lblTitel
        '
        Me.lblTitel.AccessibleDescription = Nothing
        Me.lblTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.StandardBackColor = True
        Me.lblTitel.StandardFont = False
        Me.lblTitel.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblTitel, resources.GetString("lblTitel.ToolTip"))
        '
        'ToolTip_DK1
        '
        resources.ApplyResources(Me.ToolTip_DK1, "ToolTip_DK1")
        '
        'Me
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.panNautik)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.panEreignis)
        Me.Controls.Add(Me.panWetter)
        Me.Controls.Add(Me.panMenu)
        Me.Controls.Add(Me.panLeiste)
        Me.Controls.Add(Me.panTechnik)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogBuch"
        Me.ToolTip_DK1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Controls.SetChildIndex(Me.panTechnik, 0)
        Me.Controls.SetChildIndex(Me.panLeiste, 0)
        Me.Controls.SetChildIndex(Me.panMenu, 0)
        Me.Controls.SetChildIndex(Me.panWetter, 0)
        Me.Controls.SetChildIndex(Me.panEreignis, 0)
        Me.Controls.SetChildIndex(Me.lblTitel, 0)
        Me.Controls.SetChildIndex(Me.panNautik, 0)
        Me.panNautik.ResumeLayout(False)
        CType(Me.grdNautik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTechnik.ResumeLayout(False)
        Me.panTechnik.PerformLayout()
        CType(Me.grdTechnikVerbrauch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTechnikKontrolle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panEreignis.ResumeLayout(False)
        Me.panEreignis.PerformLayout()
        Me.panMenu.ResumeLayout(False)
        Me.panWetter.ResumeLayout(False)
        CType(Me.grdWetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit_Datum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLeiste.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
