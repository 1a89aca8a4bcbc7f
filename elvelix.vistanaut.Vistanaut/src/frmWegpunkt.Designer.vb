<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWegpunkt
    Inherits BelneNix.Form_DK

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWegpunkt))
        Me.btnLoad = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.chkEigene = New BelneNix.CheckBox_DK
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.panPunkte = New BelneNix.Panel_DK
        Me.lblTitelPunkte = New BelneNix.Label_DK
        Me.grdPunkte = New BelneNix.Grid_DK
        Me.panOptionen1 = New BelneNix.Panel_DK
        Me.cmbKataloge = New BelneNix.ComboBox_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.panName = New BelneNix.Panel_DK
        Me.lblKatalog = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.lblTitelName = New BelneNix.Label_DK
        Me.txtName = New BelneNix.TextBox_DK
        Me.btnDelete = New BelneNix.StandardButton_dk
        Me.panOptionen2 = New BelneNix.Panel_DK
        Me.nudDistanz = New BelneNix.NumericUpDown_DK
        Me.lblTitelSM = New BelneNix.Label_DK
        Me.chkDistanz = New BelneNix.CheckBox_DK
        Me.btnKarte = New BelneNix.StandardButton_dk
        Me.btnZumGPS = New BelneNix.StandardButton_dk
        Me.panGPS = New BelneNix.Panel_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.nudWPNr = New BelneNix.NumericUpDown_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.panPunkte.SuspendLayout()
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panOptionen1.SuspendLayout()
        Me.panName.SuspendLayout()
        Me.panOptionen2.SuspendLayout()
        CType(Me.nudDistanz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panGPS.SuspendLayout()
        CType(Me.nudWPNr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLoad
        '
        Me.btnLoad.AccessibleDescription = Nothing
        Me.btnLoad.AccessibleName = Nothing
        Me.btnLoad.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLoad, "btnLoad")
        Me.btnLoad.BackgroundImage = Nothing
        Me.btnLoad.BorderColor = System.Drawing.Color.LightGray
        Me.btnLoad.CheckButton = False
        Me.btnLoad.Checked = False
        Me.btnLoad.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLoad.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLoad.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLoad.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLoad.CornerRoundness = 100
        Me.btnLoad.ForeColor = System.Drawing.Color.Navy
        Me.btnLoad.IlluminationAngle = 85
        Me.btnLoad.ImageChecked = Nothing
        Me.btnLoad.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnLoad.InverseColors = False
        Me.btnLoad.MenuElement = False
        Me.btnLoad.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Opacity = 100
        Me.btnLoad.OpacityOnChecked = 100
        Me.btnLoad.OpacityOnMouseMove = 100
        Me.btnLoad.PressButton = False
        Me.btnLoad.PressButtonDelayFirstEvent = True
        Me.btnLoad.PressButtonIntervall = 100
        Me.btnLoad.RadioButton = False
        Me.btnLoad.RadioButtonKennung = ""
        Me.btnLoad.StandardBlendMode = True
        Me.btnLoad.StandardBorderSize = True
        Me.btnLoad.StandardBorderWidth3D = True
        Me.btnLoad.StandardCornerRoundness = True
        Me.btnLoad.StandardForeColor = True
        Me.btnLoad.StandardHeight = True
        Me.btnLoad.StandardIlluminationAngle = True
        Me.btnLoad.StandardWidth = True
        Me.btnLoad.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enLaden
        Me.btnLoad.UseVisualStyleBackColor = True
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
        Me.btnCancel.StandardWidth = True
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enCancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkEigene
        '
        Me.chkEigene.AccessibleDescription = Nothing
        Me.chkEigene.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEigene, "chkEigene")
        Me.chkEigene.BackColor = System.Drawing.Color.Transparent
        Me.chkEigene.BackgroundImage = Nothing
        Me.chkEigene.ForeColor = System.Drawing.Color.Navy
        Me.chkEigene.Name = "chkEigene"
        Me.chkEigene.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = Nothing
        Me.btnSave.AccessibleName = Nothing
        Me.btnSave.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.BackgroundImage = Nothing
        Me.btnSave.BorderColor = System.Drawing.Color.LightGray
        Me.btnSave.CheckButton = False
        Me.btnSave.Checked = False
        Me.btnSave.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSave.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSave.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSave.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSave.CornerRoundness = 100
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enAuswahlUebernehmen
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'panPunkte
        '
        Me.panPunkte.AccessibleDescription = Nothing
        Me.panPunkte.AccessibleName = Nothing
        resources.ApplyResources(Me.panPunkte, "panPunkte")
        Me.panPunkte.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPunkte.BackgroundImage = Nothing
        Me.panPunkte.BorderColor = System.Drawing.Color.Navy
        Me.panPunkte.BorderWidth = 2
        Me.panPunkte.Controls.Add(Me.lblTitelPunkte)
        Me.panPunkte.Controls.Add(Me.grdPunkte)
        Me.panPunkte.ForeColor = System.Drawing.Color.Navy
        Me.panPunkte.Image = Nothing
        Me.panPunkte.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPunkte.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPunkte.Name = "panPunkte"
        Me.panPunkte.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'lblTitelPunkte
        '
        Me.lblTitelPunkte.AccessibleDescription = Nothing
        Me.lblTitelPunkte.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTitelPunkte, "lblTitelPunkte")
        Me.lblTitelPunkte.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelPunkte.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelPunkte.Name = "lblTitelPunkte"
        Me.lblTitelPunkte.StandardBackColor = True
        Me.lblTitelPunkte.StandardFont = True
        Me.lblTitelPunkte.StandardForeColor = True
        '
        'grdPunkte
        '
        Me.grdPunkte.AccessibleDescription = Nothing
        Me.grdPunkte.AccessibleName = Nothing
        Me.grdPunkte.AllowEditing = False
        resources.ApplyResources(Me.grdPunkte, "grdPunkte")
        Me.grdPunkte.BackColor = System.Drawing.Color.Ivory
        Me.grdPunkte.BackgroundImage = Nothing
        Me.grdPunkte.ForeColor = System.Drawing.Color.Navy
        Me.grdPunkte.Name = "grdPunkte"
        Me.grdPunkte.Rows.DefaultSize = 23
        Me.grdPunkte.StyleInfo = resources.GetString("grdPunkte.StyleInfo")
        '
        'panOptionen1
        '
        Me.panOptionen1.AccessibleDescription = Nothing
        Me.panOptionen1.AccessibleName = Nothing
        resources.ApplyResources(Me.panOptionen1, "panOptionen1")
        Me.panOptionen1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panOptionen1.BackgroundImage = Nothing
        Me.panOptionen1.BorderColor = System.Drawing.Color.Navy
        Me.panOptionen1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOptionen1.BorderWidth = 2
        Me.panOptionen1.Controls.Add(Me.cmbKataloge)
        Me.panOptionen1.Controls.Add(Me.Label_DK1)
        Me.panOptionen1.ForeColor = System.Drawing.Color.Navy
        Me.panOptionen1.Image = Nothing
        Me.panOptionen1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panOptionen1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panOptionen1.Name = "panOptionen1"
        Me.panOptionen1.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'cmbKataloge
        '
        Me.cmbKataloge.AccessibleDescription = Nothing
        Me.cmbKataloge.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbKataloge, "cmbKataloge")
        Me.cmbKataloge.BackColor = System.Drawing.Color.Ivory
        Me.cmbKataloge.BackgroundImage = Nothing
        Me.cmbKataloge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKataloge.ForeColor = System.Drawing.Color.Navy
        Me.cmbKataloge.FormattingEnabled = True
        Me.cmbKataloge.Name = "cmbKataloge"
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
        '
        'panName
        '
        Me.panName.AccessibleDescription = Nothing
        Me.panName.AccessibleName = Nothing
        resources.ApplyResources(Me.panName, "panName")
        Me.panName.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panName.BackgroundImage = Nothing
        Me.panName.BorderColor = System.Drawing.Color.Navy
        Me.panName.BorderWidth = 2
        Me.panName.Controls.Add(Me.lblKatalog)
        Me.panName.Controls.Add(Me.Label_DK2)
        Me.panName.Controls.Add(Me.lblTitelName)
        Me.panName.Controls.Add(Me.txtName)
        Me.panName.ForeColor = System.Drawing.Color.Navy
        Me.panName.Image = Nothing
        Me.panName.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panName.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panName.Name = "panName"
        Me.panName.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'lblKatalog
        '
        Me.lblKatalog.AccessibleDescription = Nothing
        Me.lblKatalog.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKatalog, "lblKatalog")
        Me.lblKatalog.BackColor = System.Drawing.Color.Transparent
        Me.lblKatalog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKatalog.ForeColor = System.Drawing.Color.Navy
        Me.lblKatalog.Name = "lblKatalog"
        Me.lblKatalog.StandardBackColor = True
        Me.lblKatalog.StandardFont = True
        Me.lblKatalog.StandardForeColor = True
        '
        'Label_DK2
        '
        Me.Label_DK2.AccessibleDescription = Nothing
        Me.Label_DK2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK2, "Label_DK2")
        Me.Label_DK2.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK2.Name = "Label_DK2"
        Me.Label_DK2.StandardBackColor = True
        Me.Label_DK2.StandardFont = True
        Me.Label_DK2.StandardForeColor = True
        '
        'lblTitelName
        '
        Me.lblTitelName.AccessibleDescription = Nothing
        Me.lblTitelName.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTitelName, "lblTitelName")
        Me.lblTitelName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelName.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelName.Name = "lblTitelName"
        Me.lblTitelName.StandardBackColor = True
        Me.lblTitelName.StandardFont = True
        Me.lblTitelName.StandardForeColor = True
        '
        'txtName
        '
        Me.txtName.AccessibleDescription = Nothing
        Me.txtName.AccessibleName = Nothing
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.BackColor = System.Drawing.Color.Ivory
        Me.txtName.BackgroundImage = Nothing
        Me.txtName.ForeColor = System.Drawing.Color.Navy
        Me.txtName.Name = "txtName"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = Nothing
        Me.btnDelete.AccessibleName = Nothing
        Me.btnDelete.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.BackgroundImage = Nothing
        Me.btnDelete.BorderColor = System.Drawing.Color.LightGray
        Me.btnDelete.CheckButton = False
        Me.btnDelete.Checked = False
        Me.btnDelete.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDelete.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDelete.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDelete.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDelete.CornerRoundness = 100
        Me.btnDelete.ForeColor = System.Drawing.Color.Navy
        Me.btnDelete.IlluminationAngle = 85
        Me.btnDelete.ImageChecked = Nothing
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDelete.InverseColors = False
        Me.btnDelete.MenuElement = False
        Me.btnDelete.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Opacity = 100
        Me.btnDelete.OpacityOnChecked = 100
        Me.btnDelete.OpacityOnMouseMove = 100
        Me.btnDelete.PressButton = False
        Me.btnDelete.PressButtonDelayFirstEvent = True
        Me.btnDelete.PressButtonIntervall = 100
        Me.btnDelete.RadioButton = False
        Me.btnDelete.RadioButtonKennung = ""
        Me.btnDelete.StandardBlendMode = True
        Me.btnDelete.StandardBorderSize = True
        Me.btnDelete.StandardBorderWidth3D = True
        Me.btnDelete.StandardCornerRoundness = True
        Me.btnDelete.StandardForeColor = True
        Me.btnDelete.StandardHeight = True
        Me.btnDelete.StandardIlluminationAngle = True
        Me.btnDelete.StandardWidth = True
        Me.btnDelete.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enEintragLoeschen
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'panOptionen2
        '
        Me.panOptionen2.AccessibleDescription = Nothing
        Me.panOptionen2.AccessibleName = Nothing
        resources.ApplyResources(Me.panOptionen2, "panOptionen2")
        Me.panOptionen2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panOptionen2.BackgroundImage = Nothing
        Me.panOptionen2.BorderColor = System.Drawing.Color.Navy
        Me.panOptionen2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOptionen2.BorderWidth = 2
        Me.panOptionen2.Controls.Add(Me.nudDistanz)
        Me.panOptionen2.Controls.Add(Me.lblTitelSM)
        Me.panOptionen2.Controls.Add(Me.chkDistanz)
        Me.panOptionen2.Controls.Add(Me.chkEigene)
        Me.panOptionen2.ForeColor = System.Drawing.Color.Navy
        Me.panOptionen2.Image = Nothing
        Me.panOptionen2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panOptionen2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panOptionen2.Name = "panOptionen2"
        Me.panOptionen2.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'nudDistanz
        '
        Me.nudDistanz.AccessibleDescription = Nothing
        Me.nudDistanz.AccessibleName = Nothing
        resources.ApplyResources(Me.nudDistanz, "nudDistanz")
        Me.nudDistanz.BackColor = System.Drawing.Color.Ivory
        Me.nudDistanz.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudDistanz.ForeColor = System.Drawing.Color.Navy
        Me.nudDistanz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDistanz.Name = "nudDistanz"
        Me.nudDistanz.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblTitelSM
        '
        Me.lblTitelSM.AccessibleDescription = Nothing
        Me.lblTitelSM.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTitelSM, "lblTitelSM")
        Me.lblTitelSM.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelSM.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelSM.Name = "lblTitelSM"
        Me.lblTitelSM.StandardBackColor = True
        Me.lblTitelSM.StandardFont = True
        Me.lblTitelSM.StandardForeColor = True
        '
        'chkDistanz
        '
        Me.chkDistanz.AccessibleDescription = Nothing
        Me.chkDistanz.AccessibleName = Nothing
        resources.ApplyResources(Me.chkDistanz, "chkDistanz")
        Me.chkDistanz.BackColor = System.Drawing.Color.Transparent
        Me.chkDistanz.BackgroundImage = Nothing
        Me.chkDistanz.ForeColor = System.Drawing.Color.Navy
        Me.chkDistanz.Name = "chkDistanz"
        Me.chkDistanz.UseVisualStyleBackColor = False
        '
        'btnKarte
        '
        Me.btnKarte.AccessibleDescription = Nothing
        Me.btnKarte.AccessibleName = Nothing
        Me.btnKarte.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKarte, "btnKarte")
        Me.btnKarte.BackgroundImage = Nothing
        Me.btnKarte.BorderColor = System.Drawing.Color.LightGray
        Me.btnKarte.CheckButton = False
        Me.btnKarte.Checked = False
        Me.btnKarte.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnKarte.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarte.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnKarte.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnKarte.CornerRoundness = 100
        Me.btnKarte.ForeColor = System.Drawing.Color.Navy
        Me.btnKarte.IlluminationAngle = 85
        Me.btnKarte.Image = My.Resources.PositionAlsRef
        Me.btnKarte.ImageChecked = Nothing
        Me.btnKarte.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnKarte.InverseColors = False
        Me.btnKarte.MenuElement = False
        Me.btnKarte.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKarte.Name = "btnKarte"
        Me.btnKarte.Opacity = 100
        Me.btnKarte.OpacityOnChecked = 100
        Me.btnKarte.OpacityOnMouseMove = 100
        Me.btnKarte.PressButton = False
        Me.btnKarte.PressButtonDelayFirstEvent = True
        Me.btnKarte.PressButtonIntervall = 100
        Me.btnKarte.RadioButton = False
        Me.btnKarte.RadioButtonKennung = ""
        Me.btnKarte.StandardBlendMode = True
        Me.btnKarte.StandardBorderSize = True
        Me.btnKarte.StandardBorderWidth3D = True
        Me.btnKarte.StandardCornerRoundness = True
        Me.btnKarte.StandardForeColor = True
        Me.btnKarte.StandardHeight = True
        Me.btnKarte.StandardIlluminationAngle = True
        Me.btnKarte.StandardWidth = True
        Me.btnKarte.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enSetReferenePos
        Me.btnKarte.UseVisualStyleBackColor = True
        '
        'btnZumGPS
        '
        Me.btnZumGPS.AccessibleDescription = Nothing
        Me.btnZumGPS.AccessibleName = Nothing
        Me.btnZumGPS.AlwaysDisabled = False
        resources.ApplyResources(Me.btnZumGPS, "btnZumGPS")
        Me.btnZumGPS.BackgroundImage = Nothing
        Me.btnZumGPS.BorderColor = System.Drawing.Color.LightGray
        Me.btnZumGPS.CheckButton = False
        Me.btnZumGPS.Checked = False
        Me.btnZumGPS.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnZumGPS.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnZumGPS.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnZumGPS.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnZumGPS.CornerRoundness = 100
        Me.btnZumGPS.ForeColor = System.Drawing.Color.Navy
        Me.btnZumGPS.IlluminationAngle = 85
        Me.btnZumGPS.Image = My.Resources.ZumGPS
        Me.btnZumGPS.ImageChecked = Nothing
        Me.btnZumGPS.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnZumGPS.InverseColors = False
        Me.btnZumGPS.MenuElement = False
        Me.btnZumGPS.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnZumGPS.Name = "btnZumGPS"
        Me.btnZumGPS.Opacity = 100
        Me.btnZumGPS.OpacityOnChecked = 100
        Me.btnZumGPS.OpacityOnMouseMove = 100
        Me.btnZumGPS.PressButton = False
        Me.btnZumGPS.PressButtonDelayFirstEvent = True
        Me.btnZumGPS.PressButtonIntervall = 100
        Me.btnZumGPS.RadioButton = False
        Me.btnZumGPS.RadioButtonKennung = ""
        Me.btnZumGPS.StandardBlendMode = True
        Me.btnZumGPS.StandardBorderSize = True
        Me.btnZumGPS.StandardBorderWidth3D = True
        Me.btnZumGPS.StandardCornerRoundness = True
        Me.btnZumGPS.StandardForeColor = True
        Me.btnZumGPS.StandardHeight = True
        Me.btnZumGPS.StandardIlluminationAngle = True
        Me.btnZumGPS.StandardWidth = True
        Me.btnZumGPS.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enSetReferenePos
        Me.btnZumGPS.UseVisualStyleBackColor = True
        '
        'panGPS
        '
        Me.panGPS.AccessibleDescription = Nothing
        Me.panGPS.AccessibleName = Nothing
        resources.ApplyResources(Me.panGPS, "panGPS")
        Me.panGPS.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panGPS.BackgroundImage = Nothing
        Me.panGPS.BorderColor = System.Drawing.Color.Navy
        Me.panGPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panGPS.BorderWidth = 2
        Me.panGPS.Controls.Add(Me.Label_DK4)
        Me.panGPS.Controls.Add(Me.nudWPNr)
        Me.panGPS.Controls.Add(Me.Label_DK3)
        Me.panGPS.ForeColor = System.Drawing.Color.Navy
        Me.panGPS.Image = Nothing
        Me.panGPS.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panGPS.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panGPS.Name = "panGPS"
        Me.panGPS.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'Label_DK4
        '
        Me.Label_DK4.AccessibleDescription = Nothing
        Me.Label_DK4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK4, "Label_DK4")
        Me.Label_DK4.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK4.Name = "Label_DK4"
        Me.Label_DK4.StandardBackColor = True
        Me.Label_DK4.StandardFont = True
        Me.Label_DK4.StandardForeColor = True
        '
        'nudWPNr
        '
        Me.nudWPNr.AccessibleDescription = Nothing
        Me.nudWPNr.AccessibleName = Nothing
        resources.ApplyResources(Me.nudWPNr, "nudWPNr")
        Me.nudWPNr.BackColor = System.Drawing.Color.Ivory
        Me.nudWPNr.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudWPNr.ForeColor = System.Drawing.Color.Navy
        Me.nudWPNr.Name = "nudWPNr"
        '
        'Label_DK3
        '
        Me.Label_DK3.AccessibleDescription = Nothing
        Me.Label_DK3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK3, "Label_DK3")
        Me.Label_DK3.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK3.Name = "Label_DK3"
        Me.Label_DK3.StandardBackColor = True
        Me.Label_DK3.StandardFont = True
        Me.Label_DK3.StandardForeColor = True
        '
        'frmWegpunkt
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.panOptionen1)
        Me.Controls.Add(Me.panGPS)
        Me.Controls.Add(Me.panPunkte)
        Me.Controls.Add(Me.panName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnKarte)
        Me.Controls.Add(Me.panOptionen2)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnZumGPS)
        Me.KeyPreview = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWegpunkt"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnZumGPS, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.btnLoad, 0)
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.panOptionen2, 0)
        Me.Controls.SetChildIndex(Me.btnKarte, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.panName, 0)
        Me.Controls.SetChildIndex(Me.panPunkte, 0)
        Me.Controls.SetChildIndex(Me.panGPS, 0)
        Me.Controls.SetChildIndex(Me.panOptionen1, 0)
        Me.panPunkte.ResumeLayout(False)
        Me.panPunkte.PerformLayout()
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panOptionen1.ResumeLayout(False)
        Me.panOptionen1.PerformLayout()
        Me.panName.ResumeLayout(False)
        Me.panName.PerformLayout()
        Me.panOptionen2.ResumeLayout(False)
        Me.panOptionen2.PerformLayout()
        CType(Me.nudDistanz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panGPS.ResumeLayout(False)
        Me.panGPS.PerformLayout()
        CType(Me.nudWPNr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLoad As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents chkEigene As BelneNix.CheckBox_DK
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents panPunkte As BelneNix.Panel_DK
    Friend WithEvents lblTitelPunkte As BelneNix.Label_DK
    Friend WithEvents grdPunkte As BelneNix.Grid_DK
    Friend WithEvents panOptionen1 As BelneNix.Panel_DK
    Friend WithEvents panName As BelneNix.Panel_DK
    Friend WithEvents lblTitelName As BelneNix.Label_DK
    Friend WithEvents txtName As BelneNix.TextBox_DK
    Friend WithEvents btnDelete As BelneNix.StandardButton_dk
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents cmbKataloge As BelneNix.ComboBox_DK
    Friend WithEvents panOptionen2 As BelneNix.Panel_DK
    Friend WithEvents chkDistanz As BelneNix.CheckBox_DK
    Friend WithEvents nudDistanz As BelneNix.NumericUpDown_DK
    Friend WithEvents lblTitelSM As BelneNix.Label_DK
    Friend WithEvents lblKatalog As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents btnKarte As BelneNix.StandardButton_dk
    Friend WithEvents btnZumGPS As BelneNix.StandardButton_dk
    Friend WithEvents panGPS As BelneNix.Panel_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents nudWPNr As BelneNix.NumericUpDown_DK
End Class
