<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alt_frmPolardiagramm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Alt_frmPolardiagramm))
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.panDiagramm = New BelneNix.Panel_DK
        Me.lblHinweis = New BelneNix.Label_DK
        Me.nudLWL = New BelneNix.NumericUpDown_DK
        Me.nudWSt = New BelneNix.NumericUpDown_DK
        Me.nudAlpha1 = New BelneNix.NumericUpDown_DK
        Me.nudV1 = New BelneNix.NumericUpDown_DK
        Me.Panel_DK1 = New BelneNix.Panel_DK
        Me.Label_DK12 = New BelneNix.Label_DK
        Me.Label_DK11 = New BelneNix.Label_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.Panel_DK5 = New BelneNix.Panel_DK
        Me.lblRumpV = New BelneNix.Label_DK
        Me.Label_DK8 = New BelneNix.Label_DK
        Me.Label_DK9 = New BelneNix.Label_DK
        Me.Label_DK7 = New BelneNix.Label_DK
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.Label_DK10 = New BelneNix.Label_DK
        Me.Label_DK13 = New BelneNix.Label_DK
        Me.Panel_DK2 = New BelneNix.Panel_DK
        Me.Label_DK14 = New BelneNix.Label_DK
        Me.Label_DK15 = New BelneNix.Label_DK
        Me.Label_DK16 = New BelneNix.Label_DK
        Me.Label_DK17 = New BelneNix.Label_DK
        Me.nudV2 = New BelneNix.NumericUpDown_DK
        Me.nudAlpha2 = New BelneNix.NumericUpDown_DK
        Me.Label_DK18 = New BelneNix.Label_DK
        Me.Panel_DK3 = New BelneNix.Panel_DK
        Me.Label_DK19 = New BelneNix.Label_DK
        Me.Label_DK20 = New BelneNix.Label_DK
        Me.Label_DK21 = New BelneNix.Label_DK
        Me.Label_DK22 = New BelneNix.Label_DK
        Me.nudV3 = New BelneNix.NumericUpDown_DK
        Me.nudAlpha3 = New BelneNix.NumericUpDown_DK
        Me.Label_DK23 = New BelneNix.Label_DK
        Me.Panel_DK4 = New BelneNix.Panel_DK
        Me.Label_DK24 = New BelneNix.Label_DK
        Me.Label_DK25 = New BelneNix.Label_DK
        Me.Label_DK26 = New BelneNix.Label_DK
        Me.Label_DK27 = New BelneNix.Label_DK
        Me.nudV4 = New BelneNix.NumericUpDown_DK
        Me.nudAlpha4 = New BelneNix.NumericUpDown_DK
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label_DK28 = New BelneNix.Label_DK
        Me.Panel_DK6 = New BelneNix.Panel_DK
        Me.lblAlpha5 = New BelneNix.Label_DK
        Me.Label_DK29 = New BelneNix.Label_DK
        Me.Label_DK30 = New BelneNix.Label_DK
        Me.Label_DK31 = New BelneNix.Label_DK
        Me.Label_DK32 = New BelneNix.Label_DK
        Me.nudV5 = New BelneNix.NumericUpDown_DK
        Me.panDiagramm.SuspendLayout()
        CType(Me.nudLWL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAlpha1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK1.SuspendLayout()
        Me.Panel_DK5.SuspendLayout()
        Me.Panel_DK2.SuspendLayout()
        CType(Me.nudV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAlpha2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK3.SuspendLayout()
        CType(Me.nudV3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAlpha3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK4.SuspendLayout()
        CType(Me.nudV4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAlpha4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK6.SuspendLayout()
        CType(Me.nudV5, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.OK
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.ABBRECHEN
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'panDiagramm
        '
        resources.ApplyResources(Me.panDiagramm, "panDiagramm")
        Me.panDiagramm.BackColor = System.Drawing.Color.Ivory
        Me.panDiagramm.BorderColor = System.Drawing.Color.Navy
        Me.panDiagramm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panDiagramm.BorderWidth = 2
        Me.panDiagramm.Controls.Add(Me.lblHinweis)
        Me.panDiagramm.ForeColor = System.Drawing.Color.Navy
        Me.panDiagramm.Image = My.Resources.Polardiagramm
        Me.panDiagramm.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.panDiagramm.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.panDiagramm.Name = "panDiagramm"
        Me.panDiagramm.Typ = BelneNix.Panel_DK.enumTyp.ohne_Farbverlauf
        '
        'lblHinweis
        '
        resources.ApplyResources(Me.lblHinweis, "lblHinweis")
        Me.lblHinweis.BackColor = System.Drawing.Color.Transparent
        Me.lblHinweis.ForeColor = System.Drawing.Color.Navy
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.StandardBackColor = True
        Me.lblHinweis.StandardFont = True
        Me.lblHinweis.StandardForeColor = True
        '
        'nudLWL
        '
        Me.nudLWL.BackColor = System.Drawing.Color.Ivory
        Me.nudLWL.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudLWL.DecimalPlaces = 1
        resources.ApplyResources(Me.nudLWL, "nudLWL")
        Me.nudLWL.ForeColor = System.Drawing.Color.Navy
        Me.nudLWL.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudLWL.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLWL.Name = "nudLWL"
        Me.nudLWL.Value = New Decimal(New Integer() {891, 0, 0, 65536})
        '
        'nudWSt
        '
        resources.ApplyResources(Me.nudWSt, "nudWSt")
        Me.nudWSt.BackColor = System.Drawing.Color.Ivory
        Me.nudWSt.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudWSt.ForeColor = System.Drawing.Color.Navy
        Me.nudWSt.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudWSt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudWSt.Name = "nudWSt"
        Me.nudWSt.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'nudAlpha1
        '
        resources.ApplyResources(Me.nudAlpha1, "nudAlpha1")
        Me.nudAlpha1.BackColor = System.Drawing.Color.Ivory
        Me.nudAlpha1.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudAlpha1.DecimalPlaces = 1
        Me.nudAlpha1.ForeColor = System.Drawing.Color.Navy
        Me.nudAlpha1.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudAlpha1.Name = "nudAlpha1"
        '
        'nudV1
        '
        resources.ApplyResources(Me.nudV1, "nudV1")
        Me.nudV1.BackColor = System.Drawing.Color.Ivory
        Me.nudV1.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudV1.DecimalPlaces = 1
        Me.nudV1.ForeColor = System.Drawing.Color.Navy
        Me.nudV1.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudV1.Name = "nudV1"
        '
        'Panel_DK1
        '
        resources.ApplyResources(Me.Panel_DK1, "Panel_DK1")
        Me.Panel_DK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK1.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK1.BorderWidth = 2
        Me.Panel_DK1.Controls.Add(Me.Label_DK12)
        Me.Panel_DK1.Controls.Add(Me.Label_DK11)
        Me.Panel_DK1.Controls.Add(Me.Label_DK5)
        Me.Panel_DK1.Controls.Add(Me.Label_DK4)
        Me.Panel_DK1.Controls.Add(Me.nudV1)
        Me.Panel_DK1.Controls.Add(Me.nudAlpha1)
        Me.Panel_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK1.Image = Nothing
        Me.Panel_DK1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK1.Name = "Panel_DK1"
        Me.Panel_DK1.Typ = BelneNix.Panel_DK.enumTyp.standard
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
        'Panel_DK5
        '
        Me.Panel_DK5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK5.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK5.BorderWidth = 2
        Me.Panel_DK5.Controls.Add(Me.lblRumpV)
        Me.Panel_DK5.Controls.Add(Me.Label_DK8)
        Me.Panel_DK5.Controls.Add(Me.Label_DK9)
        Me.Panel_DK5.Controls.Add(Me.Label_DK7)
        Me.Panel_DK5.Controls.Add(Me.Label_DK6)
        Me.Panel_DK5.Controls.Add(Me.Label_DK2)
        Me.Panel_DK5.Controls.Add(Me.Label_DK3)
        Me.Panel_DK5.Controls.Add(Me.Label_DK1)
        Me.Panel_DK5.Controls.Add(Me.nudLWL)
        Me.Panel_DK5.Controls.Add(Me.nudWSt)
        resources.ApplyResources(Me.Panel_DK5, "Panel_DK5")
        Me.Panel_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK5.Image = Nothing
        Me.Panel_DK5.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK5.Name = "Panel_DK5"
        Me.Panel_DK5.Typ = BelneNix.Panel_DK.enumTyp.standard
        '
        'lblRumpV
        '
        Me.lblRumpV.BackColor = System.Drawing.Color.Transparent
        Me.lblRumpV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblRumpV, "lblRumpV")
        Me.lblRumpV.ForeColor = System.Drawing.Color.Navy
        Me.lblRumpV.Name = "lblRumpV"
        Me.lblRumpV.StandardBackColor = True
        Me.lblRumpV.StandardFont = True
        Me.lblRumpV.StandardForeColor = True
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
        'Panel_DK2
        '
        resources.ApplyResources(Me.Panel_DK2, "Panel_DK2")
        Me.Panel_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK2.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK2.BorderWidth = 2
        Me.Panel_DK2.Controls.Add(Me.Label_DK14)
        Me.Panel_DK2.Controls.Add(Me.Label_DK15)
        Me.Panel_DK2.Controls.Add(Me.Label_DK16)
        Me.Panel_DK2.Controls.Add(Me.Label_DK17)
        Me.Panel_DK2.Controls.Add(Me.nudV2)
        Me.Panel_DK2.Controls.Add(Me.nudAlpha2)
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.standard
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
        'nudV2
        '
        resources.ApplyResources(Me.nudV2, "nudV2")
        Me.nudV2.BackColor = System.Drawing.Color.Ivory
        Me.nudV2.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudV2.DecimalPlaces = 1
        Me.nudV2.ForeColor = System.Drawing.Color.Navy
        Me.nudV2.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudV2.Name = "nudV2"
        '
        'nudAlpha2
        '
        resources.ApplyResources(Me.nudAlpha2, "nudAlpha2")
        Me.nudAlpha2.BackColor = System.Drawing.Color.Ivory
        Me.nudAlpha2.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudAlpha2.DecimalPlaces = 1
        Me.nudAlpha2.ForeColor = System.Drawing.Color.Navy
        Me.nudAlpha2.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudAlpha2.Name = "nudAlpha2"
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
        'Panel_DK3
        '
        resources.ApplyResources(Me.Panel_DK3, "Panel_DK3")
        Me.Panel_DK3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK3.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK3.BorderWidth = 2
        Me.Panel_DK3.Controls.Add(Me.Label_DK19)
        Me.Panel_DK3.Controls.Add(Me.Label_DK20)
        Me.Panel_DK3.Controls.Add(Me.Label_DK21)
        Me.Panel_DK3.Controls.Add(Me.Label_DK22)
        Me.Panel_DK3.Controls.Add(Me.nudV3)
        Me.Panel_DK3.Controls.Add(Me.nudAlpha3)
        Me.Panel_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK3.Image = Nothing
        Me.Panel_DK3.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK3.Name = "Panel_DK3"
        Me.Panel_DK3.Typ = BelneNix.Panel_DK.enumTyp.standard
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
        'Label_DK20
        '
        resources.ApplyResources(Me.Label_DK20, "Label_DK20")
        Me.Label_DK20.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK20.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK20.Name = "Label_DK20"
        Me.Label_DK20.StandardBackColor = True
        Me.Label_DK20.StandardFont = True
        Me.Label_DK20.StandardForeColor = True
        '
        'Label_DK21
        '
        resources.ApplyResources(Me.Label_DK21, "Label_DK21")
        Me.Label_DK21.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK21.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK21.Name = "Label_DK21"
        Me.Label_DK21.StandardBackColor = True
        Me.Label_DK21.StandardFont = True
        Me.Label_DK21.StandardForeColor = True
        '
        'Label_DK22
        '
        resources.ApplyResources(Me.Label_DK22, "Label_DK22")
        Me.Label_DK22.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK22.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK22.Name = "Label_DK22"
        Me.Label_DK22.StandardBackColor = True
        Me.Label_DK22.StandardFont = True
        Me.Label_DK22.StandardForeColor = True
        '
        'nudV3
        '
        resources.ApplyResources(Me.nudV3, "nudV3")
        Me.nudV3.BackColor = System.Drawing.Color.Ivory
        Me.nudV3.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudV3.DecimalPlaces = 1
        Me.nudV3.ForeColor = System.Drawing.Color.Navy
        Me.nudV3.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudV3.Name = "nudV3"
        '
        'nudAlpha3
        '
        resources.ApplyResources(Me.nudAlpha3, "nudAlpha3")
        Me.nudAlpha3.BackColor = System.Drawing.Color.Ivory
        Me.nudAlpha3.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudAlpha3.DecimalPlaces = 1
        Me.nudAlpha3.ForeColor = System.Drawing.Color.Navy
        Me.nudAlpha3.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudAlpha3.Name = "nudAlpha3"
        '
        'Label_DK23
        '
        resources.ApplyResources(Me.Label_DK23, "Label_DK23")
        Me.Label_DK23.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK23.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK23.Name = "Label_DK23"
        Me.Label_DK23.StandardBackColor = True
        Me.Label_DK23.StandardFont = True
        Me.Label_DK23.StandardForeColor = True
        '
        'Panel_DK4
        '
        resources.ApplyResources(Me.Panel_DK4, "Panel_DK4")
        Me.Panel_DK4.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK4.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK4.BorderWidth = 2
        Me.Panel_DK4.Controls.Add(Me.Label_DK24)
        Me.Panel_DK4.Controls.Add(Me.Label_DK25)
        Me.Panel_DK4.Controls.Add(Me.Label_DK26)
        Me.Panel_DK4.Controls.Add(Me.Label_DK27)
        Me.Panel_DK4.Controls.Add(Me.nudV4)
        Me.Panel_DK4.Controls.Add(Me.nudAlpha4)
        Me.Panel_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK4.Image = Nothing
        Me.Panel_DK4.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK4.Name = "Panel_DK4"
        Me.Panel_DK4.Typ = BelneNix.Panel_DK.enumTyp.standard
        '
        'Label_DK24
        '
        resources.ApplyResources(Me.Label_DK24, "Label_DK24")
        Me.Label_DK24.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK24.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK24.Name = "Label_DK24"
        Me.Label_DK24.StandardBackColor = True
        Me.Label_DK24.StandardFont = True
        Me.Label_DK24.StandardForeColor = True
        '
        'Label_DK25
        '
        resources.ApplyResources(Me.Label_DK25, "Label_DK25")
        Me.Label_DK25.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK25.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK25.Name = "Label_DK25"
        Me.Label_DK25.StandardBackColor = True
        Me.Label_DK25.StandardFont = True
        Me.Label_DK25.StandardForeColor = True
        '
        'Label_DK26
        '
        resources.ApplyResources(Me.Label_DK26, "Label_DK26")
        Me.Label_DK26.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK26.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK26.Name = "Label_DK26"
        Me.Label_DK26.StandardBackColor = True
        Me.Label_DK26.StandardFont = True
        Me.Label_DK26.StandardForeColor = True
        '
        'Label_DK27
        '
        resources.ApplyResources(Me.Label_DK27, "Label_DK27")
        Me.Label_DK27.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK27.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK27.Name = "Label_DK27"
        Me.Label_DK27.StandardBackColor = True
        Me.Label_DK27.StandardFont = True
        Me.Label_DK27.StandardForeColor = True
        '
        'nudV4
        '
        resources.ApplyResources(Me.nudV4, "nudV4")
        Me.nudV4.BackColor = System.Drawing.Color.Ivory
        Me.nudV4.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudV4.DecimalPlaces = 1
        Me.nudV4.ForeColor = System.Drawing.Color.Navy
        Me.nudV4.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudV4.Name = "nudV4"
        '
        'nudAlpha4
        '
        resources.ApplyResources(Me.nudAlpha4, "nudAlpha4")
        Me.nudAlpha4.BackColor = System.Drawing.Color.Ivory
        Me.nudAlpha4.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudAlpha4.DecimalPlaces = 1
        Me.nudAlpha4.ForeColor = System.Drawing.Color.Navy
        Me.nudAlpha4.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudAlpha4.Name = "nudAlpha4"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'Label_DK28
        '
        resources.ApplyResources(Me.Label_DK28, "Label_DK28")
        Me.Label_DK28.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK28.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK28.Name = "Label_DK28"
        Me.Label_DK28.StandardBackColor = True
        Me.Label_DK28.StandardFont = True
        Me.Label_DK28.StandardForeColor = True
        '
        'Panel_DK6
        '
        resources.ApplyResources(Me.Panel_DK6, "Panel_DK6")
        Me.Panel_DK6.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK6.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK6.BorderWidth = 2
        Me.Panel_DK6.Controls.Add(Me.lblAlpha5)
        Me.Panel_DK6.Controls.Add(Me.Label_DK29)
        Me.Panel_DK6.Controls.Add(Me.Label_DK30)
        Me.Panel_DK6.Controls.Add(Me.Label_DK31)
        Me.Panel_DK6.Controls.Add(Me.Label_DK32)
        Me.Panel_DK6.Controls.Add(Me.nudV5)
        Me.Panel_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK6.Image = Nothing
        Me.Panel_DK6.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK6.Name = "Panel_DK6"
        Me.Panel_DK6.Typ = BelneNix.Panel_DK.enumTyp.standard
        '
        'lblAlpha5
        '
        Me.lblAlpha5.BackColor = System.Drawing.Color.Transparent
        Me.lblAlpha5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblAlpha5, "lblAlpha5")
        Me.lblAlpha5.ForeColor = System.Drawing.Color.Navy
        Me.lblAlpha5.Name = "lblAlpha5"
        Me.lblAlpha5.StandardBackColor = True
        Me.lblAlpha5.StandardFont = True
        Me.lblAlpha5.StandardForeColor = True
        '
        'Label_DK29
        '
        resources.ApplyResources(Me.Label_DK29, "Label_DK29")
        Me.Label_DK29.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK29.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK29.Name = "Label_DK29"
        Me.Label_DK29.StandardBackColor = True
        Me.Label_DK29.StandardFont = True
        Me.Label_DK29.StandardForeColor = True
        '
        'Label_DK30
        '
        resources.ApplyResources(Me.Label_DK30, "Label_DK30")
        Me.Label_DK30.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK30.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK30.Name = "Label_DK30"
        Me.Label_DK30.StandardBackColor = True
        Me.Label_DK30.StandardFont = True
        Me.Label_DK30.StandardForeColor = True
        '
        'Label_DK31
        '
        resources.ApplyResources(Me.Label_DK31, "Label_DK31")
        Me.Label_DK31.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK31.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK31.Name = "Label_DK31"
        Me.Label_DK31.StandardBackColor = True
        Me.Label_DK31.StandardFont = True
        Me.Label_DK31.StandardForeColor = True
        '
        'Label_DK32
        '
        resources.ApplyResources(Me.Label_DK32, "Label_DK32")
        Me.Label_DK32.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK32.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK32.Name = "Label_DK32"
        Me.Label_DK32.StandardBackColor = True
        Me.Label_DK32.StandardFont = True
        Me.Label_DK32.StandardForeColor = True
        '
        'nudV5
        '
        resources.ApplyResources(Me.nudV5, "nudV5")
        Me.nudV5.BackColor = System.Drawing.Color.Ivory
        Me.nudV5.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudV5.DecimalPlaces = 1
        Me.nudV5.ForeColor = System.Drawing.Color.Navy
        Me.nudV5.Name = "nudV5"
        '
        'Alt_frmPolardiagramm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel_DK5)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label_DK28)
        Me.Controls.Add(Me.panDiagramm)
        Me.Controls.Add(Me.Label_DK13)
        Me.Controls.Add(Me.Panel_DK6)
        Me.Controls.Add(Me.Label_DK18)
        Me.Controls.Add(Me.Label_DK23)
        Me.Controls.Add(Me.Label_DK10)
        Me.Controls.Add(Me.Panel_DK1)
        Me.Controls.Add(Me.Panel_DK4)
        Me.Controls.Add(Me.Panel_DK3)
        Me.Controls.Add(Me.Panel_DK2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPolardiagramm"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.Panel_DK2, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK3, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK4, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK1, 0)
        Me.Controls.SetChildIndex(Me.Label_DK10, 0)
        Me.Controls.SetChildIndex(Me.Label_DK23, 0)
        Me.Controls.SetChildIndex(Me.Label_DK18, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK6, 0)
        Me.Controls.SetChildIndex(Me.Label_DK13, 0)
        Me.Controls.SetChildIndex(Me.panDiagramm, 0)
        Me.Controls.SetChildIndex(Me.Label_DK28, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK5, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.panDiagramm.ResumeLayout(False)
        CType(Me.nudLWL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAlpha1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK1.ResumeLayout(False)
        Me.Panel_DK1.PerformLayout()
        Me.Panel_DK5.ResumeLayout(False)
        Me.Panel_DK5.PerformLayout()
        Me.Panel_DK2.ResumeLayout(False)
        Me.Panel_DK2.PerformLayout()
        CType(Me.nudV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAlpha2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK3.ResumeLayout(False)
        Me.Panel_DK3.PerformLayout()
        CType(Me.nudV3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAlpha3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK4.ResumeLayout(False)
        Me.Panel_DK4.PerformLayout()
        CType(Me.nudV4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAlpha4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK6.ResumeLayout(False)
        Me.Panel_DK6.PerformLayout()
        CType(Me.nudV5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents panDiagramm As BelneNix.Panel_DK
    Friend WithEvents nudLWL As BelneNix.NumericUpDown_DK
    Friend WithEvents nudWSt As BelneNix.NumericUpDown_DK
    Friend WithEvents nudAlpha1 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudV1 As BelneNix.NumericUpDown_DK
    Friend WithEvents Panel_DK1 As BelneNix.Panel_DK
    Friend WithEvents Panel_DK5 As BelneNix.Panel_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents Label_DK7 As BelneNix.Label_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents Label_DK8 As BelneNix.Label_DK
    Friend WithEvents Label_DK9 As BelneNix.Label_DK
    Friend WithEvents lblRumpV As BelneNix.Label_DK
    Friend WithEvents Label_DK12 As BelneNix.Label_DK
    Friend WithEvents Label_DK11 As BelneNix.Label_DK
    Friend WithEvents Label_DK10 As BelneNix.Label_DK
    Friend WithEvents Label_DK13 As BelneNix.Label_DK
    Friend WithEvents Panel_DK2 As BelneNix.Panel_DK
    Friend WithEvents Label_DK14 As BelneNix.Label_DK
    Friend WithEvents Label_DK15 As BelneNix.Label_DK
    Friend WithEvents Label_DK16 As BelneNix.Label_DK
    Friend WithEvents Label_DK17 As BelneNix.Label_DK
    Friend WithEvents nudV2 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudAlpha2 As BelneNix.NumericUpDown_DK
    Friend WithEvents Label_DK18 As BelneNix.Label_DK
    Friend WithEvents Panel_DK3 As BelneNix.Panel_DK
    Friend WithEvents Label_DK19 As BelneNix.Label_DK
    Friend WithEvents Label_DK20 As BelneNix.Label_DK
    Friend WithEvents Label_DK21 As BelneNix.Label_DK
    Friend WithEvents Label_DK22 As BelneNix.Label_DK
    Friend WithEvents nudV3 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudAlpha3 As BelneNix.NumericUpDown_DK
    Friend WithEvents Label_DK23 As BelneNix.Label_DK
    Friend WithEvents Panel_DK4 As BelneNix.Panel_DK
    Friend WithEvents Label_DK24 As BelneNix.Label_DK
    Friend WithEvents Label_DK25 As BelneNix.Label_DK
    Friend WithEvents Label_DK26 As BelneNix.Label_DK
    Friend WithEvents Label_DK27 As BelneNix.Label_DK
    Friend WithEvents nudV4 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudAlpha4 As BelneNix.NumericUpDown_DK
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblHinweis As BelneNix.Label_DK
    Friend WithEvents Label_DK28 As BelneNix.Label_DK
    Friend WithEvents Panel_DK6 As BelneNix.Panel_DK
    Friend WithEvents Label_DK29 As BelneNix.Label_DK
    Friend WithEvents Label_DK30 As BelneNix.Label_DK
    Friend WithEvents Label_DK31 As BelneNix.Label_DK
    Friend WithEvents Label_DK32 As BelneNix.Label_DK
    Friend WithEvents nudV5 As BelneNix.NumericUpDown_DK
    Friend WithEvents lblAlpha5 As BelneNix.Label_DK
End Class
