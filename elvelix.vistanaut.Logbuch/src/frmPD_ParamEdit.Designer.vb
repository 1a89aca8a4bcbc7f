<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPD_ParamEdit
    Inherits BelneNix.Form_DK

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPD_ParamEdit))
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.panParam = New BelneNix.Panel_DK
        Me.nudVSchiff5 = New BelneNix.NumericUpDown_DK
        Me.nudPhiWind5 = New BelneNix.NumericUpDown_DK
        Me.nudVSchiff4 = New BelneNix.NumericUpDown_DK
        Me.nudPhiWind4 = New BelneNix.NumericUpDown_DK
        Me.nudVSchiff3 = New BelneNix.NumericUpDown_DK
        Me.nudPhiWind3 = New BelneNix.NumericUpDown_DK
        Me.nudVSchiff2 = New BelneNix.NumericUpDown_DK
        Me.nudPhiWind2 = New BelneNix.NumericUpDown_DK
        Me.Panel_DK2 = New BelneNix.Panel_DK
        Me.lblVBezug = New BelneNix.Label_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.nudVWind = New BelneNix.NumericUpDown_DK
        Me.nudVSchiff1 = New BelneNix.NumericUpDown_DK
        Me.nudPhiWind1 = New BelneNix.NumericUpDown_DK
        Me.Label_DK15 = New BelneNix.Label_DK
        Me.Label_DK14 = New BelneNix.Label_DK
        Me.lblPunktname_5 = New BelneNix.Label_DK
        Me.lblPunktname_4 = New BelneNix.Label_DK
        Me.lblPunktname_3 = New BelneNix.Label_DK
        Me.lblPunktname_2 = New BelneNix.Label_DK
        Me.lblPunktname_1 = New BelneNix.Label_DK
        Me.ucDiagramm = New elvelix.vistanaut.Logbuch.ucPolarDiagramm
        Me.btnSave = New BelneNix.StandardButton_dk
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panParam.SuspendLayout()
        CType(Me.nudVSchiff5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPhiWind5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVSchiff4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPhiWind4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVSchiff3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPhiWind3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVSchiff2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPhiWind2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK2.SuspendLayout()
        CType(Me.nudVWind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVSchiff1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPhiWind1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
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
        Me.btnCancel.Opacity = CType(100, Byte)
        Me.btnCancel.OpacityOnChecked = CType(100, Byte)
        Me.btnCancel.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.button_cancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'panParam
        '
        resources.ApplyResources(Me.panParam, "panParam")
        Me.panParam.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panParam.BorderColor = System.Drawing.Color.Navy
        Me.panParam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panParam.BorderWidth = 2
        Me.panParam.Controls.Add(Me.nudVSchiff5)
        Me.panParam.Controls.Add(Me.nudPhiWind5)
        Me.panParam.Controls.Add(Me.nudVSchiff4)
        Me.panParam.Controls.Add(Me.nudPhiWind4)
        Me.panParam.Controls.Add(Me.nudVSchiff3)
        Me.panParam.Controls.Add(Me.nudPhiWind3)
        Me.panParam.Controls.Add(Me.nudVSchiff2)
        Me.panParam.Controls.Add(Me.nudPhiWind2)
        Me.panParam.Controls.Add(Me.Panel_DK2)
        Me.panParam.Controls.Add(Me.nudVSchiff1)
        Me.panParam.Controls.Add(Me.nudPhiWind1)
        Me.panParam.Controls.Add(Me.Label_DK15)
        Me.panParam.Controls.Add(Me.Label_DK14)
        Me.panParam.Controls.Add(Me.lblPunktname_5)
        Me.panParam.Controls.Add(Me.lblPunktname_4)
        Me.panParam.Controls.Add(Me.lblPunktname_3)
        Me.panParam.Controls.Add(Me.lblPunktname_2)
        Me.panParam.Controls.Add(Me.lblPunktname_1)
        Me.panParam.ForeColor = System.Drawing.Color.Navy
        Me.panParam.Image = Nothing
        Me.panParam.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panParam.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panParam.Name = "panParam"
        Me.panParam.Typ = BelneNix.Panel_DK.enumTyp.standart
        '
        'nudVSchiff5
        '
        Me.nudVSchiff5.BackColor = System.Drawing.Color.Ivory
        Me.nudVSchiff5.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVSchiff5.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVSchiff5, "nudVSchiff5")
        Me.nudVSchiff5.ForeColor = System.Drawing.Color.Navy
        Me.nudVSchiff5.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVSchiff5.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudVSchiff5.Name = "nudVSchiff5"
        '
        'nudPhiWind5
        '
        Me.nudPhiWind5.BackColor = System.Drawing.Color.Ivory
        Me.nudPhiWind5.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudPhiWind5, "nudPhiWind5")
        Me.nudPhiWind5.ForeColor = System.Drawing.Color.Navy
        Me.nudPhiWind5.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudPhiWind5.Name = "nudPhiWind5"
        '
        'nudVSchiff4
        '
        Me.nudVSchiff4.BackColor = System.Drawing.Color.Ivory
        Me.nudVSchiff4.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVSchiff4.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVSchiff4, "nudVSchiff4")
        Me.nudVSchiff4.ForeColor = System.Drawing.Color.Navy
        Me.nudVSchiff4.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVSchiff4.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudVSchiff4.Name = "nudVSchiff4"
        '
        'nudPhiWind4
        '
        Me.nudPhiWind4.BackColor = System.Drawing.Color.Ivory
        Me.nudPhiWind4.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudPhiWind4, "nudPhiWind4")
        Me.nudPhiWind4.ForeColor = System.Drawing.Color.Navy
        Me.nudPhiWind4.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudPhiWind4.Name = "nudPhiWind4"
        '
        'nudVSchiff3
        '
        Me.nudVSchiff3.BackColor = System.Drawing.Color.Ivory
        Me.nudVSchiff3.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVSchiff3.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVSchiff3, "nudVSchiff3")
        Me.nudVSchiff3.ForeColor = System.Drawing.Color.Navy
        Me.nudVSchiff3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVSchiff3.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudVSchiff3.Name = "nudVSchiff3"
        '
        'nudPhiWind3
        '
        Me.nudPhiWind3.BackColor = System.Drawing.Color.Ivory
        Me.nudPhiWind3.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudPhiWind3, "nudPhiWind3")
        Me.nudPhiWind3.ForeColor = System.Drawing.Color.Navy
        Me.nudPhiWind3.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudPhiWind3.Name = "nudPhiWind3"
        '
        'nudVSchiff2
        '
        Me.nudVSchiff2.BackColor = System.Drawing.Color.Ivory
        Me.nudVSchiff2.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVSchiff2.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVSchiff2, "nudVSchiff2")
        Me.nudVSchiff2.ForeColor = System.Drawing.Color.Navy
        Me.nudVSchiff2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVSchiff2.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudVSchiff2.Name = "nudVSchiff2"
        '
        'nudPhiWind2
        '
        Me.nudPhiWind2.BackColor = System.Drawing.Color.Ivory
        Me.nudPhiWind2.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudPhiWind2, "nudPhiWind2")
        Me.nudPhiWind2.ForeColor = System.Drawing.Color.Navy
        Me.nudPhiWind2.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudPhiWind2.Name = "nudPhiWind2"
        '
        'Panel_DK2
        '
        Me.Panel_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK2.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK2.BorderWidth = 2
        Me.Panel_DK2.Controls.Add(Me.lblVBezug)
        Me.Panel_DK2.Controls.Add(Me.Label_DK1)
        Me.Panel_DK2.Controls.Add(Me.nudVWind)
        resources.ApplyResources(Me.Panel_DK2, "Panel_DK2")
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.standart
        '
        'lblVBezug
        '
        Me.lblVBezug.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblVBezug, "lblVBezug")
        Me.lblVBezug.ForeColor = System.Drawing.Color.Navy
        Me.lblVBezug.Name = "lblVBezug"
        Me.lblVBezug.StandardBackColor = True
        Me.lblVBezug.StandardFont = True
        Me.lblVBezug.StandardForeColor = True
        '
        'Label_DK1
        '
        Me.Label_DK1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_DK1, "Label_DK1")
        Me.Label_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK1.Name = "Label_DK1"
        Me.Label_DK1.StandardBackColor = True
        Me.Label_DK1.StandardFont = True
        Me.Label_DK1.StandardForeColor = True
        '
        'nudVWind
        '
        Me.nudVWind.BackColor = System.Drawing.Color.Ivory
        Me.nudVWind.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVWind.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVWind, "nudVWind")
        Me.nudVWind.ForeColor = System.Drawing.Color.Navy
        Me.nudVWind.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVWind.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudVWind.Name = "nudVWind"
        '
        'nudVSchiff1
        '
        Me.nudVSchiff1.BackColor = System.Drawing.Color.Ivory
        Me.nudVSchiff1.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVSchiff1.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVSchiff1, "nudVSchiff1")
        Me.nudVSchiff1.ForeColor = System.Drawing.Color.Navy
        Me.nudVSchiff1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVSchiff1.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudVSchiff1.Name = "nudVSchiff1"
        '
        'nudPhiWind1
        '
        Me.nudPhiWind1.BackColor = System.Drawing.Color.Ivory
        Me.nudPhiWind1.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudPhiWind1, "nudPhiWind1")
        Me.nudPhiWind1.ForeColor = System.Drawing.Color.Navy
        Me.nudPhiWind1.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudPhiWind1.Name = "nudPhiWind1"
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
        'lblPunktname_5
        '
        resources.ApplyResources(Me.lblPunktname_5, "lblPunktname_5")
        Me.lblPunktname_5.BackColor = System.Drawing.Color.Transparent
        Me.lblPunktname_5.ForeColor = System.Drawing.Color.Navy
        Me.lblPunktname_5.Name = "lblPunktname_5"
        Me.lblPunktname_5.StandardBackColor = True
        Me.lblPunktname_5.StandardFont = True
        Me.lblPunktname_5.StandardForeColor = True
        '
        'lblPunktname_4
        '
        resources.ApplyResources(Me.lblPunktname_4, "lblPunktname_4")
        Me.lblPunktname_4.BackColor = System.Drawing.Color.Transparent
        Me.lblPunktname_4.ForeColor = System.Drawing.Color.Navy
        Me.lblPunktname_4.Name = "lblPunktname_4"
        Me.lblPunktname_4.StandardBackColor = True
        Me.lblPunktname_4.StandardFont = True
        Me.lblPunktname_4.StandardForeColor = True
        '
        'lblPunktname_3
        '
        resources.ApplyResources(Me.lblPunktname_3, "lblPunktname_3")
        Me.lblPunktname_3.BackColor = System.Drawing.Color.Transparent
        Me.lblPunktname_3.ForeColor = System.Drawing.Color.Navy
        Me.lblPunktname_3.Name = "lblPunktname_3"
        Me.lblPunktname_3.StandardBackColor = True
        Me.lblPunktname_3.StandardFont = True
        Me.lblPunktname_3.StandardForeColor = True
        '
        'lblPunktname_2
        '
        resources.ApplyResources(Me.lblPunktname_2, "lblPunktname_2")
        Me.lblPunktname_2.BackColor = System.Drawing.Color.Transparent
        Me.lblPunktname_2.ForeColor = System.Drawing.Color.Navy
        Me.lblPunktname_2.Name = "lblPunktname_2"
        Me.lblPunktname_2.StandardBackColor = True
        Me.lblPunktname_2.StandardFont = True
        Me.lblPunktname_2.StandardForeColor = True
        '
        'lblPunktname_1
        '
        resources.ApplyResources(Me.lblPunktname_1, "lblPunktname_1")
        Me.lblPunktname_1.BackColor = System.Drawing.Color.Transparent
        Me.lblPunktname_1.ForeColor = System.Drawing.Color.Navy
        Me.lblPunktname_1.Name = "lblPunktname_1"
        Me.lblPunktname_1.StandardBackColor = True
        Me.lblPunktname_1.StandardFont = True
        Me.lblPunktname_1.StandardForeColor = True
        '
        'ucDiagramm
        '
        Me.ucDiagramm.AutoScaleX = True
        Me.ucDiagramm.AutoScaleY = True
        Me.ucDiagramm.AxisColor = System.Drawing.Color.Black
        Me.ucDiagramm.AxisVisible = True
        Me.ucDiagramm.BackColor = System.Drawing.Color.Ivory
        resources.ApplyResources(Me.ucDiagramm, "ucDiagramm")
        Me.ucDiagramm.BorderColor = System.Drawing.Color.Navy
        Me.ucDiagramm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ucDiagramm.BorderWidth = 2
        Me.ucDiagramm.ForeColor = System.Drawing.Color.Navy
        Me.ucDiagramm.Image = Nothing
        Me.ucDiagramm.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.ucDiagramm.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ucDiagramm.KurvenSpannung = 0!
        Me.ucDiagramm.Name = "ucDiagramm"
        Me.ucDiagramm.PenLineWidth = 3
        Me.ucDiagramm.PenPointWidth = 8
        Me.ucDiagramm.RangeXShow = False
        Me.ucDiagramm.RangeYShow = False
        Me.ucDiagramm.ScaleXLargeShow = True
        Me.ucDiagramm.ScaleXSmallShow = True
        Me.ucDiagramm.ScaleXValuesShow = True
        Me.ucDiagramm.ScaleYLargeShow = True
        Me.ucDiagramm.ScaleYSmallShow = True
        Me.ucDiagramm.ScaleYValuesShow = True
        Me.ucDiagramm.ScalXLogarithm = False
        Me.ucDiagramm.ScalYLogarithm = False
        Me.ucDiagramm.ShowNotNegativeXScall = False
        Me.ucDiagramm.ShowNotNegativeYScall = False
        Me.ucDiagramm.Typ = BelneNix.Panel_DK.enumTyp.panel
        Me.ucDiagramm.ValuesScale = False
        Me.ucDiagramm.XValuesLabel = ""
        Me.ucDiagramm.YValuesLabel = ""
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
        Me.btnSave.Opacity = CType(100, Byte)
        Me.btnSave.OpacityOnChecked = CType(100, Byte)
        Me.btnSave.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.button_save
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmPD_ParamEdit
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ucDiagramm)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.panParam)
        Me.Controls.Add(Me.btnSave)
        Me.MaximizeBox = False
        Me.Name = "frmPD_ParamEdit"
        Me.NumericalKeyb = True
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.panParam, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.ucDiagramm, 0)
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panParam.ResumeLayout(False)
        Me.panParam.PerformLayout()
        CType(Me.nudVSchiff5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPhiWind5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVSchiff4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPhiWind4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVSchiff3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPhiWind3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVSchiff2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPhiWind2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK2.ResumeLayout(False)
        CType(Me.nudVWind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVSchiff1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPhiWind1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents ucDiagramm As elvelix.vistanaut.Logbuch.ucPolarDiagramm
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents panParam As BelneNix.Panel_DK
    Friend WithEvents nudVSchiff5 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudPhiWind5 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudVSchiff4 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudPhiWind4 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudVSchiff3 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudPhiWind3 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudVSchiff2 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudPhiWind2 As BelneNix.NumericUpDown_DK
    Friend WithEvents Panel_DK2 As BelneNix.Panel_DK
    Friend WithEvents lblVBezug As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents nudVWind As BelneNix.NumericUpDown_DK
    Friend WithEvents nudVSchiff1 As BelneNix.NumericUpDown_DK
    Friend WithEvents nudPhiWind1 As BelneNix.NumericUpDown_DK
    Friend WithEvents Label_DK15 As BelneNix.Label_DK
    Friend WithEvents Label_DK14 As BelneNix.Label_DK
    Friend WithEvents lblPunktname_5 As BelneNix.Label_DK
    Friend WithEvents lblPunktname_4 As BelneNix.Label_DK
    Friend WithEvents lblPunktname_3 As BelneNix.Label_DK
    Friend WithEvents lblPunktname_2 As BelneNix.Label_DK
    Friend WithEvents lblPunktname_1 As BelneNix.Label_DK
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
End Class
