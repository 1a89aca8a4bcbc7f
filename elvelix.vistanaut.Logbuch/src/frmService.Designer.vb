<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmService
    Inherits BelneNix.Form_DK

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmService))
        Me.btnNeu = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.listLogbuecher = New BelneNix.ListBox_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.Panel_DK1 = New BelneNix.Panel_DK
        Me.btnSegelparam = New BelneNix.StandardButton_dk
        Me.rbSegel = New BelneNix.RadioButton_DK
        Me.rbMotor = New BelneNix.RadioButton_DK
        Me.txtAusruestung = New BelneNix.TextBox_DK
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.grdYachtdaten = New BelneNix.Grid_DK
        Me.txtYachtdaten = New BelneNix.TextBox_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.txtVericherung = New BelneNix.TextBox_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.txtEigner = New BelneNix.TextBox_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.txtName = New BelneNix.TextBox_DK
        Me.Label_DK17 = New BelneNix.Label_DK
        Me.Panel_DK2 = New BelneNix.Panel_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.Panel_DK1.SuspendLayout()
        CType(Me.grdYachtdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNeu
        '
        Me.btnNeu.AccessibleDescription = Nothing
        Me.btnNeu.AccessibleName = Nothing
        Me.btnNeu.AlwaysDisabled = False
        resources.ApplyResources(Me.btnNeu, "btnNeu")
        Me.btnNeu.BackgroundImage = Nothing
        Me.btnNeu.BorderColor = System.Drawing.Color.LightGray
        Me.btnNeu.CheckButton = False
        Me.btnNeu.Checked = False
        Me.btnNeu.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnNeu.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNeu.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNeu.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnNeu.CornerRoundness = 100
        Me.btnNeu.ForeColor = System.Drawing.Color.Navy
        Me.btnNeu.IlluminationAngle = 85
        Me.btnNeu.ImageChecked = Nothing
        Me.btnNeu.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnNeu.InverseColors = False
        Me.btnNeu.MenuElement = False
        Me.btnNeu.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnNeu.Name = "btnNeu"
        Me.btnNeu.Opacity = 100
        Me.btnNeu.OpacityOnChecked = 100
        Me.btnNeu.OpacityOnMouseMove = 100
        Me.btnNeu.PressButton = False
        Me.btnNeu.PressButtonDelayFirstEvent = True
        Me.btnNeu.PressButtonIntervall = 100
        Me.btnNeu.RadioButton = False
        Me.btnNeu.RadioButtonKennung = ""
        Me.btnNeu.StandardBlendMode = True
        Me.btnNeu.StandardBorderSize = True
        Me.btnNeu.StandardBorderWidth3D = True
        Me.btnNeu.StandardCornerRoundness = True
        Me.btnNeu.StandardForeColor = True
        Me.btnNeu.StandardHeight = True
        Me.btnNeu.StandardIlluminationAngle = True
        Me.btnNeu.StandardWidth = True
        Me.btnNeu.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Neu
        Me.btnNeu.UseVisualStyleBackColor = True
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Abbrechen
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'listLogbuecher
        '
        Me.listLogbuecher.AccessibleDescription = Nothing
        Me.listLogbuecher.AccessibleName = Nothing
        resources.ApplyResources(Me.listLogbuecher, "listLogbuecher")
        Me.listLogbuecher.BackColor = System.Drawing.Color.Ivory
        Me.listLogbuecher.BackgroundImage = Nothing
        Me.listLogbuecher.ForeColor = System.Drawing.Color.Navy
        Me.listLogbuecher.FormattingEnabled = True
        Me.listLogbuecher.Name = "listLogbuecher"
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
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        Me.btnOK.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.BorderColor = System.Drawing.Color.LightGray
        Me.btnOK.CheckButton = False
        Me.btnOK.Checked = False
        Me.btnOK.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOK.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOK.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOK.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOK.CornerRoundness = 100
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.Color.Navy
        Me.btnOK.IlluminationAngle = 85
        Me.btnOK.ImageChecked = Nothing
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOK.InverseColors = False
        Me.btnOK.MenuElement = False
        Me.btnOK.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Opacity = 100
        Me.btnOK.OpacityOnChecked = 100
        Me.btnOK.OpacityOnMouseMove = 100
        Me.btnOK.PressButton = False
        Me.btnOK.PressButtonDelayFirstEvent = True
        Me.btnOK.PressButtonIntervall = 100
        Me.btnOK.RadioButton = False
        Me.btnOK.RadioButtonKennung = ""
        Me.btnOK.StandardBlendMode = True
        Me.btnOK.StandardBorderSize = True
        Me.btnOK.StandardBorderWidth3D = True
        Me.btnOK.StandardCornerRoundness = True
        Me.btnOK.StandardForeColor = True
        Me.btnOK.StandardHeight = True
        Me.btnOK.StandardIlluminationAngle = True
        Me.btnOK.StandardWidth = True
        Me.btnOK.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Ok
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel_DK1
        '
        Me.Panel_DK1.AccessibleDescription = Nothing
        Me.Panel_DK1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel_DK1, "Panel_DK1")
        Me.Panel_DK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK1.BackgroundImage = Nothing
        Me.Panel_DK1.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK1.BorderWidth = 2
        Me.Panel_DK1.Controls.Add(Me.btnSegelparam)
        Me.Panel_DK1.Controls.Add(Me.rbSegel)
        Me.Panel_DK1.Controls.Add(Me.rbMotor)
        Me.Panel_DK1.Controls.Add(Me.txtAusruestung)
        Me.Panel_DK1.Controls.Add(Me.Label_DK6)
        Me.Panel_DK1.Controls.Add(Me.grdYachtdaten)
        Me.Panel_DK1.Controls.Add(Me.txtYachtdaten)
        Me.Panel_DK1.Controls.Add(Me.Label_DK5)
        Me.Panel_DK1.Controls.Add(Me.txtVericherung)
        Me.Panel_DK1.Controls.Add(Me.Label_DK4)
        Me.Panel_DK1.Controls.Add(Me.txtEigner)
        Me.Panel_DK1.Controls.Add(Me.Label_DK3)
        Me.Panel_DK1.Controls.Add(Me.txtName)
        Me.Panel_DK1.Controls.Add(Me.Label_DK17)
        Me.Panel_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK1.Image = Nothing
        Me.Panel_DK1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK1.Name = "Panel_DK1"
        Me.Panel_DK1.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'btnSegelparam
        '
        Me.btnSegelparam.AccessibleDescription = Nothing
        Me.btnSegelparam.AccessibleName = Nothing
        Me.btnSegelparam.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSegelparam, "btnSegelparam")
        Me.btnSegelparam.BackgroundImage = Nothing
        Me.btnSegelparam.BorderColor = System.Drawing.Color.LightGray
        Me.btnSegelparam.CheckButton = False
        Me.btnSegelparam.Checked = False
        Me.btnSegelparam.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSegelparam.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSegelparam.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSegelparam.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSegelparam.CornerRoundness = 100
        Me.btnSegelparam.ForeColor = System.Drawing.Color.Navy
        Me.btnSegelparam.IlluminationAngle = 85
        Me.btnSegelparam.Image = My.Resources.Resources.Segelparameter
        Me.btnSegelparam.ImageChecked = Nothing
        Me.btnSegelparam.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSegelparam.InverseColors = False
        Me.btnSegelparam.MenuElement = False
        Me.btnSegelparam.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSegelparam.Name = "btnSegelparam"
        Me.btnSegelparam.Opacity = 100
        Me.btnSegelparam.OpacityOnChecked = 100
        Me.btnSegelparam.OpacityOnMouseMove = 100
        Me.btnSegelparam.PressButton = False
        Me.btnSegelparam.PressButtonDelayFirstEvent = True
        Me.btnSegelparam.PressButtonIntervall = 100
        Me.btnSegelparam.RadioButton = False
        Me.btnSegelparam.RadioButtonKennung = ""
        Me.btnSegelparam.StandardBlendMode = True
        Me.btnSegelparam.StandardBorderSize = True
        Me.btnSegelparam.StandardBorderWidth3D = True
        Me.btnSegelparam.StandardCornerRoundness = True
        Me.btnSegelparam.StandardForeColor = True
        Me.btnSegelparam.StandardHeight = True
        Me.btnSegelparam.StandardIlluminationAngle = True
        Me.btnSegelparam.StandardWidth = True
        Me.btnSegelparam.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnSegelparam.UseVisualStyleBackColor = True
        '
        'rbSegel
        '
        Me.rbSegel.AccessibleDescription = Nothing
        Me.rbSegel.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSegel, "rbSegel")
        Me.rbSegel.BackColor = System.Drawing.Color.Transparent
        Me.rbSegel.BackgroundImage = Nothing
        Me.rbSegel.ForeColor = System.Drawing.Color.Navy
        Me.rbSegel.Name = "rbSegel"
        Me.rbSegel.TabStop = True
        Me.rbSegel.UseVisualStyleBackColor = False
        '
        'rbMotor
        '
        Me.rbMotor.AccessibleDescription = Nothing
        Me.rbMotor.AccessibleName = Nothing
        resources.ApplyResources(Me.rbMotor, "rbMotor")
        Me.rbMotor.BackColor = System.Drawing.Color.Transparent
        Me.rbMotor.BackgroundImage = Nothing
        Me.rbMotor.ForeColor = System.Drawing.Color.Navy
        Me.rbMotor.Name = "rbMotor"
        Me.rbMotor.TabStop = True
        Me.rbMotor.UseVisualStyleBackColor = False
        '
        'txtAusruestung
        '
        Me.txtAusruestung.AccessibleDescription = Nothing
        Me.txtAusruestung.AccessibleName = Nothing
        resources.ApplyResources(Me.txtAusruestung, "txtAusruestung")
        Me.txtAusruestung.BackColor = System.Drawing.Color.Ivory
        Me.txtAusruestung.BackgroundImage = Nothing
        Me.txtAusruestung.ForeColor = System.Drawing.Color.Navy
        Me.txtAusruestung.Name = "txtAusruestung"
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
        'grdYachtdaten
        '
        Me.grdYachtdaten.AccessibleDescription = Nothing
        Me.grdYachtdaten.AccessibleName = Nothing
        Me.grdYachtdaten.AllowEditing = False
        resources.ApplyResources(Me.grdYachtdaten, "grdYachtdaten")
        Me.grdYachtdaten.BackColor = System.Drawing.Color.Ivory
        Me.grdYachtdaten.BackgroundImage = Nothing
        Me.grdYachtdaten.ForeColor = System.Drawing.Color.Navy
        Me.grdYachtdaten.Name = "grdYachtdaten"
        Me.grdYachtdaten.Rows.Count = 7
        Me.grdYachtdaten.Rows.DefaultSize = 23
        Me.grdYachtdaten.StyleInfo = resources.GetString("grdYachtdaten.StyleInfo")
        '
        'txtYachtdaten
        '
        Me.txtYachtdaten.AccessibleDescription = Nothing
        Me.txtYachtdaten.AccessibleName = Nothing
        resources.ApplyResources(Me.txtYachtdaten, "txtYachtdaten")
        Me.txtYachtdaten.BackColor = System.Drawing.Color.Ivory
        Me.txtYachtdaten.BackgroundImage = Nothing
        Me.txtYachtdaten.ForeColor = System.Drawing.Color.Navy
        Me.txtYachtdaten.Name = "txtYachtdaten"
        '
        'Label_DK5
        '
        Me.Label_DK5.AccessibleDescription = Nothing
        Me.Label_DK5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK5, "Label_DK5")
        Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK5.Name = "Label_DK5"
        Me.Label_DK5.StandardBackColor = True
        Me.Label_DK5.StandardFont = True
        Me.Label_DK5.StandardForeColor = True
        '
        'txtVericherung
        '
        Me.txtVericherung.AccessibleDescription = Nothing
        Me.txtVericherung.AccessibleName = Nothing
        resources.ApplyResources(Me.txtVericherung, "txtVericherung")
        Me.txtVericherung.BackColor = System.Drawing.Color.Ivory
        Me.txtVericherung.BackgroundImage = Nothing
        Me.txtVericherung.ForeColor = System.Drawing.Color.Navy
        Me.txtVericherung.Name = "txtVericherung"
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
        'txtEigner
        '
        Me.txtEigner.AccessibleDescription = Nothing
        Me.txtEigner.AccessibleName = Nothing
        resources.ApplyResources(Me.txtEigner, "txtEigner")
        Me.txtEigner.BackColor = System.Drawing.Color.Ivory
        Me.txtEigner.BackgroundImage = Nothing
        Me.txtEigner.ForeColor = System.Drawing.Color.Navy
        Me.txtEigner.Name = "txtEigner"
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
        'Label_DK17
        '
        Me.Label_DK17.AccessibleDescription = Nothing
        Me.Label_DK17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK17, "Label_DK17")
        Me.Label_DK17.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK17.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK17.Name = "Label_DK17"
        Me.Label_DK17.StandardBackColor = True
        Me.Label_DK17.StandardFont = True
        Me.Label_DK17.StandardForeColor = True
        '
        'Panel_DK2
        '
        Me.Panel_DK2.AccessibleDescription = Nothing
        Me.Panel_DK2.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel_DK2, "Panel_DK2")
        Me.Panel_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK2.BackgroundImage = Nothing
        Me.Panel_DK2.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK2.BorderWidth = 2
        Me.Panel_DK2.Controls.Add(Me.listLogbuecher)
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.Standard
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
        'frmService
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel_DK1)
        Me.Controls.Add(Me.Panel_DK2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnNeu)
        Me.Controls.Add(Me.Label_DK2)
        Me.Controls.Add(Me.Label_DK1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmService"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.Label_DK1, 0)
        Me.Controls.SetChildIndex(Me.Label_DK2, 0)
        Me.Controls.SetChildIndex(Me.btnNeu, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK2, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK1, 0)
        Me.Panel_DK1.ResumeLayout(False)
        Me.Panel_DK1.PerformLayout()
        CType(Me.grdYachtdaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNeu As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents listLogbuecher As BelneNix.ListBox_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents Panel_DK1 As BelneNix.Panel_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents Panel_DK2 As BelneNix.Panel_DK
    Friend WithEvents txtYachtdaten As BelneNix.TextBox_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents txtVericherung As BelneNix.TextBox_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents txtEigner As BelneNix.TextBox_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents txtName As BelneNix.TextBox_DK
    Friend WithEvents Label_DK17 As BelneNix.Label_DK
    Friend WithEvents grdYachtdaten As BelneNix.Grid_DK
    Friend WithEvents txtAusruestung As BelneNix.TextBox_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents rbSegel As BelneNix.RadioButton_DK
    Friend WithEvents rbMotor As BelneNix.RadioButton_DK
    Friend WithEvents btnSegelparam As BelneNix.StandardButton_dk
End Class
