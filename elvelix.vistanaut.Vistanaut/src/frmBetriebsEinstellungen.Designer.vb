Partial Class frmBetriebsEinstellungen
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBetriebsEinstellungen))
        Me.btnSave = New BelneNix.StandardButton_dk()
        Me.btnCancel = New BelneNix.StandardButton_dk()
        Me.rbDR_nZeit = New BelneNix.RadioButton_DK()
        Me.rbDR_nDistanz = New BelneNix.RadioButton_DK()
        Me.tbSchiffGroesse = New System.Windows.Forms.TrackBar()
        Me.btnFarbeDR = New BelneNix.Button_DK()
        Me.lblDRValue = New BelneNix.Label_DK()
        Me.Label_DK1 = New BelneNix.Label_DK()
        Me.lblSchiffGroesse = New BelneNix.Label_DK()
        Me.Label_DK5 = New BelneNix.Label_DK()
        Me.panDistanzRinge = New BelneNix.Panel_DK()
        Me.panDistanzRingeEinstell = New BelneNix.Panel_DK()
        Me.chkDistanzringe = New BelneNix.CheckBox_DK()
        Me.nudDRAnzahl = New BelneNix.NumericUpDown_DK()
        Me.Panel_DK6 = New BelneNix.Panel_DK()
        Me.panDRShow = New BelneNix.Panel_DK()
        Me.tbDRLineWidth = New System.Windows.Forms.TrackBar()
        Me.tbDRValue = New System.Windows.Forms.TrackBar()
        Me.Panel_DK2 = New BelneNix.Panel_DK()
        Me.Label_DK16 = New BelneNix.Label_DK()
        Me.Label_DK15 = New BelneNix.Label_DK()
        Me.nudBezugsgeschw = New BelneNix.NumericUpDown_DK()
        Me.panel1 = New BelneNix.Panel_DK()
        Me.tbTrackLineWidth = New System.Windows.Forms.TrackBar()
        Me.panTrackShow = New BelneNix.Panel_DK()
        Me.btnFarbeTrack = New BelneNix.Button_DK()
        Me.btnFarbeVorauspeilung = New BelneNix.Button_DK()
        Me.chkTrack = New BelneNix.CheckBox_DK()
        Me.chkWendewinkel = New BelneNix.CheckBox_DK()
        Me.chkVorauspeilung = New BelneNix.CheckBox_DK()
        Me.Label_DK12 = New BelneNix.Label_DK()
        Me.panVorauspeilungShow = New BelneNix.Panel_DK()
        Me.Label_DK2 = New BelneNix.Label_DK()
        Me.panRoute = New BelneNix.Panel_DK()
        Me.Label_DK18 = New BelneNix.Label_DK()
        Me.nudWPErreichtDistanz = New BelneNix.NumericUpDown_DK()
        Me.chkWPErreichtOrtho = New BelneNix.CheckBox_DK()
        Me.chkWPErreichtDistanz = New BelneNix.CheckBox_DK()
        Me.Panel_DK5 = New BelneNix.Panel_DK()
        Me.tbRoutenLineWidth = New System.Windows.Forms.TrackBar()
        Me.panRoutenShow = New BelneNix.Panel_DK()
        Me.panWPShow = New BelneNix.Panel_DK()
        Me.btnFarbeRouten = New BelneNix.Button_DK()
        Me.btnFarbeFahne = New BelneNix.Button_DK()
        Me.Label_DK7 = New BelneNix.Label_DK()
        Me.Label_DK6 = New BelneNix.Label_DK()
        Me.Label_DK17 = New BelneNix.Label_DK()
        Me.Label_DK4 = New BelneNix.Label_DK()
        Me.Panel_DK3 = New BelneNix.Panel_DK()
        Me.chkAutopilot = New BelneNix.CheckBox_DK()
        Me.panMenuButtonsGroesse = New BelneNix.Panel_DK()
        Me.tbObjektTransparenz = New System.Windows.Forms.TrackBar()
        Me.lblObjektTransparenz = New BelneNix.Label_DK()
        Me.btnTransparenzDefault = New BelneNix.ButtonMenu_DK()
        Me.chkTextmarkierungen = New BelneNix.CheckBox_DK()
        Me.chkAlarmzonen = New BelneNix.CheckBox_DK()
        Me.cmbZeitZone = New BelneNix.ComboBox_DK()
        Me.chkTooltips = New BelneNix.CheckBox_DK()
        Me.chkPlanortControl = New BelneNix.CheckBox_DK()
        Me.Label_DK14 = New BelneNix.Label_DK()
        Me.Label_DK8 = New BelneNix.Label_DK()
        Me.Label_DK3 = New BelneNix.Label_DK()
        Me.Panel_DK1 = New BelneNix.Panel_DK()
        Me.btnFarbeKPeilung2 = New BelneNix.Button_DK()
        Me.Panel_DK4 = New BelneNix.Panel_DK()
        Me.panKPeilung2Show = New BelneNix.Panel_DK()
        Me.tbPeilungLineWidth = New System.Windows.Forms.TrackBar()
        Me.panPeilungShow = New BelneNix.Panel_DK()
        Me.panKPeilung1Show = New BelneNix.Panel_DK()
        Me.Label_DK13 = New BelneNix.Label_DK()
        Me.Label_DK9 = New BelneNix.Label_DK()
        Me.btnFarbePeilung = New BelneNix.Button_DK()
        Me.Label_DK10 = New BelneNix.Label_DK()
        Me.btnFarbeKPeilung1 = New BelneNix.Button_DK()
        Me.Label_DK11 = New BelneNix.Label_DK()
        Me.btnMenu_1 = New BelneNix.Button_DK()
        Me.btnMenu_2 = New BelneNix.Button_DK()
        Me.btnMenu_3 = New BelneNix.Button_DK()
        Me.panNavionics = New BelneNix.Panel_DK()
        Me.lblNav_TiefenwertInfo = New BelneNix.Label_DK()
        Me.lblNav_Tiefenwert = New BelneNix.Label_DK()
        Me.nudNav_Tiefenwert = New BelneNix.NumericUpDown_DK()
        Me.chkNav_TiefenbereicheAuto = New BelneNix.CheckBox_DK()
        Me.chkNav_Tiefenbereiche = New BelneNix.CheckBox_DK()
        Me.chkNav_Tiefenlinien = New BelneNix.CheckBox_DK()
        Me.chkNav_Lichtsektoren = New BelneNix.CheckBox_DK()
        Me.chkNav_Kartenumrisse = New BelneNix.CheckBox_DK()
        Me.grdNavionics = New BelneNix.Grid_DK()
        Me.panGRIB = New BelneNix.Panel_DK()
        Me.rbFlow = New BelneNix.RadioButton_DK()
        Me.rbWaether = New BelneNix.RadioButton_DK()
        Me.panGRIBImport = New BelneNix.Panel_DK()
        Me.progGriBImport = New System.Windows.Forms.ProgressBar()
        Me.btnGRIBImport_Cancel = New BelneNix.Button_DK()
        Me.Label_DK19 = New BelneNix.Label_DK()
        Me.lblGRIBFile = New BelneNix.Label_DK()
        Me.btnFileSelect = New BelneNix.Button_DK()
        Me.chkGRIB_Weather = New BelneNix.CheckBox_DK()
        Me.chkGRIB_WaveMax = New BelneNix.CheckBox_DK()
        Me.chkGRIB_WindMax = New BelneNix.CheckBox_DK()
        Me.chkGRIB_Wind = New BelneNix.CheckBox_DK()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnPolardiagramm = New BelneNix.Button_DK()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        CType(Me.tbSchiffGroesse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDistanzRinge.SuspendLayout()
        Me.panDistanzRingeEinstell.SuspendLayout()
        CType(Me.nudDRAnzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK6.SuspendLayout()
        CType(Me.tbDRLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDRValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK2.SuspendLayout()
        CType(Me.nudBezugsgeschw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        CType(Me.tbTrackLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRoute.SuspendLayout()
        CType(Me.nudWPErreichtDistanz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK5.SuspendLayout()
        CType(Me.tbRoutenLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK3.SuspendLayout()
        Me.panMenuButtonsGroesse.SuspendLayout()
        CType(Me.tbObjektTransparenz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK1.SuspendLayout()
        Me.Panel_DK4.SuspendLayout()
        CType(Me.tbPeilungLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panNavionics.SuspendLayout()
        CType(Me.nudNav_Tiefenwert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNavionics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panGRIB.SuspendLayout()
        Me.panGRIBImport.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.BorderColor = System.Drawing.Color.LightGray
        Me.btnSave.CheckButton = False
        Me.btnSave.Checked = False
        Me.btnSave.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSave.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSave.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSave.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSave.CornerRoundness = 100
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.ForeColor = System.Drawing.Color.Navy
        Me.btnSave.IlluminationAngle = 85
        Me.btnSave.ImageChecked = Nothing
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.InverseColors = False
        Me.btnSave.MenuElement = False
        Me.btnSave.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Opacity = 100
        Me.btnSave.OpacityOnChecked = 100
        Me.btnSave.OpacityOnMouseMove = 100
        Me.btnSave.PressButton = False
        Me.btnSave.PressButtonDelayFirstEvent = True
        Me.btnSave.PressButtonIntervall = 100
        Me.btnSave.RadioButton = False
        Me.btnSave.RadioButtonKennung = ""
        Me.btnSave.StandardBlendMode = True
        Me.btnSave.StandardBorderSize = True
        Me.btnSave.StandardBorderWidth3D = True
        Me.btnSave.StandardCornerRoundness = True
        Me.btnSave.StandardForeColor = True
        Me.btnSave.StandardHeight = True
        Me.btnSave.StandardIlluminationAngle = True
        Me.btnSave.StandardWidth = True
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Speichern
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnCancel, "btnCancel")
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
        Me.btnCancel.StandardWidth = True
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Abbruch
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'rbDR_nZeit
        '
        resources.ApplyResources(Me.rbDR_nZeit, "rbDR_nZeit")
        Me.rbDR_nZeit.BackColor = System.Drawing.Color.Transparent
        Me.rbDR_nZeit.ForeColor = System.Drawing.Color.Navy
        Me.rbDR_nZeit.Name = "rbDR_nZeit"
        Me.rbDR_nZeit.TabStop = True
        Me.rbDR_nZeit.UseVisualStyleBackColor = False
        '
        'rbDR_nDistanz
        '
        resources.ApplyResources(Me.rbDR_nDistanz, "rbDR_nDistanz")
        Me.rbDR_nDistanz.BackColor = System.Drawing.Color.Transparent
        Me.rbDR_nDistanz.ForeColor = System.Drawing.Color.Navy
        Me.rbDR_nDistanz.Name = "rbDR_nDistanz"
        Me.rbDR_nDistanz.TabStop = True
        Me.rbDR_nDistanz.UseVisualStyleBackColor = False
        '
        'tbSchiffGroesse
        '
        resources.ApplyResources(Me.tbSchiffGroesse, "tbSchiffGroesse")
        Me.tbSchiffGroesse.Maximum = 200
        Me.tbSchiffGroesse.Minimum = 1
        Me.tbSchiffGroesse.Name = "tbSchiffGroesse"
        Me.tbSchiffGroesse.TickFrequency = 10
        Me.tbSchiffGroesse.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbSchiffGroesse.Value = 1
        '
        'btnFarbeDR
        '
        Me.btnFarbeDR.AlwaysDisabled = False
        Me.btnFarbeDR.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbeDR.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbeDR.CheckButton = False
        Me.btnFarbeDR.Checked = False
        Me.btnFarbeDR.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbeDR.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeDR.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeDR.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbeDR.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbeDR, "btnFarbeDR")
        Me.btnFarbeDR.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbeDR.IlluminationAngle = 85
        Me.btnFarbeDR.Image = My.Resources.Resources.Farbe
        Me.btnFarbeDR.ImageChecked = Nothing
        Me.btnFarbeDR.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbeDR.InverseColors = False
        Me.btnFarbeDR.MenuElement = False
        Me.btnFarbeDR.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbeDR.Name = "btnFarbeDR"
        Me.btnFarbeDR.Opacity = 100
        Me.btnFarbeDR.OpacityOnChecked = 100
        Me.btnFarbeDR.OpacityOnMouseMove = 100
        Me.btnFarbeDR.PressButton = False
        Me.btnFarbeDR.PressButtonDelayFirstEvent = True
        Me.btnFarbeDR.PressButtonIntervall = 100
        Me.btnFarbeDR.RadioButton = False
        Me.btnFarbeDR.RadioButtonKennung = ""
        Me.btnFarbeDR.StandardBlendMode = True
        Me.btnFarbeDR.StandardBorderSize = True
        Me.btnFarbeDR.StandardBorderWidth3D = True
        Me.btnFarbeDR.StandardCornerRoundness = True
        Me.btnFarbeDR.StandardForeColor = True
        Me.btnFarbeDR.StandardIlluminationAngle = True
        Me.btnFarbeDR.UseVisualStyleBackColor = False
        '
        'lblDRValue
        '
        Me.lblDRValue.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDRValue, "lblDRValue")
        Me.lblDRValue.ForeColor = System.Drawing.Color.Navy
        Me.lblDRValue.Name = "lblDRValue"
        Me.lblDRValue.StandardBackColor = True
        Me.lblDRValue.StandardFont = True
        Me.lblDRValue.StandardForeColor = True
        '
        'Label_DK1
        '
        resources.ApplyResources(Me.Label_DK1, "Label_DK1")
        Me.Label_DK1.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK1.Name = "Label_DK1"
        Me.Label_DK1.StandardBackColor = True
        Me.Label_DK1.StandardFont = True
        Me.Label_DK1.StandardForeColor = True
        '
        'lblSchiffGroesse
        '
        Me.lblSchiffGroesse.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSchiffGroesse, "lblSchiffGroesse")
        Me.lblSchiffGroesse.ForeColor = System.Drawing.Color.Navy
        Me.lblSchiffGroesse.Name = "lblSchiffGroesse"
        Me.lblSchiffGroesse.StandardBackColor = True
        Me.lblSchiffGroesse.StandardFont = True
        Me.lblSchiffGroesse.StandardForeColor = True
        '
        'Label_DK5
        '
        resources.ApplyResources(Me.Label_DK5, "Label_DK5")
        Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK5.Name = "Label_DK5"
        Me.Label_DK5.StandardBackColor = True
        Me.Label_DK5.StandardFont = True
        Me.Label_DK5.StandardForeColor = True
        '
        'panDistanzRinge
        '
        Me.panDistanzRinge.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panDistanzRinge.BorderColor = System.Drawing.Color.Navy
        Me.panDistanzRinge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panDistanzRinge.BorderWidth = 2
        Me.panDistanzRinge.Controls.Add(Me.chkDistanzringe)
        Me.panDistanzRinge.Controls.Add(Me.panDistanzRingeEinstell)
        resources.ApplyResources(Me.panDistanzRinge, "panDistanzRinge")
        Me.panDistanzRinge.ForeColor = System.Drawing.Color.Navy
        Me.panDistanzRinge.Image = Nothing
        Me.panDistanzRinge.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panDistanzRinge.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panDistanzRinge.Name = "panDistanzRinge"
        Me.panDistanzRinge.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'panDistanzRingeEinstell
        '
        resources.ApplyResources(Me.panDistanzRingeEinstell, "panDistanzRingeEinstell")
        Me.panDistanzRingeEinstell.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panDistanzRingeEinstell.BorderColor = System.Drawing.Color.Navy
        Me.panDistanzRingeEinstell.BorderWidth = 2
        Me.panDistanzRingeEinstell.Controls.Add(Me.nudDRAnzahl)
        Me.panDistanzRingeEinstell.Controls.Add(Me.Panel_DK6)
        Me.panDistanzRingeEinstell.Controls.Add(Me.lblDRValue)
        Me.panDistanzRingeEinstell.Controls.Add(Me.rbDR_nDistanz)
        Me.panDistanzRingeEinstell.Controls.Add(Me.tbDRValue)
        Me.panDistanzRingeEinstell.Controls.Add(Me.Label_DK1)
        Me.panDistanzRingeEinstell.Controls.Add(Me.btnFarbeDR)
        Me.panDistanzRingeEinstell.Controls.Add(Me.rbDR_nZeit)
        Me.panDistanzRingeEinstell.ForeColor = System.Drawing.Color.Navy
        Me.panDistanzRingeEinstell.Image = Nothing
        Me.panDistanzRingeEinstell.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panDistanzRingeEinstell.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panDistanzRingeEinstell.Name = "panDistanzRingeEinstell"
        Me.panDistanzRingeEinstell.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'chkDistanzringe
        '
        resources.ApplyResources(Me.chkDistanzringe, "chkDistanzringe")
        Me.chkDistanzringe.BackColor = System.Drawing.Color.Transparent
        Me.chkDistanzringe.ForeColor = System.Drawing.Color.Navy
        Me.chkDistanzringe.Name = "chkDistanzringe"
        Me.chkDistanzringe.UseVisualStyleBackColor = False
        '
        'nudDRAnzahl
        '
        Me.nudDRAnzahl.BackColor = System.Drawing.Color.Ivory
        Me.nudDRAnzahl.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudDRAnzahl, "nudDRAnzahl")
        Me.nudDRAnzahl.ForeColor = System.Drawing.Color.Navy
        Me.nudDRAnzahl.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudDRAnzahl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDRAnzahl.Name = "nudDRAnzahl"
        Me.nudDRAnzahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel_DK6
        '
        Me.Panel_DK6.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK6.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_DK6.BorderWidth = 2
        Me.Panel_DK6.Controls.Add(Me.panDRShow)
        Me.Panel_DK6.Controls.Add(Me.tbDRLineWidth)
        resources.ApplyResources(Me.Panel_DK6, "Panel_DK6")
        Me.Panel_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK6.Image = Nothing
        Me.Panel_DK6.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK6.Name = "Panel_DK6"
        Me.Panel_DK6.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'panDRShow
        '
        resources.ApplyResources(Me.panDRShow, "panDRShow")
        Me.panDRShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panDRShow.BorderColor = System.Drawing.Color.Navy
        Me.panDRShow.BorderWidth = 2
        Me.panDRShow.ForeColor = System.Drawing.Color.Navy
        Me.panDRShow.Image = Nothing
        Me.panDRShow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panDRShow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panDRShow.Name = "panDRShow"
        Me.panDRShow.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'tbDRLineWidth
        '
        resources.ApplyResources(Me.tbDRLineWidth, "tbDRLineWidth")
        Me.tbDRLineWidth.LargeChange = 1
        Me.tbDRLineWidth.Maximum = 6
        Me.tbDRLineWidth.Minimum = 1
        Me.tbDRLineWidth.Name = "tbDRLineWidth"
        Me.tbDRLineWidth.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbDRLineWidth.Value = 1
        '
        'tbDRValue
        '
        Me.tbDRValue.LargeChange = 10
        resources.ApplyResources(Me.tbDRValue, "tbDRValue")
        Me.tbDRValue.Maximum = 100
        Me.tbDRValue.Name = "tbDRValue"
        Me.tbDRValue.TickFrequency = 10
        Me.tbDRValue.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'Panel_DK2
        '
        Me.Panel_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK2.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK2.BorderWidth = 2
        Me.Panel_DK2.Controls.Add(Me.Label_DK16)
        Me.Panel_DK2.Controls.Add(Me.Label_DK15)
        Me.Panel_DK2.Controls.Add(Me.nudBezugsgeschw)
        Me.Panel_DK2.Controls.Add(Me.lblSchiffGroesse)
        Me.Panel_DK2.Controls.Add(Me.panel1)
        Me.Panel_DK2.Controls.Add(Me.btnFarbeTrack)
        Me.Panel_DK2.Controls.Add(Me.btnFarbeVorauspeilung)
        Me.Panel_DK2.Controls.Add(Me.chkTrack)
        Me.Panel_DK2.Controls.Add(Me.chkWendewinkel)
        Me.Panel_DK2.Controls.Add(Me.chkVorauspeilung)
        Me.Panel_DK2.Controls.Add(Me.Label_DK12)
        Me.Panel_DK2.Controls.Add(Me.tbSchiffGroesse)
        Me.Panel_DK2.Controls.Add(Me.panVorauspeilungShow)
        Me.Panel_DK2.Controls.Add(Me.Label_DK5)
        resources.ApplyResources(Me.Panel_DK2, "Panel_DK2")
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'Label_DK16
        '
        resources.ApplyResources(Me.Label_DK16, "Label_DK16")
        Me.Label_DK16.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK16.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK16.Name = "Label_DK16"
        Me.Label_DK16.StandardBackColor = True
        Me.Label_DK16.StandardFont = True
        Me.Label_DK16.StandardForeColor = True
        '
        'Label_DK15
        '
        resources.ApplyResources(Me.Label_DK15, "Label_DK15")
        Me.Label_DK15.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK15.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK15.Name = "Label_DK15"
        Me.Label_DK15.StandardBackColor = True
        Me.Label_DK15.StandardFont = True
        Me.Label_DK15.StandardForeColor = True
        '
        'nudBezugsgeschw
        '
        Me.nudBezugsgeschw.BackColor = System.Drawing.Color.Ivory
        Me.nudBezugsgeschw.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudBezugsgeschw, "nudBezugsgeschw")
        Me.nudBezugsgeschw.ForeColor = System.Drawing.Color.Navy
        Me.nudBezugsgeschw.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudBezugsgeschw.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudBezugsgeschw.Name = "nudBezugsgeschw"
        Me.nudBezugsgeschw.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panel1.BorderColor = System.Drawing.Color.Navy
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel1.BorderWidth = 2
        Me.panel1.Controls.Add(Me.tbTrackLineWidth)
        Me.panel1.Controls.Add(Me.panTrackShow)
        resources.ApplyResources(Me.panel1, "panel1")
        Me.panel1.ForeColor = System.Drawing.Color.Navy
        Me.panel1.Image = Nothing
        Me.panel1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panel1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panel1.Name = "panel1"
        Me.panel1.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'tbTrackLineWidth
        '
        resources.ApplyResources(Me.tbTrackLineWidth, "tbTrackLineWidth")
        Me.tbTrackLineWidth.LargeChange = 1
        Me.tbTrackLineWidth.Minimum = 1
        Me.tbTrackLineWidth.Name = "tbTrackLineWidth"
        Me.tbTrackLineWidth.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbTrackLineWidth.Value = 1
        '
        'panTrackShow
        '
        resources.ApplyResources(Me.panTrackShow, "panTrackShow")
        Me.panTrackShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTrackShow.BorderColor = System.Drawing.Color.Navy
        Me.panTrackShow.BorderWidth = 2
        Me.panTrackShow.ForeColor = System.Drawing.Color.Navy
        Me.panTrackShow.Image = Nothing
        Me.panTrackShow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTrackShow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTrackShow.Name = "panTrackShow"
        Me.panTrackShow.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'btnFarbeTrack
        '
        Me.btnFarbeTrack.AlwaysDisabled = False
        Me.btnFarbeTrack.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbeTrack.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbeTrack.CheckButton = False
        Me.btnFarbeTrack.Checked = False
        Me.btnFarbeTrack.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbeTrack.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeTrack.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeTrack.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbeTrack.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbeTrack, "btnFarbeTrack")
        Me.btnFarbeTrack.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbeTrack.IlluminationAngle = 85
        Me.btnFarbeTrack.Image = My.Resources.Resources.Farbe
        Me.btnFarbeTrack.ImageChecked = Nothing
        Me.btnFarbeTrack.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbeTrack.InverseColors = False
        Me.btnFarbeTrack.MenuElement = False
        Me.btnFarbeTrack.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbeTrack.Name = "btnFarbeTrack"
        Me.btnFarbeTrack.Opacity = 100
        Me.btnFarbeTrack.OpacityOnChecked = 100
        Me.btnFarbeTrack.OpacityOnMouseMove = 100
        Me.btnFarbeTrack.PressButton = False
        Me.btnFarbeTrack.PressButtonDelayFirstEvent = True
        Me.btnFarbeTrack.PressButtonIntervall = 100
        Me.btnFarbeTrack.RadioButton = False
        Me.btnFarbeTrack.RadioButtonKennung = ""
        Me.btnFarbeTrack.StandardBlendMode = True
        Me.btnFarbeTrack.StandardBorderSize = True
        Me.btnFarbeTrack.StandardBorderWidth3D = True
        Me.btnFarbeTrack.StandardCornerRoundness = True
        Me.btnFarbeTrack.StandardForeColor = True
        Me.btnFarbeTrack.StandardIlluminationAngle = True
        Me.btnFarbeTrack.UseVisualStyleBackColor = False
        '
        'btnFarbeVorauspeilung
        '
        Me.btnFarbeVorauspeilung.AlwaysDisabled = False
        Me.btnFarbeVorauspeilung.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbeVorauspeilung.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbeVorauspeilung.CheckButton = False
        Me.btnFarbeVorauspeilung.Checked = False
        Me.btnFarbeVorauspeilung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbeVorauspeilung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeVorauspeilung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeVorauspeilung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbeVorauspeilung.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbeVorauspeilung, "btnFarbeVorauspeilung")
        Me.btnFarbeVorauspeilung.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbeVorauspeilung.IlluminationAngle = 85
        Me.btnFarbeVorauspeilung.Image = My.Resources.Resources.Farbe
        Me.btnFarbeVorauspeilung.ImageChecked = Nothing
        Me.btnFarbeVorauspeilung.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbeVorauspeilung.InverseColors = False
        Me.btnFarbeVorauspeilung.MenuElement = False
        Me.btnFarbeVorauspeilung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbeVorauspeilung.Name = "btnFarbeVorauspeilung"
        Me.btnFarbeVorauspeilung.Opacity = 100
        Me.btnFarbeVorauspeilung.OpacityOnChecked = 100
        Me.btnFarbeVorauspeilung.OpacityOnMouseMove = 100
        Me.btnFarbeVorauspeilung.PressButton = False
        Me.btnFarbeVorauspeilung.PressButtonDelayFirstEvent = True
        Me.btnFarbeVorauspeilung.PressButtonIntervall = 100
        Me.btnFarbeVorauspeilung.RadioButton = False
        Me.btnFarbeVorauspeilung.RadioButtonKennung = ""
        Me.btnFarbeVorauspeilung.StandardBlendMode = True
        Me.btnFarbeVorauspeilung.StandardBorderSize = True
        Me.btnFarbeVorauspeilung.StandardBorderWidth3D = True
        Me.btnFarbeVorauspeilung.StandardCornerRoundness = True
        Me.btnFarbeVorauspeilung.StandardForeColor = True
        Me.btnFarbeVorauspeilung.StandardIlluminationAngle = True
        Me.btnFarbeVorauspeilung.UseVisualStyleBackColor = False
        '
        'chkTrack
        '
        resources.ApplyResources(Me.chkTrack, "chkTrack")
        Me.chkTrack.BackColor = System.Drawing.Color.Transparent
        Me.chkTrack.ForeColor = System.Drawing.Color.Navy
        Me.chkTrack.Name = "chkTrack"
        Me.chkTrack.UseVisualStyleBackColor = False
        '
        'chkWendewinkel
        '
        resources.ApplyResources(Me.chkWendewinkel, "chkWendewinkel")
        Me.chkWendewinkel.BackColor = System.Drawing.Color.Transparent
        Me.chkWendewinkel.ForeColor = System.Drawing.Color.Navy
        Me.chkWendewinkel.Name = "chkWendewinkel"
        Me.chkWendewinkel.UseVisualStyleBackColor = False
        '
        'chkVorauspeilung
        '
        resources.ApplyResources(Me.chkVorauspeilung, "chkVorauspeilung")
        Me.chkVorauspeilung.BackColor = System.Drawing.Color.Transparent
        Me.chkVorauspeilung.ForeColor = System.Drawing.Color.Navy
        Me.chkVorauspeilung.Name = "chkVorauspeilung"
        Me.chkVorauspeilung.UseVisualStyleBackColor = False
        '
        'Label_DK12
        '
        resources.ApplyResources(Me.Label_DK12, "Label_DK12")
        Me.Label_DK12.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK12.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK12.Name = "Label_DK12"
        Me.Label_DK12.StandardBackColor = True
        Me.Label_DK12.StandardFont = True
        Me.Label_DK12.StandardForeColor = True
        '
        'panVorauspeilungShow
        '
        Me.panVorauspeilungShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panVorauspeilungShow.BorderColor = System.Drawing.Color.Navy
        Me.panVorauspeilungShow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panVorauspeilungShow.BorderWidth = 2
        resources.ApplyResources(Me.panVorauspeilungShow, "panVorauspeilungShow")
        Me.panVorauspeilungShow.ForeColor = System.Drawing.Color.Navy
        Me.panVorauspeilungShow.Image = Nothing
        Me.panVorauspeilungShow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panVorauspeilungShow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panVorauspeilungShow.Name = "panVorauspeilungShow"
        Me.panVorauspeilungShow.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'Label_DK2
        '
        resources.ApplyResources(Me.Label_DK2, "Label_DK2")
        Me.Label_DK2.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK2.Name = "Label_DK2"
        Me.Label_DK2.StandardBackColor = True
        Me.Label_DK2.StandardFont = True
        Me.Label_DK2.StandardForeColor = True
        '
        'panRoute
        '
        Me.panRoute.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panRoute.BorderColor = System.Drawing.Color.Navy
        Me.panRoute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panRoute.BorderWidth = 2
        Me.panRoute.Controls.Add(Me.Label_DK18)
        Me.panRoute.Controls.Add(Me.nudWPErreichtDistanz)
        Me.panRoute.Controls.Add(Me.chkWPErreichtOrtho)
        Me.panRoute.Controls.Add(Me.chkWPErreichtDistanz)
        Me.panRoute.Controls.Add(Me.Panel_DK5)
        Me.panRoute.Controls.Add(Me.panWPShow)
        Me.panRoute.Controls.Add(Me.btnFarbeRouten)
        Me.panRoute.Controls.Add(Me.btnFarbeFahne)
        Me.panRoute.Controls.Add(Me.Label_DK7)
        Me.panRoute.Controls.Add(Me.Label_DK6)
        Me.panRoute.Controls.Add(Me.Label_DK17)
        resources.ApplyResources(Me.panRoute, "panRoute")
        Me.panRoute.ForeColor = System.Drawing.Color.Navy
        Me.panRoute.Image = Nothing
        Me.panRoute.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panRoute.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panRoute.Name = "panRoute"
        Me.panRoute.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'Label_DK18
        '
        resources.ApplyResources(Me.Label_DK18, "Label_DK18")
        Me.Label_DK18.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK18.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK18.Name = "Label_DK18"
        Me.Label_DK18.StandardBackColor = True
        Me.Label_DK18.StandardFont = True
        Me.Label_DK18.StandardForeColor = True
        '
        'nudWPErreichtDistanz
        '
        Me.nudWPErreichtDistanz.BackColor = System.Drawing.Color.Ivory
        Me.nudWPErreichtDistanz.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudWPErreichtDistanz.DecimalPlaces = 2
        resources.ApplyResources(Me.nudWPErreichtDistanz, "nudWPErreichtDistanz")
        Me.nudWPErreichtDistanz.ForeColor = System.Drawing.Color.Navy
        Me.nudWPErreichtDistanz.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudWPErreichtDistanz.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudWPErreichtDistanz.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudWPErreichtDistanz.Name = "nudWPErreichtDistanz"
        Me.nudWPErreichtDistanz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkWPErreichtOrtho
        '
        resources.ApplyResources(Me.chkWPErreichtOrtho, "chkWPErreichtOrtho")
        Me.chkWPErreichtOrtho.BackColor = System.Drawing.Color.Transparent
        Me.chkWPErreichtOrtho.ForeColor = System.Drawing.Color.Navy
        Me.chkWPErreichtOrtho.Name = "chkWPErreichtOrtho"
        Me.chkWPErreichtOrtho.UseVisualStyleBackColor = False
        '
        'chkWPErreichtDistanz
        '
        resources.ApplyResources(Me.chkWPErreichtDistanz, "chkWPErreichtDistanz")
        Me.chkWPErreichtDistanz.BackColor = System.Drawing.Color.Transparent
        Me.chkWPErreichtDistanz.ForeColor = System.Drawing.Color.Navy
        Me.chkWPErreichtDistanz.Name = "chkWPErreichtDistanz"
        Me.chkWPErreichtDistanz.UseVisualStyleBackColor = False
        '
        'Panel_DK5
        '
        Me.Panel_DK5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK5.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_DK5.BorderWidth = 2
        Me.Panel_DK5.Controls.Add(Me.tbRoutenLineWidth)
        Me.Panel_DK5.Controls.Add(Me.panRoutenShow)
        resources.ApplyResources(Me.Panel_DK5, "Panel_DK5")
        Me.Panel_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK5.Image = Nothing
        Me.Panel_DK5.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK5.Name = "Panel_DK5"
        Me.Panel_DK5.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'tbRoutenLineWidth
        '
        Me.tbRoutenLineWidth.LargeChange = 1
        resources.ApplyResources(Me.tbRoutenLineWidth, "tbRoutenLineWidth")
        Me.tbRoutenLineWidth.Maximum = 6
        Me.tbRoutenLineWidth.Minimum = 1
        Me.tbRoutenLineWidth.Name = "tbRoutenLineWidth"
        Me.tbRoutenLineWidth.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbRoutenLineWidth.Value = 1
        '
        'panRoutenShow
        '
        resources.ApplyResources(Me.panRoutenShow, "panRoutenShow")
        Me.panRoutenShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panRoutenShow.BorderColor = System.Drawing.Color.Navy
        Me.panRoutenShow.BorderWidth = 2
        Me.panRoutenShow.ForeColor = System.Drawing.Color.Navy
        Me.panRoutenShow.Image = Nothing
        Me.panRoutenShow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panRoutenShow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panRoutenShow.Name = "panRoutenShow"
        Me.panRoutenShow.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'panWPShow
        '
        Me.panWPShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panWPShow.BorderColor = System.Drawing.Color.Navy
        Me.panWPShow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panWPShow.BorderWidth = 2
        resources.ApplyResources(Me.panWPShow, "panWPShow")
        Me.panWPShow.ForeColor = System.Drawing.Color.Navy
        Me.panWPShow.Image = Nothing
        Me.panWPShow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWPShow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panWPShow.Name = "panWPShow"
        Me.panWPShow.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'btnFarbeRouten
        '
        Me.btnFarbeRouten.AlwaysDisabled = False
        Me.btnFarbeRouten.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbeRouten.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbeRouten.CheckButton = False
        Me.btnFarbeRouten.Checked = False
        Me.btnFarbeRouten.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbeRouten.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeRouten.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeRouten.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbeRouten.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbeRouten, "btnFarbeRouten")
        Me.btnFarbeRouten.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbeRouten.IlluminationAngle = 85
        Me.btnFarbeRouten.Image = My.Resources.Resources.Farbe
        Me.btnFarbeRouten.ImageChecked = Nothing
        Me.btnFarbeRouten.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbeRouten.InverseColors = False
        Me.btnFarbeRouten.MenuElement = False
        Me.btnFarbeRouten.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbeRouten.Name = "btnFarbeRouten"
        Me.btnFarbeRouten.Opacity = 100
        Me.btnFarbeRouten.OpacityOnChecked = 100
        Me.btnFarbeRouten.OpacityOnMouseMove = 100
        Me.btnFarbeRouten.PressButton = False
        Me.btnFarbeRouten.PressButtonDelayFirstEvent = True
        Me.btnFarbeRouten.PressButtonIntervall = 100
        Me.btnFarbeRouten.RadioButton = False
        Me.btnFarbeRouten.RadioButtonKennung = ""
        Me.btnFarbeRouten.StandardBlendMode = True
        Me.btnFarbeRouten.StandardBorderSize = True
        Me.btnFarbeRouten.StandardBorderWidth3D = True
        Me.btnFarbeRouten.StandardCornerRoundness = True
        Me.btnFarbeRouten.StandardForeColor = True
        Me.btnFarbeRouten.StandardIlluminationAngle = True
        Me.btnFarbeRouten.UseVisualStyleBackColor = False
        '
        'btnFarbeFahne
        '
        Me.btnFarbeFahne.AlwaysDisabled = False
        Me.btnFarbeFahne.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbeFahne.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbeFahne.CheckButton = False
        Me.btnFarbeFahne.Checked = False
        Me.btnFarbeFahne.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbeFahne.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeFahne.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeFahne.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbeFahne.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbeFahne, "btnFarbeFahne")
        Me.btnFarbeFahne.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbeFahne.IlluminationAngle = 85
        Me.btnFarbeFahne.Image = My.Resources.Resources.Farbe
        Me.btnFarbeFahne.ImageChecked = Nothing
        Me.btnFarbeFahne.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbeFahne.InverseColors = False
        Me.btnFarbeFahne.MenuElement = False
        Me.btnFarbeFahne.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbeFahne.Name = "btnFarbeFahne"
        Me.btnFarbeFahne.Opacity = 100
        Me.btnFarbeFahne.OpacityOnChecked = 100
        Me.btnFarbeFahne.OpacityOnMouseMove = 100
        Me.btnFarbeFahne.PressButton = False
        Me.btnFarbeFahne.PressButtonDelayFirstEvent = True
        Me.btnFarbeFahne.PressButtonIntervall = 100
        Me.btnFarbeFahne.RadioButton = False
        Me.btnFarbeFahne.RadioButtonKennung = ""
        Me.btnFarbeFahne.StandardBlendMode = True
        Me.btnFarbeFahne.StandardBorderSize = True
        Me.btnFarbeFahne.StandardBorderWidth3D = True
        Me.btnFarbeFahne.StandardCornerRoundness = True
        Me.btnFarbeFahne.StandardForeColor = True
        Me.btnFarbeFahne.StandardIlluminationAngle = True
        Me.btnFarbeFahne.UseVisualStyleBackColor = False
        '
        'Label_DK7
        '
        resources.ApplyResources(Me.Label_DK7, "Label_DK7")
        Me.Label_DK7.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK7.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK7.Name = "Label_DK7"
        Me.Label_DK7.StandardBackColor = True
        Me.Label_DK7.StandardFont = True
        Me.Label_DK7.StandardForeColor = True
        '
        'Label_DK6
        '
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = True
        Me.Label_DK6.StandardFont = True
        Me.Label_DK6.StandardForeColor = True
        '
        'Label_DK17
        '
        resources.ApplyResources(Me.Label_DK17, "Label_DK17")
        Me.Label_DK17.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK17.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK17.Name = "Label_DK17"
        Me.Label_DK17.StandardBackColor = True
        Me.Label_DK17.StandardFont = True
        Me.Label_DK17.StandardForeColor = True
        '
        'Label_DK4
        '
        resources.ApplyResources(Me.Label_DK4, "Label_DK4")
        Me.Label_DK4.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK4.Name = "Label_DK4"
        Me.Label_DK4.StandardBackColor = True
        Me.Label_DK4.StandardFont = True
        Me.Label_DK4.StandardForeColor = True
        '
        'Panel_DK3
        '
        Me.Panel_DK3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK3.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK3.BorderWidth = 2
        Me.Panel_DK3.Controls.Add(Me.chkAutopilot)
        Me.Panel_DK3.Controls.Add(Me.panMenuButtonsGroesse)
        Me.Panel_DK3.Controls.Add(Me.chkTextmarkierungen)
        Me.Panel_DK3.Controls.Add(Me.chkAlarmzonen)
        Me.Panel_DK3.Controls.Add(Me.cmbZeitZone)
        Me.Panel_DK3.Controls.Add(Me.chkTooltips)
        Me.Panel_DK3.Controls.Add(Me.chkPlanortControl)
        Me.Panel_DK3.Controls.Add(Me.Label_DK14)
        resources.ApplyResources(Me.Panel_DK3, "Panel_DK3")
        Me.Panel_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK3.Image = Nothing
        Me.Panel_DK3.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK3.Name = "Panel_DK3"
        Me.Panel_DK3.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'chkAutopilot
        '
        resources.ApplyResources(Me.chkAutopilot, "chkAutopilot")
        Me.chkAutopilot.BackColor = System.Drawing.Color.Transparent
        Me.chkAutopilot.ForeColor = System.Drawing.Color.Navy
        Me.chkAutopilot.Name = "chkAutopilot"
        Me.chkAutopilot.UseVisualStyleBackColor = False
        '
        'panMenuButtonsGroesse
        '
        Me.panMenuButtonsGroesse.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panMenuButtonsGroesse.BorderColor = System.Drawing.Color.Navy
        Me.panMenuButtonsGroesse.BorderWidth = 2
        Me.panMenuButtonsGroesse.Controls.Add(Me.tbObjektTransparenz)
        Me.panMenuButtonsGroesse.Controls.Add(Me.lblObjektTransparenz)
        Me.panMenuButtonsGroesse.Controls.Add(Me.btnTransparenzDefault)
        resources.ApplyResources(Me.panMenuButtonsGroesse, "panMenuButtonsGroesse")
        Me.panMenuButtonsGroesse.ForeColor = System.Drawing.Color.Navy
        Me.panMenuButtonsGroesse.Image = Nothing
        Me.panMenuButtonsGroesse.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panMenuButtonsGroesse.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panMenuButtonsGroesse.Name = "panMenuButtonsGroesse"
        Me.panMenuButtonsGroesse.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'tbObjektTransparenz
        '
        resources.ApplyResources(Me.tbObjektTransparenz, "tbObjektTransparenz")
        Me.tbObjektTransparenz.Maximum = 90
        Me.tbObjektTransparenz.Name = "tbObjektTransparenz"
        Me.tbObjektTransparenz.TickFrequency = 10
        Me.tbObjektTransparenz.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbObjektTransparenz.Value = 1
        '
        'lblObjektTransparenz
        '
        resources.ApplyResources(Me.lblObjektTransparenz, "lblObjektTransparenz")
        Me.lblObjektTransparenz.BackColor = System.Drawing.Color.Transparent
        Me.lblObjektTransparenz.ForeColor = System.Drawing.Color.Navy
        Me.lblObjektTransparenz.Name = "lblObjektTransparenz"
        Me.lblObjektTransparenz.StandardBackColor = True
        Me.lblObjektTransparenz.StandardFont = True
        Me.lblObjektTransparenz.StandardForeColor = True
        '
        'btnTransparenzDefault
        '
        Me.btnTransparenzDefault.Aktion = BelneNix.DKConst.enumProgrammState.None
        Me.btnTransparenzDefault.AlwaysDisabled = False
        Me.btnTransparenzDefault.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.BW8
        Me.btnTransparenzDefault.BorderColor = System.Drawing.Color.LightGray
        Me.btnTransparenzDefault.BorderWidth3D = 4
        Me.btnTransparenzDefault.CheckButton = False
        Me.btnTransparenzDefault.Checked = False
        Me.btnTransparenzDefault.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnTransparenzDefault.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTransparenzDefault.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnTransparenzDefault.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnTransparenzDefault.CornerRoundness = 100
        Me.btnTransparenzDefault.FaktorHeight = 1.0!
        Me.btnTransparenzDefault.FaktorWidth = 1.4!
        resources.ApplyResources(Me.btnTransparenzDefault, "btnTransparenzDefault")
        Me.btnTransparenzDefault.ForeColor = System.Drawing.Color.Navy
        Me.btnTransparenzDefault.IlluminationAngle = 90
        Me.btnTransparenzDefault.Image = Nothing
        Me.btnTransparenzDefault.ImageChecked = Nothing
        Me.btnTransparenzDefault.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnTransparenzDefault.InverseColors = False
        Me.btnTransparenzDefault.LocationX = -1.0!
        Me.btnTransparenzDefault.LocationY = -1.0!
        Me.btnTransparenzDefault.MenuBereich = BelneNix.DKConst.enumMenuBereich.None
        Me.btnTransparenzDefault.MenuElement = False
        Me.btnTransparenzDefault.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnTransparenzDefault.Name = "btnTransparenzDefault"
        Me.btnTransparenzDefault.Opacity = 100
        Me.btnTransparenzDefault.OpacityOnChecked = 100
        Me.btnTransparenzDefault.OpacityOnMouseMove = 100
        Me.btnTransparenzDefault.PressButton = False
        Me.btnTransparenzDefault.PressButtonDelayFirstEvent = True
        Me.btnTransparenzDefault.PressButtonIntervall = 100
        Me.btnTransparenzDefault.RadioButton = False
        Me.btnTransparenzDefault.RadioButtonKennung = ""
        Me.btnTransparenzDefault.StandardBlendMode = True
        Me.btnTransparenzDefault.StandardBorderSize = True
        Me.btnTransparenzDefault.StandardBorderWidth3D = True
        Me.btnTransparenzDefault.StandardCornerRoundness = True
        Me.btnTransparenzDefault.StandardForeColor = True
        Me.btnTransparenzDefault.StandardIlluminationAngle = True
        Me.btnTransparenzDefault.StandardSize = New System.Drawing.Size(43, 43)
        Me.btnTransparenzDefault.UseVisualStyleBackColor = True
        '
        'chkTextmarkierungen
        '
        resources.ApplyResources(Me.chkTextmarkierungen, "chkTextmarkierungen")
        Me.chkTextmarkierungen.BackColor = System.Drawing.Color.Transparent
        Me.chkTextmarkierungen.ForeColor = System.Drawing.Color.Navy
        Me.chkTextmarkierungen.Name = "chkTextmarkierungen"
        Me.chkTextmarkierungen.UseVisualStyleBackColor = False
        '
        'chkAlarmzonen
        '
        resources.ApplyResources(Me.chkAlarmzonen, "chkAlarmzonen")
        Me.chkAlarmzonen.BackColor = System.Drawing.Color.Transparent
        Me.chkAlarmzonen.ForeColor = System.Drawing.Color.Navy
        Me.chkAlarmzonen.Name = "chkAlarmzonen"
        Me.chkAlarmzonen.UseVisualStyleBackColor = False
        '
        'cmbZeitZone
        '
        Me.cmbZeitZone.BackColor = System.Drawing.Color.Ivory
        Me.cmbZeitZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbZeitZone, "cmbZeitZone")
        Me.cmbZeitZone.ForeColor = System.Drawing.Color.Navy
        Me.cmbZeitZone.FormattingEnabled = True
        Me.cmbZeitZone.Name = "cmbZeitZone"
        '
        'chkTooltips
        '
        resources.ApplyResources(Me.chkTooltips, "chkTooltips")
        Me.chkTooltips.BackColor = System.Drawing.Color.Transparent
        Me.chkTooltips.ForeColor = System.Drawing.Color.Navy
        Me.chkTooltips.Name = "chkTooltips"
        Me.chkTooltips.UseVisualStyleBackColor = False
        '
        'chkPlanortControl
        '
        resources.ApplyResources(Me.chkPlanortControl, "chkPlanortControl")
        Me.chkPlanortControl.BackColor = System.Drawing.Color.Transparent
        Me.chkPlanortControl.ForeColor = System.Drawing.Color.Navy
        Me.chkPlanortControl.Name = "chkPlanortControl"
        Me.chkPlanortControl.UseVisualStyleBackColor = False
        '
        'Label_DK14
        '
        resources.ApplyResources(Me.Label_DK14, "Label_DK14")
        Me.Label_DK14.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK14.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK14.Name = "Label_DK14"
        Me.Label_DK14.StandardBackColor = True
        Me.Label_DK14.StandardFont = True
        Me.Label_DK14.StandardForeColor = True
        '
        'Label_DK8
        '
        resources.ApplyResources(Me.Label_DK8, "Label_DK8")
        Me.Label_DK8.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK8.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK8.Name = "Label_DK8"
        Me.Label_DK8.StandardBackColor = True
        Me.Label_DK8.StandardFont = True
        Me.Label_DK8.StandardForeColor = True
        '
        'Label_DK3
        '
        resources.ApplyResources(Me.Label_DK3, "Label_DK3")
        Me.Label_DK3.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK3.Name = "Label_DK3"
        Me.Label_DK3.StandardBackColor = True
        Me.Label_DK3.StandardFont = True
        Me.Label_DK3.StandardForeColor = True
        '
        'Panel_DK1
        '
        Me.Panel_DK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK1.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK1.BorderWidth = 2
        Me.Panel_DK1.Controls.Add(Me.btnFarbeKPeilung2)
        Me.Panel_DK1.Controls.Add(Me.Panel_DK4)
        Me.Panel_DK1.Controls.Add(Me.Label_DK13)
        Me.Panel_DK1.Controls.Add(Me.Label_DK9)
        Me.Panel_DK1.Controls.Add(Me.btnFarbePeilung)
        Me.Panel_DK1.Controls.Add(Me.Label_DK10)
        Me.Panel_DK1.Controls.Add(Me.btnFarbeKPeilung1)
        resources.ApplyResources(Me.Panel_DK1, "Panel_DK1")
        Me.Panel_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK1.Image = Nothing
        Me.Panel_DK1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK1.Name = "Panel_DK1"
        Me.Panel_DK1.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'btnFarbeKPeilung2
        '
        Me.btnFarbeKPeilung2.AlwaysDisabled = False
        Me.btnFarbeKPeilung2.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbeKPeilung2.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbeKPeilung2.CheckButton = False
        Me.btnFarbeKPeilung2.Checked = False
        Me.btnFarbeKPeilung2.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbeKPeilung2.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeKPeilung2.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeKPeilung2.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbeKPeilung2.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbeKPeilung2, "btnFarbeKPeilung2")
        Me.btnFarbeKPeilung2.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbeKPeilung2.IlluminationAngle = 85
        Me.btnFarbeKPeilung2.Image = My.Resources.Resources.Farbe
        Me.btnFarbeKPeilung2.ImageChecked = Nothing
        Me.btnFarbeKPeilung2.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbeKPeilung2.InverseColors = False
        Me.btnFarbeKPeilung2.MenuElement = False
        Me.btnFarbeKPeilung2.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbeKPeilung2.Name = "btnFarbeKPeilung2"
        Me.btnFarbeKPeilung2.Opacity = 100
        Me.btnFarbeKPeilung2.OpacityOnChecked = 100
        Me.btnFarbeKPeilung2.OpacityOnMouseMove = 100
        Me.btnFarbeKPeilung2.PressButton = False
        Me.btnFarbeKPeilung2.PressButtonDelayFirstEvent = True
        Me.btnFarbeKPeilung2.PressButtonIntervall = 100
        Me.btnFarbeKPeilung2.RadioButton = False
        Me.btnFarbeKPeilung2.RadioButtonKennung = ""
        Me.btnFarbeKPeilung2.StandardBlendMode = True
        Me.btnFarbeKPeilung2.StandardBorderSize = True
        Me.btnFarbeKPeilung2.StandardBorderWidth3D = True
        Me.btnFarbeKPeilung2.StandardCornerRoundness = True
        Me.btnFarbeKPeilung2.StandardForeColor = True
        Me.btnFarbeKPeilung2.StandardIlluminationAngle = True
        Me.btnFarbeKPeilung2.UseVisualStyleBackColor = False
        '
        'Panel_DK4
        '
        Me.Panel_DK4.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK4.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_DK4.BorderWidth = 2
        Me.Panel_DK4.Controls.Add(Me.panKPeilung2Show)
        Me.Panel_DK4.Controls.Add(Me.tbPeilungLineWidth)
        Me.Panel_DK4.Controls.Add(Me.panPeilungShow)
        Me.Panel_DK4.Controls.Add(Me.panKPeilung1Show)
        resources.ApplyResources(Me.Panel_DK4, "Panel_DK4")
        Me.Panel_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK4.Image = Nothing
        Me.Panel_DK4.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK4.Name = "Panel_DK4"
        Me.Panel_DK4.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'panKPeilung2Show
        '
        resources.ApplyResources(Me.panKPeilung2Show, "panKPeilung2Show")
        Me.panKPeilung2Show.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panKPeilung2Show.BorderColor = System.Drawing.Color.Navy
        Me.panKPeilung2Show.BorderWidth = 2
        Me.panKPeilung2Show.ForeColor = System.Drawing.Color.Navy
        Me.panKPeilung2Show.Image = Nothing
        Me.panKPeilung2Show.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKPeilung2Show.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKPeilung2Show.Name = "panKPeilung2Show"
        Me.panKPeilung2Show.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'tbPeilungLineWidth
        '
        Me.tbPeilungLineWidth.LargeChange = 1
        resources.ApplyResources(Me.tbPeilungLineWidth, "tbPeilungLineWidth")
        Me.tbPeilungLineWidth.Maximum = 6
        Me.tbPeilungLineWidth.Minimum = 1
        Me.tbPeilungLineWidth.Name = "tbPeilungLineWidth"
        Me.tbPeilungLineWidth.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbPeilungLineWidth.Value = 1
        '
        'panPeilungShow
        '
        resources.ApplyResources(Me.panPeilungShow, "panPeilungShow")
        Me.panPeilungShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPeilungShow.BorderColor = System.Drawing.Color.Navy
        Me.panPeilungShow.BorderWidth = 2
        Me.panPeilungShow.ForeColor = System.Drawing.Color.Navy
        Me.panPeilungShow.Image = Nothing
        Me.panPeilungShow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPeilungShow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPeilungShow.Name = "panPeilungShow"
        Me.panPeilungShow.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'panKPeilung1Show
        '
        resources.ApplyResources(Me.panKPeilung1Show, "panKPeilung1Show")
        Me.panKPeilung1Show.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panKPeilung1Show.BorderColor = System.Drawing.Color.Navy
        Me.panKPeilung1Show.BorderWidth = 2
        Me.panKPeilung1Show.ForeColor = System.Drawing.Color.Navy
        Me.panKPeilung1Show.Image = Nothing
        Me.panKPeilung1Show.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKPeilung1Show.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKPeilung1Show.Name = "panKPeilung1Show"
        Me.panKPeilung1Show.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'Label_DK13
        '
        resources.ApplyResources(Me.Label_DK13, "Label_DK13")
        Me.Label_DK13.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK13.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK13.Name = "Label_DK13"
        Me.Label_DK13.StandardBackColor = True
        Me.Label_DK13.StandardFont = True
        Me.Label_DK13.StandardForeColor = True
        '
        'Label_DK9
        '
        resources.ApplyResources(Me.Label_DK9, "Label_DK9")
        Me.Label_DK9.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK9.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK9.Name = "Label_DK9"
        Me.Label_DK9.StandardBackColor = True
        Me.Label_DK9.StandardFont = True
        Me.Label_DK9.StandardForeColor = True
        '
        'btnFarbePeilung
        '
        Me.btnFarbePeilung.AlwaysDisabled = False
        Me.btnFarbePeilung.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbePeilung.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbePeilung.CheckButton = False
        Me.btnFarbePeilung.Checked = False
        Me.btnFarbePeilung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbePeilung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbePeilung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbePeilung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbePeilung.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbePeilung, "btnFarbePeilung")
        Me.btnFarbePeilung.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbePeilung.IlluminationAngle = 85
        Me.btnFarbePeilung.Image = My.Resources.Resources.Farbe
        Me.btnFarbePeilung.ImageChecked = Nothing
        Me.btnFarbePeilung.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbePeilung.InverseColors = False
        Me.btnFarbePeilung.MenuElement = False
        Me.btnFarbePeilung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbePeilung.Name = "btnFarbePeilung"
        Me.btnFarbePeilung.Opacity = 100
        Me.btnFarbePeilung.OpacityOnChecked = 100
        Me.btnFarbePeilung.OpacityOnMouseMove = 100
        Me.btnFarbePeilung.PressButton = False
        Me.btnFarbePeilung.PressButtonDelayFirstEvent = True
        Me.btnFarbePeilung.PressButtonIntervall = 100
        Me.btnFarbePeilung.RadioButton = False
        Me.btnFarbePeilung.RadioButtonKennung = ""
        Me.btnFarbePeilung.StandardBlendMode = True
        Me.btnFarbePeilung.StandardBorderSize = True
        Me.btnFarbePeilung.StandardBorderWidth3D = True
        Me.btnFarbePeilung.StandardCornerRoundness = True
        Me.btnFarbePeilung.StandardForeColor = True
        Me.btnFarbePeilung.StandardIlluminationAngle = True
        Me.btnFarbePeilung.UseVisualStyleBackColor = False
        '
        'Label_DK10
        '
        resources.ApplyResources(Me.Label_DK10, "Label_DK10")
        Me.Label_DK10.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK10.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK10.Name = "Label_DK10"
        Me.Label_DK10.StandardBackColor = True
        Me.Label_DK10.StandardFont = True
        Me.Label_DK10.StandardForeColor = True
        '
        'btnFarbeKPeilung1
        '
        Me.btnFarbeKPeilung1.AlwaysDisabled = False
        Me.btnFarbeKPeilung1.BackColor = System.Drawing.Color.Transparent
        Me.btnFarbeKPeilung1.BorderColor = System.Drawing.Color.LightGray
        Me.btnFarbeKPeilung1.CheckButton = False
        Me.btnFarbeKPeilung1.Checked = False
        Me.btnFarbeKPeilung1.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFarbeKPeilung1.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeKPeilung1.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFarbeKPeilung1.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFarbeKPeilung1.CornerRoundness = 100
        resources.ApplyResources(Me.btnFarbeKPeilung1, "btnFarbeKPeilung1")
        Me.btnFarbeKPeilung1.ForeColor = System.Drawing.Color.Navy
        Me.btnFarbeKPeilung1.IlluminationAngle = 85
        Me.btnFarbeKPeilung1.Image = My.Resources.Resources.Farbe
        Me.btnFarbeKPeilung1.ImageChecked = Nothing
        Me.btnFarbeKPeilung1.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFarbeKPeilung1.InverseColors = False
        Me.btnFarbeKPeilung1.MenuElement = False
        Me.btnFarbeKPeilung1.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFarbeKPeilung1.Name = "btnFarbeKPeilung1"
        Me.btnFarbeKPeilung1.Opacity = 100
        Me.btnFarbeKPeilung1.OpacityOnChecked = 100
        Me.btnFarbeKPeilung1.OpacityOnMouseMove = 100
        Me.btnFarbeKPeilung1.PressButton = False
        Me.btnFarbeKPeilung1.PressButtonDelayFirstEvent = True
        Me.btnFarbeKPeilung1.PressButtonIntervall = 100
        Me.btnFarbeKPeilung1.RadioButton = False
        Me.btnFarbeKPeilung1.RadioButtonKennung = ""
        Me.btnFarbeKPeilung1.StandardBlendMode = True
        Me.btnFarbeKPeilung1.StandardBorderSize = True
        Me.btnFarbeKPeilung1.StandardBorderWidth3D = True
        Me.btnFarbeKPeilung1.StandardCornerRoundness = True
        Me.btnFarbeKPeilung1.StandardForeColor = True
        Me.btnFarbeKPeilung1.StandardIlluminationAngle = True
        Me.btnFarbeKPeilung1.UseVisualStyleBackColor = False
        '
        'Label_DK11
        '
        resources.ApplyResources(Me.Label_DK11, "Label_DK11")
        Me.Label_DK11.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK11.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK11.Name = "Label_DK11"
        Me.Label_DK11.StandardBackColor = True
        Me.Label_DK11.StandardFont = True
        Me.Label_DK11.StandardForeColor = True
        '
        'btnMenu_1
        '
        Me.btnMenu_1.AlwaysDisabled = False
        Me.btnMenu_1.BorderColor = System.Drawing.Color.LightGray
        Me.btnMenu_1.CheckButton = True
        Me.btnMenu_1.Checked = False
        Me.btnMenu_1.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMenu_1.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMenu_1.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMenu_1.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMenu_1.CornerRoundness = 100
        resources.ApplyResources(Me.btnMenu_1, "btnMenu_1")
        Me.btnMenu_1.ForeColor = System.Drawing.Color.Navy
        Me.btnMenu_1.IlluminationAngle = 85
        Me.btnMenu_1.Image = Nothing
        Me.btnMenu_1.ImageChecked = Nothing
        Me.btnMenu_1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnMenu_1.InverseColors = False
        Me.btnMenu_1.MenuElement = False
        Me.btnMenu_1.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMenu_1.Name = "btnMenu_1"
        Me.btnMenu_1.Opacity = 100
        Me.btnMenu_1.OpacityOnChecked = 100
        Me.btnMenu_1.OpacityOnMouseMove = 100
        Me.btnMenu_1.PressButton = False
        Me.btnMenu_1.PressButtonDelayFirstEvent = True
        Me.btnMenu_1.PressButtonIntervall = 100
        Me.btnMenu_1.RadioButton = False
        Me.btnMenu_1.RadioButtonKennung = ""
        Me.btnMenu_1.StandardBlendMode = True
        Me.btnMenu_1.StandardBorderSize = True
        Me.btnMenu_1.StandardBorderWidth3D = True
        Me.btnMenu_1.StandardCornerRoundness = True
        Me.btnMenu_1.StandardForeColor = True
        Me.btnMenu_1.StandardIlluminationAngle = True
        Me.btnMenu_1.UseVisualStyleBackColor = True
        '
        'btnMenu_2
        '
        Me.btnMenu_2.AlwaysDisabled = False
        Me.btnMenu_2.BorderColor = System.Drawing.Color.LightGray
        Me.btnMenu_2.CheckButton = True
        Me.btnMenu_2.Checked = False
        Me.btnMenu_2.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMenu_2.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMenu_2.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMenu_2.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMenu_2.CornerRoundness = 100
        resources.ApplyResources(Me.btnMenu_2, "btnMenu_2")
        Me.btnMenu_2.ForeColor = System.Drawing.Color.Navy
        Me.btnMenu_2.IlluminationAngle = 85
        Me.btnMenu_2.Image = Nothing
        Me.btnMenu_2.ImageChecked = Nothing
        Me.btnMenu_2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnMenu_2.InverseColors = False
        Me.btnMenu_2.MenuElement = False
        Me.btnMenu_2.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMenu_2.Name = "btnMenu_2"
        Me.btnMenu_2.Opacity = 100
        Me.btnMenu_2.OpacityOnChecked = 100
        Me.btnMenu_2.OpacityOnMouseMove = 100
        Me.btnMenu_2.PressButton = False
        Me.btnMenu_2.PressButtonDelayFirstEvent = True
        Me.btnMenu_2.PressButtonIntervall = 100
        Me.btnMenu_2.RadioButton = False
        Me.btnMenu_2.RadioButtonKennung = ""
        Me.btnMenu_2.StandardBlendMode = True
        Me.btnMenu_2.StandardBorderSize = True
        Me.btnMenu_2.StandardBorderWidth3D = True
        Me.btnMenu_2.StandardCornerRoundness = True
        Me.btnMenu_2.StandardForeColor = True
        Me.btnMenu_2.StandardIlluminationAngle = True
        Me.btnMenu_2.UseVisualStyleBackColor = True
        '
        'btnMenu_3
        '
        Me.btnMenu_3.AlwaysDisabled = False
        Me.btnMenu_3.BorderColor = System.Drawing.Color.LightGray
        Me.btnMenu_3.CheckButton = True
        Me.btnMenu_3.Checked = False
        Me.btnMenu_3.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMenu_3.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMenu_3.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMenu_3.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMenu_3.CornerRoundness = 100
        resources.ApplyResources(Me.btnMenu_3, "btnMenu_3")
        Me.btnMenu_3.ForeColor = System.Drawing.Color.Navy
        Me.btnMenu_3.IlluminationAngle = 85
        Me.btnMenu_3.Image = Nothing
        Me.btnMenu_3.ImageChecked = Nothing
        Me.btnMenu_3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnMenu_3.InverseColors = False
        Me.btnMenu_3.MenuElement = False
        Me.btnMenu_3.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMenu_3.Name = "btnMenu_3"
        Me.btnMenu_3.Opacity = 100
        Me.btnMenu_3.OpacityOnChecked = 100
        Me.btnMenu_3.OpacityOnMouseMove = 100
        Me.btnMenu_3.PressButton = False
        Me.btnMenu_3.PressButtonDelayFirstEvent = True
        Me.btnMenu_3.PressButtonIntervall = 100
        Me.btnMenu_3.RadioButton = False
        Me.btnMenu_3.RadioButtonKennung = ""
        Me.btnMenu_3.StandardBlendMode = True
        Me.btnMenu_3.StandardBorderSize = True
        Me.btnMenu_3.StandardBorderWidth3D = True
        Me.btnMenu_3.StandardCornerRoundness = True
        Me.btnMenu_3.StandardForeColor = True
        Me.btnMenu_3.StandardIlluminationAngle = True
        Me.btnMenu_3.UseVisualStyleBackColor = True
        '
        'panNavionics
        '
        Me.panNavionics.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panNavionics.BorderColor = System.Drawing.Color.Navy
        Me.panNavionics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNavionics.BorderWidth = 2
        Me.panNavionics.Controls.Add(Me.lblNav_TiefenwertInfo)
        Me.panNavionics.Controls.Add(Me.lblNav_Tiefenwert)
        Me.panNavionics.Controls.Add(Me.nudNav_Tiefenwert)
        Me.panNavionics.Controls.Add(Me.chkNav_TiefenbereicheAuto)
        Me.panNavionics.Controls.Add(Me.chkNav_Tiefenbereiche)
        Me.panNavionics.Controls.Add(Me.chkNav_Tiefenlinien)
        Me.panNavionics.Controls.Add(Me.chkNav_Lichtsektoren)
        Me.panNavionics.Controls.Add(Me.chkNav_Kartenumrisse)
        Me.panNavionics.Controls.Add(Me.grdNavionics)
        resources.ApplyResources(Me.panNavionics, "panNavionics")
        Me.panNavionics.ForeColor = System.Drawing.Color.Navy
        Me.panNavionics.Image = Nothing
        Me.panNavionics.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panNavionics.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panNavionics.Name = "panNavionics"
        Me.panNavionics.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'lblNav_TiefenwertInfo
        '
        resources.ApplyResources(Me.lblNav_TiefenwertInfo, "lblNav_TiefenwertInfo")
        Me.lblNav_TiefenwertInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblNav_TiefenwertInfo.ForeColor = System.Drawing.Color.Navy
        Me.lblNav_TiefenwertInfo.Name = "lblNav_TiefenwertInfo"
        Me.lblNav_TiefenwertInfo.StandardBackColor = True
        Me.lblNav_TiefenwertInfo.StandardFont = True
        Me.lblNav_TiefenwertInfo.StandardForeColor = True
        '
        'lblNav_Tiefenwert
        '
        resources.ApplyResources(Me.lblNav_Tiefenwert, "lblNav_Tiefenwert")
        Me.lblNav_Tiefenwert.BackColor = System.Drawing.Color.Transparent
        Me.lblNav_Tiefenwert.ForeColor = System.Drawing.Color.Navy
        Me.lblNav_Tiefenwert.Name = "lblNav_Tiefenwert"
        Me.lblNav_Tiefenwert.StandardBackColor = True
        Me.lblNav_Tiefenwert.StandardFont = True
        Me.lblNav_Tiefenwert.StandardForeColor = True
        '
        'nudNav_Tiefenwert
        '
        Me.nudNav_Tiefenwert.BackColor = System.Drawing.Color.Ivory
        Me.nudNav_Tiefenwert.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudNav_Tiefenwert.DecimalPlaces = 2
        resources.ApplyResources(Me.nudNav_Tiefenwert, "nudNav_Tiefenwert")
        Me.nudNav_Tiefenwert.ForeColor = System.Drawing.Color.Navy
        Me.nudNav_Tiefenwert.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudNav_Tiefenwert.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudNav_Tiefenwert.Name = "nudNav_Tiefenwert"
        Me.nudNav_Tiefenwert.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkNav_TiefenbereicheAuto
        '
        resources.ApplyResources(Me.chkNav_TiefenbereicheAuto, "chkNav_TiefenbereicheAuto")
        Me.chkNav_TiefenbereicheAuto.BackColor = System.Drawing.Color.Transparent
        Me.chkNav_TiefenbereicheAuto.ForeColor = System.Drawing.Color.Navy
        Me.chkNav_TiefenbereicheAuto.Name = "chkNav_TiefenbereicheAuto"
        Me.chkNav_TiefenbereicheAuto.UseVisualStyleBackColor = False
        '
        'chkNav_Tiefenbereiche
        '
        resources.ApplyResources(Me.chkNav_Tiefenbereiche, "chkNav_Tiefenbereiche")
        Me.chkNav_Tiefenbereiche.BackColor = System.Drawing.Color.Transparent
        Me.chkNav_Tiefenbereiche.ForeColor = System.Drawing.Color.Navy
        Me.chkNav_Tiefenbereiche.Name = "chkNav_Tiefenbereiche"
        Me.chkNav_Tiefenbereiche.UseVisualStyleBackColor = False
        '
        'chkNav_Tiefenlinien
        '
        resources.ApplyResources(Me.chkNav_Tiefenlinien, "chkNav_Tiefenlinien")
        Me.chkNav_Tiefenlinien.BackColor = System.Drawing.Color.Transparent
        Me.chkNav_Tiefenlinien.ForeColor = System.Drawing.Color.Navy
        Me.chkNav_Tiefenlinien.Name = "chkNav_Tiefenlinien"
        Me.chkNav_Tiefenlinien.UseVisualStyleBackColor = False
        '
        'chkNav_Lichtsektoren
        '
        resources.ApplyResources(Me.chkNav_Lichtsektoren, "chkNav_Lichtsektoren")
        Me.chkNav_Lichtsektoren.BackColor = System.Drawing.Color.Transparent
        Me.chkNav_Lichtsektoren.ForeColor = System.Drawing.Color.Navy
        Me.chkNav_Lichtsektoren.Name = "chkNav_Lichtsektoren"
        Me.chkNav_Lichtsektoren.UseVisualStyleBackColor = False
        '
        'chkNav_Kartenumrisse
        '
        resources.ApplyResources(Me.chkNav_Kartenumrisse, "chkNav_Kartenumrisse")
        Me.chkNav_Kartenumrisse.BackColor = System.Drawing.Color.Transparent
        Me.chkNav_Kartenumrisse.ForeColor = System.Drawing.Color.Navy
        Me.chkNav_Kartenumrisse.Name = "chkNav_Kartenumrisse"
        Me.chkNav_Kartenumrisse.UseVisualStyleBackColor = False
        '
        'grdNavionics
        '
        Me.grdNavionics.AllowEditing = False
        Me.grdNavionics.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grdNavionics.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.grdNavionics, "grdNavionics")
        Me.grdNavionics.ExtendLastCol = True
        Me.grdNavionics.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.grdNavionics.ForeColor = System.Drawing.Color.Navy
        Me.grdNavionics.Name = "grdNavionics"
        Me.grdNavionics.Rows.Count = 0
        Me.grdNavionics.Rows.DefaultSize = 23
        Me.grdNavionics.Rows.Fixed = 0
        Me.grdNavionics.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdNavionics.StyleInfo = resources.GetString("grdNavionics.StyleInfo")
        '
        'panGRIB
        '
        Me.panGRIB.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panGRIB.BorderColor = System.Drawing.Color.Navy
        Me.panGRIB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panGRIB.BorderWidth = 2
        Me.panGRIB.Controls.Add(Me.rbFlow)
        Me.panGRIB.Controls.Add(Me.rbWaether)
        Me.panGRIB.Controls.Add(Me.panGRIBImport)
        Me.panGRIB.Controls.Add(Me.Label_DK19)
        Me.panGRIB.Controls.Add(Me.lblGRIBFile)
        Me.panGRIB.Controls.Add(Me.btnFileSelect)
        Me.panGRIB.Controls.Add(Me.chkGRIB_Weather)
        Me.panGRIB.Controls.Add(Me.chkGRIB_WaveMax)
        Me.panGRIB.Controls.Add(Me.chkGRIB_WindMax)
        Me.panGRIB.Controls.Add(Me.chkGRIB_Wind)
        resources.ApplyResources(Me.panGRIB, "panGRIB")
        Me.panGRIB.ForeColor = System.Drawing.Color.Navy
        Me.panGRIB.Image = Nothing
        Me.panGRIB.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panGRIB.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panGRIB.Name = "panGRIB"
        Me.panGRIB.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'rbFlow
        '
        resources.ApplyResources(Me.rbFlow, "rbFlow")
        Me.rbFlow.BackColor = System.Drawing.Color.Transparent
        Me.rbFlow.ForeColor = System.Drawing.Color.Navy
        Me.rbFlow.Name = "rbFlow"
        Me.rbFlow.TabStop = True
        Me.rbFlow.UseVisualStyleBackColor = False
        '
        'rbWaether
        '
        resources.ApplyResources(Me.rbWaether, "rbWaether")
        Me.rbWaether.BackColor = System.Drawing.Color.Transparent
        Me.rbWaether.ForeColor = System.Drawing.Color.Navy
        Me.rbWaether.Name = "rbWaether"
        Me.rbWaether.TabStop = True
        Me.rbWaether.UseVisualStyleBackColor = False
        '
        'panGRIBImport
        '
        Me.panGRIBImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panGRIBImport.BorderColor = System.Drawing.Color.Navy
        Me.panGRIBImport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panGRIBImport.BorderWidth = 2
        Me.panGRIBImport.Controls.Add(Me.progGriBImport)
        Me.panGRIBImport.Controls.Add(Me.btnGRIBImport_Cancel)
        resources.ApplyResources(Me.panGRIBImport, "panGRIBImport")
        Me.panGRIBImport.ForeColor = System.Drawing.Color.Navy
        Me.panGRIBImport.Image = Nothing
        Me.panGRIBImport.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panGRIBImport.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panGRIBImport.Name = "panGRIBImport"
        Me.panGRIBImport.Typ = BelneNix.Panel_DK.enumTyp.NonStandard
        '
        'progGriBImport
        '
        resources.ApplyResources(Me.progGriBImport, "progGriBImport")
        Me.progGriBImport.Name = "progGriBImport"
        '
        'btnGRIBImport_Cancel
        '
        Me.btnGRIBImport_Cancel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnGRIBImport_Cancel, "btnGRIBImport_Cancel")
        Me.btnGRIBImport_Cancel.BorderColor = System.Drawing.Color.LightGray
        Me.btnGRIBImport_Cancel.CheckButton = False
        Me.btnGRIBImport_Cancel.Checked = False
        Me.btnGRIBImport_Cancel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnGRIBImport_Cancel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGRIBImport_Cancel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnGRIBImport_Cancel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnGRIBImport_Cancel.CornerRoundness = 100
        Me.btnGRIBImport_Cancel.ForeColor = System.Drawing.Color.Navy
        Me.btnGRIBImport_Cancel.IlluminationAngle = 85
        Me.btnGRIBImport_Cancel.Image = Nothing
        Me.btnGRIBImport_Cancel.ImageChecked = Nothing
        Me.btnGRIBImport_Cancel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnGRIBImport_Cancel.InverseColors = False
        Me.btnGRIBImport_Cancel.MenuElement = False
        Me.btnGRIBImport_Cancel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnGRIBImport_Cancel.Name = "btnGRIBImport_Cancel"
        Me.btnGRIBImport_Cancel.Opacity = 100
        Me.btnGRIBImport_Cancel.OpacityOnChecked = 100
        Me.btnGRIBImport_Cancel.OpacityOnMouseMove = 100
        Me.btnGRIBImport_Cancel.PressButton = False
        Me.btnGRIBImport_Cancel.PressButtonDelayFirstEvent = True
        Me.btnGRIBImport_Cancel.PressButtonIntervall = 100
        Me.btnGRIBImport_Cancel.RadioButton = False
        Me.btnGRIBImport_Cancel.RadioButtonKennung = ""
        Me.btnGRIBImport_Cancel.StandardBlendMode = True
        Me.btnGRIBImport_Cancel.StandardBorderSize = True
        Me.btnGRIBImport_Cancel.StandardBorderWidth3D = True
        Me.btnGRIBImport_Cancel.StandardCornerRoundness = True
        Me.btnGRIBImport_Cancel.StandardForeColor = True
        Me.btnGRIBImport_Cancel.StandardIlluminationAngle = True
        Me.btnGRIBImport_Cancel.UseVisualStyleBackColor = True
        '
        'Label_DK19
        '
        resources.ApplyResources(Me.Label_DK19, "Label_DK19")
        Me.Label_DK19.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK19.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK19.Name = "Label_DK19"
        Me.Label_DK19.StandardBackColor = True
        Me.Label_DK19.StandardFont = True
        Me.Label_DK19.StandardForeColor = True
        '
        'lblGRIBFile
        '
        resources.ApplyResources(Me.lblGRIBFile, "lblGRIBFile")
        Me.lblGRIBFile.BackColor = System.Drawing.Color.Transparent
        Me.lblGRIBFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGRIBFile.ForeColor = System.Drawing.Color.Navy
        Me.lblGRIBFile.Name = "lblGRIBFile"
        Me.lblGRIBFile.StandardBackColor = True
        Me.lblGRIBFile.StandardFont = True
        Me.lblGRIBFile.StandardForeColor = True
        '
        'btnFileSelect
        '
        Me.btnFileSelect.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFileSelect, "btnFileSelect")
        Me.btnFileSelect.BorderColor = System.Drawing.Color.LightGray
        Me.btnFileSelect.CheckButton = False
        Me.btnFileSelect.Checked = False
        Me.btnFileSelect.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFileSelect.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFileSelect.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFileSelect.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFileSelect.CornerRoundness = 100
        Me.btnFileSelect.ForeColor = System.Drawing.Color.Navy
        Me.btnFileSelect.IlluminationAngle = 85
        Me.btnFileSelect.Image = Nothing
        Me.btnFileSelect.ImageChecked = Nothing
        Me.btnFileSelect.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnFileSelect.InverseColors = False
        Me.btnFileSelect.MenuElement = False
        Me.btnFileSelect.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFileSelect.Name = "btnFileSelect"
        Me.btnFileSelect.Opacity = 100
        Me.btnFileSelect.OpacityOnChecked = 100
        Me.btnFileSelect.OpacityOnMouseMove = 100
        Me.btnFileSelect.PressButton = False
        Me.btnFileSelect.PressButtonDelayFirstEvent = True
        Me.btnFileSelect.PressButtonIntervall = 100
        Me.btnFileSelect.RadioButton = False
        Me.btnFileSelect.RadioButtonKennung = ""
        Me.btnFileSelect.StandardBlendMode = True
        Me.btnFileSelect.StandardBorderSize = True
        Me.btnFileSelect.StandardBorderWidth3D = True
        Me.btnFileSelect.StandardCornerRoundness = True
        Me.btnFileSelect.StandardForeColor = True
        Me.btnFileSelect.StandardIlluminationAngle = True
        Me.btnFileSelect.UseVisualStyleBackColor = True
        '
        'chkGRIB_Weather
        '
        resources.ApplyResources(Me.chkGRIB_Weather, "chkGRIB_Weather")
        Me.chkGRIB_Weather.BackColor = System.Drawing.Color.Transparent
        Me.chkGRIB_Weather.ForeColor = System.Drawing.Color.Navy
        Me.chkGRIB_Weather.Name = "chkGRIB_Weather"
        Me.chkGRIB_Weather.UseVisualStyleBackColor = False
        '
        'chkGRIB_WaveMax
        '
        resources.ApplyResources(Me.chkGRIB_WaveMax, "chkGRIB_WaveMax")
        Me.chkGRIB_WaveMax.BackColor = System.Drawing.Color.Transparent
        Me.chkGRIB_WaveMax.ForeColor = System.Drawing.Color.Navy
        Me.chkGRIB_WaveMax.Name = "chkGRIB_WaveMax"
        Me.chkGRIB_WaveMax.UseVisualStyleBackColor = False
        '
        'chkGRIB_WindMax
        '
        resources.ApplyResources(Me.chkGRIB_WindMax, "chkGRIB_WindMax")
        Me.chkGRIB_WindMax.BackColor = System.Drawing.Color.Transparent
        Me.chkGRIB_WindMax.ForeColor = System.Drawing.Color.Navy
        Me.chkGRIB_WindMax.Name = "chkGRIB_WindMax"
        Me.chkGRIB_WindMax.UseVisualStyleBackColor = False
        '
        'chkGRIB_Wind
        '
        resources.ApplyResources(Me.chkGRIB_Wind, "chkGRIB_Wind")
        Me.chkGRIB_Wind.BackColor = System.Drawing.Color.Transparent
        Me.chkGRIB_Wind.ForeColor = System.Drawing.Color.Navy
        Me.chkGRIB_Wind.Name = "chkGRIB_Wind"
        Me.chkGRIB_Wind.UseVisualStyleBackColor = False
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'btnPolardiagramm
        '
        Me.btnPolardiagramm.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPolardiagramm, "btnPolardiagramm")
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
        Me.btnPolardiagramm.Image = My.Resources.Resources.PolardiagrammButton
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
        Me.btnPolardiagramm.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'frmBetriebsEinstellungen
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label_DK8)
        Me.Controls.Add(Me.btnMenu_1)
        Me.Controls.Add(Me.btnMenu_2)
        Me.Controls.Add(Me.btnPolardiagramm)
        Me.Controls.Add(Me.Panel_DK3)
        Me.Controls.Add(Me.btnMenu_3)
        Me.Controls.Add(Me.Label_DK2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel_DK1)
        Me.Controls.Add(Me.Panel_DK2)
        Me.Controls.Add(Me.Label_DK3)
        Me.Controls.Add(Me.Label_DK11)
        Me.Controls.Add(Me.panDistanzRinge)
        Me.Controls.Add(Me.panRoute)
        Me.Controls.Add(Me.Label_DK4)
        Me.Controls.Add(Me.panNavionics)
        Me.Controls.Add(Me.panGRIB)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBetriebsEinstellungen"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.panGRIB, 0)
        Me.Controls.SetChildIndex(Me.panNavionics, 0)
        Me.Controls.SetChildIndex(Me.Label_DK4, 0)
        Me.Controls.SetChildIndex(Me.panRoute, 0)
        Me.Controls.SetChildIndex(Me.panDistanzRinge, 0)
        Me.Controls.SetChildIndex(Me.Label_DK11, 0)
        Me.Controls.SetChildIndex(Me.Label_DK3, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK2, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK1, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.Label_DK2, 0)
        Me.Controls.SetChildIndex(Me.btnMenu_3, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK3, 0)
        Me.Controls.SetChildIndex(Me.btnPolardiagramm, 0)
        Me.Controls.SetChildIndex(Me.btnMenu_2, 0)
        Me.Controls.SetChildIndex(Me.btnMenu_1, 0)
        Me.Controls.SetChildIndex(Me.Label_DK8, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        CType(Me.tbSchiffGroesse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDistanzRinge.ResumeLayout(False)
        Me.panDistanzRinge.PerformLayout()
        Me.panDistanzRingeEinstell.ResumeLayout(False)
        Me.panDistanzRingeEinstell.PerformLayout()
        CType(Me.nudDRAnzahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK6.ResumeLayout(False)
        Me.Panel_DK6.PerformLayout()
        CType(Me.tbDRLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDRValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK2.ResumeLayout(False)
        Me.Panel_DK2.PerformLayout()
        CType(Me.nudBezugsgeschw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        CType(Me.tbTrackLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRoute.ResumeLayout(False)
        Me.panRoute.PerformLayout()
        CType(Me.nudWPErreichtDistanz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK5.ResumeLayout(False)
        Me.Panel_DK5.PerformLayout()
        CType(Me.tbRoutenLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK3.ResumeLayout(False)
        Me.Panel_DK3.PerformLayout()
        Me.panMenuButtonsGroesse.ResumeLayout(False)
        Me.panMenuButtonsGroesse.PerformLayout()
        CType(Me.tbObjektTransparenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK1.ResumeLayout(False)
        Me.Panel_DK1.PerformLayout()
        Me.Panel_DK4.ResumeLayout(False)
        Me.Panel_DK4.PerformLayout()
        CType(Me.tbPeilungLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panNavionics.ResumeLayout(False)
        Me.panNavionics.PerformLayout()
        CType(Me.nudNav_Tiefenwert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNavionics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panGRIB.ResumeLayout(False)
        Me.panGRIB.PerformLayout()
        Me.panGRIBImport.ResumeLayout(False)
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
