<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRouten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRouten))
        Me.btnLoad = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.lblTitelRoutenSaved = New BelneNix.Label_DK
        Me.lblTitelPunkte = New BelneNix.Label_DK
        Me.grdPunkte = New BelneNix.Grid_DK
        Me.chkInverse = New BelneNix.CheckBox_DK
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.grdRouten = New BelneNix.Grid_DK
        Me.txtName = New BelneNix.TextBox_DK
        Me.lblTitelName = New BelneNix.Label_DK
        Me.panRouten = New BelneNix.Panel_DK
        Me.panPunkte = New BelneNix.Panel_DK
        Me.panName = New BelneNix.Panel_DK
        Me.panZusatz = New BelneNix.Panel_DK
        Me.lblWegstrecke = New BelneNix.Label_DK
        Me.lblTitelWegstrecke = New BelneNix.Label_DK
        Me.panZumGPS = New BelneNix.Panel_DK
        Me.lblRoutenNummer = New BelneNix.Label_DK
        Me.nudWPNummer = New BelneNix.NumericUpDown_DK
        Me.lblWPNummer = New BelneNix.Label_DK
        Me.rbZumGPSSenden_Aktiv = New BelneNix.RadioButton_DK
        Me.nudRoutenNummer = New BelneNix.NumericUpDown_DK
        Me.rbZumGPSSenden_Alle = New BelneNix.RadioButton_DK
        Me.btnOverwrite = New BelneNix.StandardButton_dk
        Me.btnDelete = New BelneNix.StandardButton_dk
        Me.btnPrint = New BelneNix.StandardButton_dk
        Me.btnZumGPS = New BelneNix.StandardButton_dk
        Me.btnLoadZumGPS = New BelneNix.StandardButton_dk
        Me.ToolTip_DK1 = New BelneNix.ToolTip_DK
        Me.btnOptimierung = New BelneNix.StandardButton_dk
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRouten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRouten.SuspendLayout()
        Me.panPunkte.SuspendLayout()
        Me.panName.SuspendLayout()
        Me.panZusatz.SuspendLayout()
        Me.panZumGPS.SuspendLayout()
        CType(Me.nudWPNummer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRoutenNummer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLoad
        '
        Me.btnLoad.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLoad, "btnLoad")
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
        Me.btnLoad.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Laden
        Me.btnLoad.UseVisualStyleBackColor = True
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Cancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblTitelRoutenSaved
        '
        resources.ApplyResources(Me.lblTitelRoutenSaved, "lblTitelRoutenSaved")
        Me.lblTitelRoutenSaved.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelRoutenSaved.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelRoutenSaved.Name = "lblTitelRoutenSaved"
        Me.lblTitelRoutenSaved.StandardBackColor = True
        Me.lblTitelRoutenSaved.StandardFont = True
        Me.lblTitelRoutenSaved.StandardForeColor = True
        '
        'lblTitelPunkte
        '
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
        Me.grdPunkte.AllowEditing = False
        resources.ApplyResources(Me.grdPunkte, "grdPunkte")
        Me.grdPunkte.BackColor = System.Drawing.Color.Ivory
        Me.grdPunkte.ForeColor = System.Drawing.Color.Navy
        Me.grdPunkte.Name = "grdPunkte"
        Me.grdPunkte.Rows.DefaultSize = 23
        Me.grdPunkte.StyleInfo = resources.GetString("grdPunkte.StyleInfo")
        '
        'chkInverse
        '
        resources.ApplyResources(Me.chkInverse, "chkInverse")
        Me.chkInverse.BackColor = System.Drawing.Color.Transparent
        Me.chkInverse.ForeColor = System.Drawing.Color.Navy
        Me.chkInverse.Name = "chkInverse"
        Me.chkInverse.UseVisualStyleBackColor = False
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
        'grdRouten
        '
        Me.grdRouten.AllowEditing = False
        resources.ApplyResources(Me.grdRouten, "grdRouten")
        Me.grdRouten.BackColor = System.Drawing.Color.Ivory
        Me.grdRouten.ForeColor = System.Drawing.Color.Navy
        Me.grdRouten.Name = "grdRouten"
        Me.grdRouten.Rows.DefaultSize = 23
        Me.grdRouten.StyleInfo = resources.GetString("grdRouten.StyleInfo")
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.BackColor = System.Drawing.Color.Ivory
        Me.txtName.ForeColor = System.Drawing.Color.Navy
        Me.txtName.Name = "txtName"
        '
        'lblTitelName
        '
        resources.ApplyResources(Me.lblTitelName, "lblTitelName")
        Me.lblTitelName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelName.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelName.Name = "lblTitelName"
        Me.lblTitelName.StandardBackColor = True
        Me.lblTitelName.StandardFont = True
        Me.lblTitelName.StandardForeColor = True
        '
        'panRouten
        '
        resources.ApplyResources(Me.panRouten, "panRouten")
        Me.panRouten.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panRouten.BorderColor = System.Drawing.Color.Navy
        Me.panRouten.BorderWidth = 2
        Me.panRouten.Controls.Add(Me.grdRouten)
        Me.panRouten.Controls.Add(Me.lblTitelRoutenSaved)
        Me.panRouten.ForeColor = System.Drawing.Color.Navy
        Me.panRouten.Image = Nothing
        Me.panRouten.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panRouten.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panRouten.Name = "panRouten"
        Me.panRouten.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'panPunkte
        '
        resources.ApplyResources(Me.panPunkte, "panPunkte")
        Me.panPunkte.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPunkte.BorderColor = System.Drawing.Color.Navy
        Me.panPunkte.BorderWidth = 2
        Me.panPunkte.Controls.Add(Me.lblTitelPunkte)
        Me.panPunkte.Controls.Add(Me.grdPunkte)
        Me.panPunkte.ForeColor = System.Drawing.Color.Navy
        Me.panPunkte.Image = Nothing
        Me.panPunkte.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPunkte.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPunkte.Name = "panPunkte"
        Me.panPunkte.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'panName
        '
        resources.ApplyResources(Me.panName, "panName")
        Me.panName.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panName.BorderColor = System.Drawing.Color.Navy
        Me.panName.BorderWidth = 2
        Me.panName.Controls.Add(Me.lblTitelName)
        Me.panName.Controls.Add(Me.txtName)
        Me.panName.ForeColor = System.Drawing.Color.Navy
        Me.panName.Image = Nothing
        Me.panName.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panName.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panName.Name = "panName"
        Me.panName.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'panZusatz
        '
        resources.ApplyResources(Me.panZusatz, "panZusatz")
        Me.panZusatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panZusatz.BorderColor = System.Drawing.Color.Navy
        Me.panZusatz.BorderWidth = 2
        Me.panZusatz.Controls.Add(Me.lblWegstrecke)
        Me.panZusatz.Controls.Add(Me.lblTitelWegstrecke)
        Me.panZusatz.Controls.Add(Me.panZumGPS)
        Me.panZusatz.Controls.Add(Me.chkInverse)
        Me.panZusatz.ForeColor = System.Drawing.Color.Navy
        Me.panZusatz.Image = Nothing
        Me.panZusatz.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panZusatz.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panZusatz.Name = "panZusatz"
        Me.panZusatz.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'lblWegstrecke
        '
        resources.ApplyResources(Me.lblWegstrecke, "lblWegstrecke")
        Me.lblWegstrecke.BackColor = System.Drawing.Color.Transparent
        Me.lblWegstrecke.ForeColor = System.Drawing.Color.Navy
        Me.lblWegstrecke.Name = "lblWegstrecke"
        Me.lblWegstrecke.StandardBackColor = True
        Me.lblWegstrecke.StandardFont = True
        Me.lblWegstrecke.StandardForeColor = True
        '
        'lblTitelWegstrecke
        '
        resources.ApplyResources(Me.lblTitelWegstrecke, "lblTitelWegstrecke")
        Me.lblTitelWegstrecke.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelWegstrecke.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelWegstrecke.Name = "lblTitelWegstrecke"
        Me.lblTitelWegstrecke.StandardBackColor = True
        Me.lblTitelWegstrecke.StandardFont = True
        Me.lblTitelWegstrecke.StandardForeColor = True
        '
        'panZumGPS
        '
        Me.panZumGPS.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panZumGPS.BorderColor = System.Drawing.Color.Navy
        Me.panZumGPS.BorderWidth = 2
        Me.panZumGPS.Controls.Add(Me.lblRoutenNummer)
        Me.panZumGPS.Controls.Add(Me.nudWPNummer)
        Me.panZumGPS.Controls.Add(Me.lblWPNummer)
        Me.panZumGPS.Controls.Add(Me.rbZumGPSSenden_Aktiv)
        Me.panZumGPS.Controls.Add(Me.nudRoutenNummer)
        Me.panZumGPS.Controls.Add(Me.rbZumGPSSenden_Alle)
        resources.ApplyResources(Me.panZumGPS, "panZumGPS")
        Me.panZumGPS.ForeColor = System.Drawing.Color.Navy
        Me.panZumGPS.Image = Nothing
        Me.panZumGPS.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panZumGPS.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panZumGPS.Name = "panZumGPS"
        Me.panZumGPS.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'lblRoutenNummer
        '
        Me.lblRoutenNummer.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblRoutenNummer, "lblRoutenNummer")
        Me.lblRoutenNummer.ForeColor = System.Drawing.Color.Navy
        Me.lblRoutenNummer.Name = "lblRoutenNummer"
        Me.lblRoutenNummer.StandardBackColor = True
        Me.lblRoutenNummer.StandardFont = True
        Me.lblRoutenNummer.StandardForeColor = True
        '
        'nudWPNummer
        '
        Me.nudWPNummer.BackColor = System.Drawing.Color.Ivory
        Me.nudWPNummer.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudWPNummer, "nudWPNummer")
        Me.nudWPNummer.ForeColor = System.Drawing.Color.Navy
        Me.nudWPNummer.Name = "nudWPNummer"
        '
        'lblWPNummer
        '
        Me.lblWPNummer.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblWPNummer, "lblWPNummer")
        Me.lblWPNummer.ForeColor = System.Drawing.Color.Navy
        Me.lblWPNummer.Name = "lblWPNummer"
        Me.lblWPNummer.StandardBackColor = True
        Me.lblWPNummer.StandardFont = True
        Me.lblWPNummer.StandardForeColor = True
        '
        'rbZumGPSSenden_Aktiv
        '
        resources.ApplyResources(Me.rbZumGPSSenden_Aktiv, "rbZumGPSSenden_Aktiv")
        Me.rbZumGPSSenden_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.rbZumGPSSenden_Aktiv.ForeColor = System.Drawing.Color.Navy
        Me.rbZumGPSSenden_Aktiv.Name = "rbZumGPSSenden_Aktiv"
        Me.rbZumGPSSenden_Aktiv.TabStop = True
        Me.rbZumGPSSenden_Aktiv.UseVisualStyleBackColor = False
        '
        'nudRoutenNummer
        '
        Me.nudRoutenNummer.BackColor = System.Drawing.Color.Ivory
        Me.nudRoutenNummer.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudRoutenNummer, "nudRoutenNummer")
        Me.nudRoutenNummer.ForeColor = System.Drawing.Color.Navy
        Me.nudRoutenNummer.Name = "nudRoutenNummer"
        '
        'rbZumGPSSenden_Alle
        '
        resources.ApplyResources(Me.rbZumGPSSenden_Alle, "rbZumGPSSenden_Alle")
        Me.rbZumGPSSenden_Alle.BackColor = System.Drawing.Color.Transparent
        Me.rbZumGPSSenden_Alle.ForeColor = System.Drawing.Color.Navy
        Me.rbZumGPSSenden_Alle.Name = "rbZumGPSSenden_Alle"
        Me.rbZumGPSSenden_Alle.TabStop = True
        Me.rbZumGPSSenden_Alle.UseVisualStyleBackColor = False
        '
        'btnOverwrite
        '
        Me.btnOverwrite.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOverwrite, "btnOverwrite")
        Me.btnOverwrite.BorderColor = System.Drawing.Color.LightGray
        Me.btnOverwrite.CheckButton = False
        Me.btnOverwrite.Checked = False
        Me.btnOverwrite.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOverwrite.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOverwrite.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOverwrite.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOverwrite.CornerRoundness = 100
        Me.btnOverwrite.ForeColor = System.Drawing.Color.Navy
        Me.btnOverwrite.IlluminationAngle = 85
        Me.btnOverwrite.Image = Nothing
        Me.btnOverwrite.ImageChecked = Nothing
        Me.btnOverwrite.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOverwrite.InverseColors = False
        Me.btnOverwrite.MenuElement = False
        Me.btnOverwrite.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOverwrite.Name = "btnOverwrite"
        Me.btnOverwrite.Opacity = 100
        Me.btnOverwrite.OpacityOnChecked = 100
        Me.btnOverwrite.OpacityOnMouseMove = 100
        Me.btnOverwrite.PressButton = False
        Me.btnOverwrite.PressButtonDelayFirstEvent = True
        Me.btnOverwrite.PressButtonIntervall = 100
        Me.btnOverwrite.RadioButton = False
        Me.btnOverwrite.RadioButtonKennung = ""
        Me.btnOverwrite.StandardBlendMode = True
        Me.btnOverwrite.StandardBorderSize = True
        Me.btnOverwrite.StandardBorderWidth3D = True
        Me.btnOverwrite.StandardCornerRoundness = True
        Me.btnOverwrite.StandardForeColor = True
        Me.btnOverwrite.StandardHeight = True
        Me.btnOverwrite.StandardIlluminationAngle = True
        Me.btnOverwrite.StandardWidth = False
        Me.ToolTip_DK1.SetToolTip(Me.btnOverwrite, resources.GetString("btnOverwrite.ToolTip"))
        Me.btnOverwrite.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnOverwrite.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDelete, "btnDelete")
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
        Me.btnDelete.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Löschen
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.BorderColor = System.Drawing.Color.LightGray
        Me.btnPrint.CheckButton = False
        Me.btnPrint.Checked = False
        Me.btnPrint.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPrint.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPrint.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPrint.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPrint.CornerRoundness = 100
        Me.btnPrint.ForeColor = System.Drawing.Color.Navy
        Me.btnPrint.IlluminationAngle = 85
        Me.btnPrint.ImageChecked = Nothing
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPrint.InverseColors = False
        Me.btnPrint.MenuElement = False
        Me.btnPrint.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Opacity = 100
        Me.btnPrint.OpacityOnChecked = 100
        Me.btnPrint.OpacityOnMouseMove = 100
        Me.btnPrint.PressButton = False
        Me.btnPrint.PressButtonDelayFirstEvent = True
        Me.btnPrint.PressButtonIntervall = 100
        Me.btnPrint.RadioButton = False
        Me.btnPrint.RadioButtonKennung = ""
        Me.btnPrint.StandardBlendMode = True
        Me.btnPrint.StandardBorderSize = True
        Me.btnPrint.StandardBorderWidth3D = True
        Me.btnPrint.StandardCornerRoundness = True
        Me.btnPrint.StandardForeColor = True
        Me.btnPrint.StandardHeight = True
        Me.btnPrint.StandardIlluminationAngle = True
        Me.btnPrint.StandardWidth = True
        Me.ToolTip_DK1.SetToolTip(Me.btnPrint, resources.GetString("btnPrint.ToolTip"))
        Me.btnPrint.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Drucken
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnZumGPS
        '
        Me.btnZumGPS.AlwaysDisabled = False
        resources.ApplyResources(Me.btnZumGPS, "btnZumGPS")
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
        Me.ToolTip_DK1.SetToolTip(Me.btnZumGPS, resources.GetString("btnZumGPS.ToolTip"))
        Me.btnZumGPS.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnZumGPS.UseVisualStyleBackColor = True
        '
        'btnLoadZumGPS
        '
        Me.btnLoadZumGPS.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLoadZumGPS, "btnLoadZumGPS")
        Me.btnLoadZumGPS.BorderColor = System.Drawing.Color.LightGray
        Me.btnLoadZumGPS.CheckButton = False
        Me.btnLoadZumGPS.Checked = False
        Me.btnLoadZumGPS.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLoadZumGPS.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLoadZumGPS.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLoadZumGPS.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLoadZumGPS.CornerRoundness = 100
        Me.btnLoadZumGPS.ForeColor = System.Drawing.Color.Navy
        Me.btnLoadZumGPS.IlluminationAngle = 85
        Me.btnLoadZumGPS.Image = My.Resources.Laden_ZumGPS
        Me.btnLoadZumGPS.ImageChecked = Nothing
        Me.btnLoadZumGPS.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnLoadZumGPS.InverseColors = False
        Me.btnLoadZumGPS.MenuElement = False
        Me.btnLoadZumGPS.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLoadZumGPS.Name = "btnLoadZumGPS"
        Me.btnLoadZumGPS.Opacity = 100
        Me.btnLoadZumGPS.OpacityOnChecked = 100
        Me.btnLoadZumGPS.OpacityOnMouseMove = 100
        Me.btnLoadZumGPS.PressButton = False
        Me.btnLoadZumGPS.PressButtonDelayFirstEvent = True
        Me.btnLoadZumGPS.PressButtonIntervall = 100
        Me.btnLoadZumGPS.RadioButton = False
        Me.btnLoadZumGPS.RadioButtonKennung = ""
        Me.btnLoadZumGPS.StandardBlendMode = True
        Me.btnLoadZumGPS.StandardBorderSize = True
        Me.btnLoadZumGPS.StandardBorderWidth3D = True
        Me.btnLoadZumGPS.StandardCornerRoundness = True
        Me.btnLoadZumGPS.StandardForeColor = True
        Me.btnLoadZumGPS.StandardHeight = True
        Me.btnLoadZumGPS.StandardIlluminationAngle = True
        Me.btnLoadZumGPS.StandardWidth = False
        Me.ToolTip_DK1.SetToolTip(Me.btnLoadZumGPS, resources.GetString("btnLoadZumGPS.ToolTip"))
        Me.btnLoadZumGPS.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnLoadZumGPS.UseVisualStyleBackColor = True
        '
        'ToolTip_DK1
        '
        resources.ApplyResources(Me.ToolTip_DK1, "ToolTip_DK1")
        '
        'btnOptimierung
        '
        Me.btnOptimierung.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOptimierung, "btnOptimierung")
        Me.btnOptimierung.BorderColor = System.Drawing.Color.LightGray
        Me.btnOptimierung.CheckButton = False
        Me.btnOptimierung.Checked = False
        Me.btnOptimierung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOptimierung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOptimierung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOptimierung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOptimierung.CornerRoundness = 100
        Me.btnOptimierung.ForeColor = System.Drawing.Color.Navy
        Me.btnOptimierung.IlluminationAngle = 85
        Me.btnOptimierung.Image = My.Resources.WetterRouting
        Me.btnOptimierung.ImageChecked = Nothing
        Me.btnOptimierung.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOptimierung.InverseColors = False
        Me.btnOptimierung.MenuElement = False
        Me.btnOptimierung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOptimierung.Name = "btnOptimierung"
        Me.btnOptimierung.Opacity = 100
        Me.btnOptimierung.OpacityOnChecked = 100
        Me.btnOptimierung.OpacityOnMouseMove = 100
        Me.btnOptimierung.PressButton = False
        Me.btnOptimierung.PressButtonDelayFirstEvent = True
        Me.btnOptimierung.PressButtonIntervall = 100
        Me.btnOptimierung.RadioButton = False
        Me.btnOptimierung.RadioButtonKennung = ""
        Me.btnOptimierung.StandardBlendMode = True
        Me.btnOptimierung.StandardBorderSize = True
        Me.btnOptimierung.StandardBorderWidth3D = True
        Me.btnOptimierung.StandardCornerRoundness = True
        Me.btnOptimierung.StandardForeColor = True
        Me.btnOptimierung.StandardHeight = True
        Me.btnOptimierung.StandardIlluminationAngle = True
        Me.btnOptimierung.StandardWidth = False
        Me.ToolTip_DK1.SetToolTip(Me.btnOptimierung, resources.GetString("btnOptimierung.ToolTip"))
        Me.btnOptimierung.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnOptimierung.UseVisualStyleBackColor = True
        '
        'frmRouten
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.panName)
        Me.Controls.Add(Me.btnLoadZumGPS)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.panPunkte)
        Me.Controls.Add(Me.panZusatz)
        Me.Controls.Add(Me.btnOptimierung)
        Me.Controls.Add(Me.btnZumGPS)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOverwrite)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.panRouten)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRouten"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.panRouten, 0)
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.btnOverwrite, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnLoad, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.btnZumGPS, 0)
        Me.Controls.SetChildIndex(Me.btnOptimierung, 0)
        Me.Controls.SetChildIndex(Me.panZusatz, 0)
        Me.Controls.SetChildIndex(Me.panPunkte, 0)
        Me.Controls.SetChildIndex(Me.btnPrint, 0)
        Me.Controls.SetChildIndex(Me.btnLoadZumGPS, 0)
        Me.Controls.SetChildIndex(Me.panName, 0)
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRouten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRouten.ResumeLayout(False)
        Me.panRouten.PerformLayout()
        Me.panPunkte.ResumeLayout(False)
        Me.panPunkte.PerformLayout()
        Me.panName.ResumeLayout(False)
        Me.panName.PerformLayout()
        Me.panZusatz.ResumeLayout(False)
        Me.panZusatz.PerformLayout()
        Me.panZumGPS.ResumeLayout(False)
        Me.panZumGPS.PerformLayout()
        CType(Me.nudWPNummer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRoutenNummer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLoad As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents lblTitelRoutenSaved As BelneNix.Label_DK
    Friend WithEvents lblTitelPunkte As BelneNix.Label_DK
    Friend WithEvents grdPunkte As BelneNix.Grid_DK
    Friend WithEvents chkInverse As BelneNix.CheckBox_DK
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents grdRouten As BelneNix.Grid_DK
    Friend WithEvents txtName As BelneNix.TextBox_DK
    Friend WithEvents lblTitelName As BelneNix.Label_DK
    Friend WithEvents panRouten As BelneNix.Panel_DK
    Friend WithEvents panPunkte As BelneNix.Panel_DK
    Friend WithEvents panName As BelneNix.Panel_DK
    Friend WithEvents panZusatz As BelneNix.Panel_DK
    Friend WithEvents btnOverwrite As BelneNix.StandardButton_dk
    Friend WithEvents lblWegstrecke As BelneNix.Label_DK
    Friend WithEvents lblTitelWegstrecke As BelneNix.Label_DK
    Friend WithEvents btnDelete As BelneNix.StandardButton_dk
    Friend WithEvents btnPrint As BelneNix.StandardButton_dk
    Friend WithEvents btnZumGPS As BelneNix.StandardButton_dk
    Friend WithEvents nudRoutenNummer As BelneNix.NumericUpDown_DK
    Friend WithEvents rbZumGPSSenden_Alle As BelneNix.RadioButton_DK
    Friend WithEvents rbZumGPSSenden_Aktiv As BelneNix.RadioButton_DK
    Friend WithEvents panZumGPS As BelneNix.Panel_DK
    Friend WithEvents lblWPNummer As BelneNix.Label_DK
    Friend WithEvents nudWPNummer As BelneNix.NumericUpDown_DK
    Friend WithEvents lblRoutenNummer As BelneNix.Label_DK
    Friend WithEvents btnLoadZumGPS As BelneNix.StandardButton_dk
    Friend WithEvents ToolTip_DK1 As BelneNix.ToolTip_DK
    Friend WithEvents btnOptimierung As BelneNix.StandardButton_dk
End Class
