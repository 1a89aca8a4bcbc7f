<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPolardiagramm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPolardiagramm))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnPD_Load = New BelneNix.StandardButton_dk
        Me.grd = New BelneNix.Grid_DK
        Me.btnParamAdd = New BelneNix.StandardButton_dk
        Me.btnParamEdit = New BelneNix.StandardButton_dk
        Me.btnParamDelete = New BelneNix.StandardButton_dk
        Me.ucDiagramm = New ucPolarDiagramm
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.txtName = New BelneNix.TextBox_DK
        Me.Label_DK7 = New BelneNix.Label_DK
        Me.nudLWL = New BelneNix.NumericUpDown_DK
        Me.StandardButton_dk1 = New BelneNix.StandardButton_dk
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLWL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.esc_Close
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPD_Load
        '
        Me.btnPD_Load.AccessibleDescription = Nothing
        Me.btnPD_Load.AccessibleName = Nothing
        Me.btnPD_Load.AlwaysDisabled = False
        resources.ApplyResources(Me.btnPD_Load, "btnPD_Load")
        Me.btnPD_Load.BackgroundImage = Nothing
        Me.btnPD_Load.BorderColor = System.Drawing.Color.LightGray
        Me.btnPD_Load.CheckButton = False
        Me.btnPD_Load.Checked = False
        Me.btnPD_Load.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPD_Load.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPD_Load.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPD_Load.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnPD_Load.CornerRoundness = 100
        Me.btnPD_Load.ForeColor = System.Drawing.Color.Navy
        Me.btnPD_Load.IlluminationAngle = 85
        Me.btnPD_Load.ImageChecked = Nothing
        Me.btnPD_Load.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPD_Load.InverseColors = False
        Me.btnPD_Load.MenuElement = False
        Me.btnPD_Load.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnPD_Load.Name = "btnPD_Load"
        Me.btnPD_Load.Opacity = 100
        Me.btnPD_Load.OpacityOnChecked = 100
        Me.btnPD_Load.OpacityOnMouseMove = 100
        Me.btnPD_Load.PressButton = False
        Me.btnPD_Load.PressButtonDelayFirstEvent = True
        Me.btnPD_Load.PressButtonIntervall = 100
        Me.btnPD_Load.RadioButton = False
        Me.btnPD_Load.RadioButtonKennung = ""
        Me.btnPD_Load.StandardBlendMode = True
        Me.btnPD_Load.StandardBorderSize = True
        Me.btnPD_Load.StandardBorderWidth3D = True
        Me.btnPD_Load.StandardCornerRoundness = True
        Me.btnPD_Load.StandardForeColor = True
        Me.btnPD_Load.StandardHeight = False
        Me.btnPD_Load.StandardIlluminationAngle = True
        Me.btnPD_Load.StandardWidth = False
        Me.btnPD_Load.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Load
        Me.btnPD_Load.UseVisualStyleBackColor = True
        '
        'grd
        '
        Me.grd.AccessibleDescription = Nothing
        Me.grd.AccessibleName = Nothing
        Me.grd.AllowEditing = False
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd.BackgroundImage = Nothing
        Me.grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.grd.ForeColor = System.Drawing.Color.Navy
        Me.grd.Name = "grd"
        Me.grd.Rows.DefaultSize = 23
        Me.grd.StyleInfo = resources.GetString("grd.StyleInfo")
        '
        'btnParamAdd
        '
        Me.btnParamAdd.AccessibleDescription = Nothing
        Me.btnParamAdd.AccessibleName = Nothing
        Me.btnParamAdd.AlwaysDisabled = False
        resources.ApplyResources(Me.btnParamAdd, "btnParamAdd")
        Me.btnParamAdd.BackgroundImage = Nothing
        Me.btnParamAdd.BorderColor = System.Drawing.Color.LightGray
        Me.btnParamAdd.CheckButton = False
        Me.btnParamAdd.Checked = False
        Me.btnParamAdd.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnParamAdd.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParamAdd.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParamAdd.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnParamAdd.CornerRoundness = 100
        Me.btnParamAdd.ForeColor = System.Drawing.Color.Navy
        Me.btnParamAdd.IlluminationAngle = 85
        Me.btnParamAdd.ImageChecked = Nothing
        Me.btnParamAdd.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnParamAdd.InverseColors = False
        Me.btnParamAdd.MenuElement = False
        Me.btnParamAdd.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnParamAdd.Name = "btnParamAdd"
        Me.btnParamAdd.Opacity = 100
        Me.btnParamAdd.OpacityOnChecked = 100
        Me.btnParamAdd.OpacityOnMouseMove = 100
        Me.btnParamAdd.PressButton = False
        Me.btnParamAdd.PressButtonDelayFirstEvent = True
        Me.btnParamAdd.PressButtonIntervall = 100
        Me.btnParamAdd.RadioButton = False
        Me.btnParamAdd.RadioButtonKennung = ""
        Me.btnParamAdd.StandardBlendMode = True
        Me.btnParamAdd.StandardBorderSize = True
        Me.btnParamAdd.StandardBorderWidth3D = True
        Me.btnParamAdd.StandardCornerRoundness = True
        Me.btnParamAdd.StandardForeColor = True
        Me.btnParamAdd.StandardHeight = True
        Me.btnParamAdd.StandardIlluminationAngle = True
        Me.btnParamAdd.StandardWidth = True
        Me.btnParamAdd.Typ = BelneNix.StandardButton_dk.enumButtonTyp.New
        Me.btnParamAdd.UseVisualStyleBackColor = True
        '
        'btnParamEdit
        '
        Me.btnParamEdit.AccessibleDescription = Nothing
        Me.btnParamEdit.AccessibleName = Nothing
        Me.btnParamEdit.AlwaysDisabled = False
        resources.ApplyResources(Me.btnParamEdit, "btnParamEdit")
        Me.btnParamEdit.BackgroundImage = Nothing
        Me.btnParamEdit.BorderColor = System.Drawing.Color.LightGray
        Me.btnParamEdit.CheckButton = False
        Me.btnParamEdit.Checked = False
        Me.btnParamEdit.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnParamEdit.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParamEdit.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParamEdit.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnParamEdit.CornerRoundness = 100
        Me.btnParamEdit.ForeColor = System.Drawing.Color.Navy
        Me.btnParamEdit.IlluminationAngle = 85
        Me.btnParamEdit.ImageChecked = Nothing
        Me.btnParamEdit.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnParamEdit.InverseColors = False
        Me.btnParamEdit.MenuElement = False
        Me.btnParamEdit.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnParamEdit.Name = "btnParamEdit"
        Me.btnParamEdit.Opacity = 100
        Me.btnParamEdit.OpacityOnChecked = 100
        Me.btnParamEdit.OpacityOnMouseMove = 100
        Me.btnParamEdit.PressButton = False
        Me.btnParamEdit.PressButtonDelayFirstEvent = True
        Me.btnParamEdit.PressButtonIntervall = 100
        Me.btnParamEdit.RadioButton = False
        Me.btnParamEdit.RadioButtonKennung = ""
        Me.btnParamEdit.StandardBlendMode = True
        Me.btnParamEdit.StandardBorderSize = True
        Me.btnParamEdit.StandardBorderWidth3D = True
        Me.btnParamEdit.StandardCornerRoundness = True
        Me.btnParamEdit.StandardForeColor = True
        Me.btnParamEdit.StandardHeight = True
        Me.btnParamEdit.StandardIlluminationAngle = True
        Me.btnParamEdit.StandardWidth = True
        Me.btnParamEdit.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Edit_Green
        Me.btnParamEdit.UseVisualStyleBackColor = True
        '
        'btnParamDelete
        '
        Me.btnParamDelete.AccessibleDescription = Nothing
        Me.btnParamDelete.AccessibleName = Nothing
        Me.btnParamDelete.AlwaysDisabled = False
        resources.ApplyResources(Me.btnParamDelete, "btnParamDelete")
        Me.btnParamDelete.BackgroundImage = Nothing
        Me.btnParamDelete.BorderColor = System.Drawing.Color.LightGray
        Me.btnParamDelete.CheckButton = False
        Me.btnParamDelete.Checked = False
        Me.btnParamDelete.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnParamDelete.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParamDelete.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParamDelete.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnParamDelete.CornerRoundness = 100
        Me.btnParamDelete.ForeColor = System.Drawing.Color.Navy
        Me.btnParamDelete.IlluminationAngle = 85
        Me.btnParamDelete.ImageChecked = Nothing
        Me.btnParamDelete.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnParamDelete.InverseColors = False
        Me.btnParamDelete.MenuElement = False
        Me.btnParamDelete.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnParamDelete.Name = "btnParamDelete"
        Me.btnParamDelete.Opacity = 100
        Me.btnParamDelete.OpacityOnChecked = 100
        Me.btnParamDelete.OpacityOnMouseMove = 100
        Me.btnParamDelete.PressButton = False
        Me.btnParamDelete.PressButtonDelayFirstEvent = True
        Me.btnParamDelete.PressButtonIntervall = 100
        Me.btnParamDelete.RadioButton = False
        Me.btnParamDelete.RadioButtonKennung = ""
        Me.btnParamDelete.StandardBlendMode = True
        Me.btnParamDelete.StandardBorderSize = True
        Me.btnParamDelete.StandardBorderWidth3D = True
        Me.btnParamDelete.StandardCornerRoundness = True
        Me.btnParamDelete.StandardForeColor = True
        Me.btnParamDelete.StandardHeight = True
        Me.btnParamDelete.StandardIlluminationAngle = True
        Me.btnParamDelete.StandardWidth = True
        Me.btnParamDelete.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Delete
        Me.btnParamDelete.UseVisualStyleBackColor = True
        '
        'ucDiagramm
        '
        Me.ucDiagramm.AccessibleDescription = Nothing
        Me.ucDiagramm.AccessibleName = Nothing
        resources.ApplyResources(Me.ucDiagramm, "ucDiagramm")
        Me.ucDiagramm.AutoScaleX = True
        Me.ucDiagramm.AutoScaleY = True
        Me.ucDiagramm.AxisColor = System.Drawing.Color.Black
        Me.ucDiagramm.AxisVisible = True
        Me.ucDiagramm.BackColor = System.Drawing.Color.Ivory
        Me.ucDiagramm.BackgroundImage = Nothing
        Me.ucDiagramm.BorderColor = System.Drawing.Color.Navy
        Me.ucDiagramm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ucDiagramm.BorderWidth = 2
        Me.ucDiagramm.ForeColor = System.Drawing.Color.Navy
        Me.ucDiagramm.Image = Nothing
        Me.ucDiagramm.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.ucDiagramm.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ucDiagramm.KurvenSpannung = 0.0!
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
        Me.ucDiagramm.Typ = BelneNix.Panel_DK.enumTyp.ohne
        Me.ucDiagramm.ValuesScale = False
        Me.ucDiagramm.XValuesLabel = ""
        Me.ucDiagramm.YValuesLabel = ""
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Save
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label_DK6
        '
        Me.Label_DK6.AccessibleDescription = Nothing
        Me.Label_DK6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = True
        Me.Label_DK6.StandardFont = True
        Me.Label_DK6.StandardForeColor = True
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
        'Label_DK7
        '
        Me.Label_DK7.AccessibleDescription = Nothing
        Me.Label_DK7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK7, "Label_DK7")
        Me.Label_DK7.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK7.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK7.Name = "Label_DK7"
        Me.Label_DK7.StandardBackColor = True
        Me.Label_DK7.StandardFont = True
        Me.Label_DK7.StandardForeColor = True
        '
        'nudLWL
        '
        Me.nudLWL.AccessibleDescription = Nothing
        Me.nudLWL.AccessibleName = Nothing
        resources.ApplyResources(Me.nudLWL, "nudLWL")
        Me.nudLWL.BackColor = System.Drawing.Color.Ivory
        Me.nudLWL.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudLWL.DecimalPlaces = 1
        Me.nudLWL.ForeColor = System.Drawing.Color.Navy
        Me.nudLWL.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudLWL.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLWL.Name = "nudLWL"
        Me.nudLWL.Value = New Decimal(New Integer() {58, 0, 0, 65536})
        '
        'StandardButton_dk1
        '
        Me.StandardButton_dk1.AccessibleDescription = Nothing
        Me.StandardButton_dk1.AccessibleName = Nothing
        Me.StandardButton_dk1.AlwaysDisabled = False
        resources.ApplyResources(Me.StandardButton_dk1, "StandardButton_dk1")
        Me.StandardButton_dk1.BackgroundImage = Nothing
        Me.StandardButton_dk1.BorderColor = System.Drawing.Color.LightGray
        Me.StandardButton_dk1.CheckButton = False
        Me.StandardButton_dk1.Checked = False
        Me.StandardButton_dk1.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.StandardButton_dk1.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.StandardButton_dk1.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.StandardButton_dk1.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.StandardButton_dk1.CornerRoundness = 100
        Me.StandardButton_dk1.ForeColor = System.Drawing.Color.Navy
        Me.StandardButton_dk1.IlluminationAngle = 85
        Me.StandardButton_dk1.ImageChecked = Nothing
        Me.StandardButton_dk1.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StandardButton_dk1.InverseColors = False
        Me.StandardButton_dk1.MenuElement = False
        Me.StandardButton_dk1.MouseOverColor = System.Drawing.Color.Yellow
        Me.StandardButton_dk1.Name = "StandardButton_dk1"
        Me.StandardButton_dk1.Opacity = 100
        Me.StandardButton_dk1.OpacityOnChecked = 100
        Me.StandardButton_dk1.OpacityOnMouseMove = 100
        Me.StandardButton_dk1.PressButton = False
        Me.StandardButton_dk1.PressButtonDelayFirstEvent = True
        Me.StandardButton_dk1.PressButtonIntervall = 100
        Me.StandardButton_dk1.RadioButton = False
        Me.StandardButton_dk1.RadioButtonKennung = ""
        Me.StandardButton_dk1.StandardBlendMode = True
        Me.StandardButton_dk1.StandardBorderSize = True
        Me.StandardButton_dk1.StandardBorderWidth3D = True
        Me.StandardButton_dk1.StandardCornerRoundness = True
        Me.StandardButton_dk1.StandardForeColor = True
        Me.StandardButton_dk1.StandardHeight = False
        Me.StandardButton_dk1.StandardIlluminationAngle = True
        Me.StandardButton_dk1.StandardWidth = False
        Me.StandardButton_dk1.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Table
        Me.StandardButton_dk1.UseVisualStyleBackColor = True
        '
        'frmPolardiagramm
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.btnParamAdd)
        Me.Controls.Add(Me.btnParamDelete)
        Me.Controls.Add(Me.btnParamEdit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ucDiagramm)
        Me.Controls.Add(Me.StandardButton_dk1)
        Me.Controls.Add(Me.Label_DK1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label_DK6)
        Me.Controls.Add(Me.nudLWL)
        Me.Controls.Add(Me.btnPD_Load)
        Me.Controls.Add(Me.Label_DK7)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPolardiagramm"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.Label_DK7, 0)
        Me.Controls.SetChildIndex(Me.btnPD_Load, 0)
        Me.Controls.SetChildIndex(Me.nudLWL, 0)
        Me.Controls.SetChildIndex(Me.Label_DK6, 0)
        Me.Controls.SetChildIndex(Me.txtName, 0)
        Me.Controls.SetChildIndex(Me.Label_DK1, 0)
        Me.Controls.SetChildIndex(Me.StandardButton_dk1, 0)
        Me.Controls.SetChildIndex(Me.ucDiagramm, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnParamEdit, 0)
        Me.Controls.SetChildIndex(Me.btnParamDelete, 0)
        Me.Controls.SetChildIndex(Me.btnParamAdd, 0)
        Me.Controls.SetChildIndex(Me.grd, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLWL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnPD_Load As BelneNix.StandardButton_dk
    Friend WithEvents grd As BelneNix.Grid_DK
    Friend WithEvents btnParamAdd As BelneNix.StandardButton_dk
    Friend WithEvents btnParamEdit As BelneNix.StandardButton_dk
    Friend WithEvents btnParamDelete As BelneNix.StandardButton_dk
    Friend WithEvents ucDiagramm As ucPolarDiagramm
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents txtName As BelneNix.TextBox_DK
    Friend WithEvents Label_DK7 As BelneNix.Label_DK
    Friend WithEvents nudLWL As BelneNix.NumericUpDown_DK
    Friend WithEvents StandardButton_dk1 As BelneNix.StandardButton_dk
End Class
