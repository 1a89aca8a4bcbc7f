<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLayout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLayout))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.StandardButton_dk1 = New BelneNix.StandardButton_dk
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.tbVorschau = New TeamControls_V2.TitelBar_T
        Me.panTestForm = New TeamControls_V2.Panel_T
        Me.btnVorschau = New TeamControls_V2.Button_T
        Me.txtVorschau = New System.Windows.Forms.TextBox
        Me.lblVorschau = New System.Windows.Forms.Label
        Me.cmbLayouts = New BelneNix.ComboBox_DK
        Me.Panel_DK2 = New BelneNix.Panel_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.txtDK = New BelneNix.TextBox_DK
        Me.btnDK = New BelneNix.Button_DK
        Me.lblDK = New BelneNix.Label_DK
        Me.panTestForm.SuspendLayout()
        Me.Panel_DK2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        CType(Me.btnCancel, BelneNix.Button_DK).AlwaysDisabled = False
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
        CType(Me.btnCancel, BelneNix.Button_DK).InverseColors = False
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
        CType(Me.btnCancel, BelneNix.Button_DK).StandardBlendMode = True
        CType(Me.btnCancel, BelneNix.Button_DK).StandardBorderSize = True
        CType(Me.btnCancel, BelneNix.Button_DK).StandardBorderWidth3D = True
        CType(Me.btnCancel, BelneNix.Button_DK).StandardCornerRoundness = True
        Me.btnCancel.StandardForeColor = True
        Me.btnCancel.StandardHeight = True
        CType(Me.btnCancel, BelneNix.Button_DK).StandardIlluminationAngle = True
        Me.btnCancel.StandardWidth = True
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnAbbrechen
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'StandardButton_dk1
        '
        CType(Me.StandardButton_dk1, BelneNix.Button_DK).AlwaysDisabled = False
        resources.ApplyResources(Me.StandardButton_dk1, "StandardButton_dk1")
        Me.StandardButton_dk1.BorderColor = System.Drawing.Color.LightGray
        Me.StandardButton_dk1.CheckButton = False
        Me.StandardButton_dk1.Checked = False
        Me.StandardButton_dk1.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.StandardButton_dk1.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.StandardButton_dk1.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.StandardButton_dk1.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.StandardButton_dk1.CornerRoundness = 100
        Me.StandardButton_dk1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.StandardButton_dk1.ForeColor = System.Drawing.Color.Navy
        Me.StandardButton_dk1.IlluminationAngle = 85
        Me.StandardButton_dk1.ImageChecked = Nothing
        Me.StandardButton_dk1.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.StandardButton_dk1, BelneNix.Button_DK).InverseColors = False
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
        CType(Me.StandardButton_dk1, BelneNix.Button_DK).StandardBlendMode = True
        CType(Me.StandardButton_dk1, BelneNix.Button_DK).StandardBorderSize = True
        CType(Me.StandardButton_dk1, BelneNix.Button_DK).StandardBorderWidth3D = True
        CType(Me.StandardButton_dk1, BelneNix.Button_DK).StandardCornerRoundness = True
        Me.StandardButton_dk1.StandardForeColor = True
        Me.StandardButton_dk1.StandardHeight = True
        CType(Me.StandardButton_dk1, BelneNix.Button_DK).StandardIlluminationAngle = True
        Me.StandardButton_dk1.StandardWidth = True
        Me.StandardButton_dk1.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnAbbrechen
        Me.StandardButton_dk1.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        CType(Me.btnSave, BelneNix.Button_DK).AlwaysDisabled = False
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
        CType(Me.btnSave, BelneNix.Button_DK).InverseColors = False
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
        CType(Me.btnSave, BelneNix.Button_DK).StandardBlendMode = True
        CType(Me.btnSave, BelneNix.Button_DK).StandardBorderSize = True
        CType(Me.btnSave, BelneNix.Button_DK).StandardBorderWidth3D = True
        CType(Me.btnSave, BelneNix.Button_DK).StandardCornerRoundness = True
        Me.btnSave.StandardForeColor = True
        Me.btnSave.StandardHeight = True
        CType(Me.btnSave, BelneNix.Button_DK).StandardIlluminationAngle = True
        Me.btnSave.StandardWidth = True
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnSpeichern
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tbVorschau
        '
        resources.ApplyResources(Me.tbVorschau, "tbVorschau")
        Me.tbVorschau.BorderColor = System.Drawing.Color.Black
        Me.tbVorschau.Color1 = System.Drawing.Color.Brown
        Me.tbVorschau.Color2 = System.Drawing.Color.Yellow
        Me.tbVorschau.Icon = Nothing
        Me.tbVorschau.Name = "tbVorschau"
        Me.tbVorschau.ShowIcon = True
        Me.tbVorschau.TitleFont = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Italic)
        '
        'panTestForm
        '
        Me.panTestForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTestForm.BorderColor = System.Drawing.Color.Navy
        Me.panTestForm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTestForm.BorderWidth = 2
        Me.panTestForm.Controls.Add(Me.btnVorschau)
        Me.panTestForm.Controls.Add(Me.txtVorschau)
        Me.panTestForm.Controls.Add(Me.lblVorschau)
        Me.panTestForm.Controls.Add(Me.tbVorschau)
        resources.ApplyResources(Me.panTestForm, "panTestForm")
        Me.panTestForm.ForeColor = System.Drawing.Color.Navy
        Me.panTestForm.Image = Nothing
        Me.panTestForm.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTestForm.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTestForm.Name = "panTestForm"
        '
        'btnVorschau
        '
        Me.btnVorschau.BorderColor = System.Drawing.Color.LightGray
        Me.btnVorschau.CheckButton = False
        Me.btnVorschau.Checked = False
        resources.ApplyResources(Me.btnVorschau, "btnVorschau")
        Me.btnVorschau.Image = Nothing
        Me.btnVorschau.ImageChecked = Nothing
        Me.btnVorschau.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnVorschau.MenuElement = False
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Opacity = 100
        Me.btnVorschau.OpacityOnChecked = 100
        Me.btnVorschau.OpacityOnMouseMove = 100
        Me.btnVorschau.PressButton = False
        Me.btnVorschau.PressButtonDelayFirstEvent = True
        Me.btnVorschau.PressButtonIntervall = 100
        Me.btnVorschau.RadioButton = False
        Me.btnVorschau.RadioButtonKennung = ""
        Me.btnVorschau.StandardForeColor = True
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'txtVorschau
        '
        resources.ApplyResources(Me.txtVorschau, "txtVorschau")
        Me.txtVorschau.Name = "txtVorschau"
        '
        'lblVorschau
        '
        resources.ApplyResources(Me.lblVorschau, "lblVorschau")
        Me.lblVorschau.Name = "lblVorschau"
        '
        'cmbLayouts
        '
        Me.cmbLayouts.BackColor = System.Drawing.Color.Ivory
        Me.cmbLayouts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLayouts, "cmbLayouts")
        Me.cmbLayouts.ForeColor = System.Drawing.Color.Navy
        Me.cmbLayouts.FormattingEnabled = True
        Me.cmbLayouts.Name = "cmbLayouts"
        '
        'Panel_DK2
        '
        Me.Panel_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK2.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK2.BorderWidth = 2
        Me.Panel_DK2.Controls.Add(Me.panTestForm)
        resources.ApplyResources(Me.Panel_DK2, "Panel_DK2")
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.Standard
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
        'txtDK
        '
        resources.ApplyResources(Me.txtDK, "txtDK")
        Me.txtDK.BackColor = System.Drawing.Color.Ivory
        Me.txtDK.ForeColor = System.Drawing.Color.Navy
        Me.txtDK.Name = "txtDK"
        '
        'btnDK
        '
        CType(Me.btnDK, BelneNix.Button_DK).AlwaysDisabled = False
        resources.ApplyResources(Me.btnDK, "btnDK")
        Me.btnDK.BorderColor = System.Drawing.Color.LightGray
        Me.btnDK.CheckButton = False
        Me.btnDK.Checked = False
        Me.btnDK.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDK.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDK.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDK.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDK.CornerRoundness = 100
        Me.btnDK.ForeColor = System.Drawing.Color.Navy
        Me.btnDK.IlluminationAngle = 85
        Me.btnDK.Image = Nothing
        Me.btnDK.ImageChecked = Nothing
        Me.btnDK.ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.btnDK, BelneNix.Button_DK).InverseColors = False
        Me.btnDK.MenuElement = False
        Me.btnDK.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDK.Name = "btnDK"
        Me.btnDK.Opacity = 100
        Me.btnDK.OpacityOnChecked = 100
        Me.btnDK.OpacityOnMouseMove = 100
        Me.btnDK.PressButton = False
        Me.btnDK.PressButtonDelayFirstEvent = True
        Me.btnDK.PressButtonIntervall = 100
        Me.btnDK.RadioButton = False
        Me.btnDK.RadioButtonKennung = ""
        CType(Me.btnDK, BelneNix.Button_DK).StandardBlendMode = True
        CType(Me.btnDK, BelneNix.Button_DK).StandardBorderSize = True
        CType(Me.btnDK, BelneNix.Button_DK).StandardBorderWidth3D = True
        CType(Me.btnDK, BelneNix.Button_DK).StandardCornerRoundness = True
        Me.btnDK.StandardForeColor = True
        CType(Me.btnDK, BelneNix.Button_DK).StandardIlluminationAngle = True
        Me.btnDK.UseVisualStyleBackColor = True
        '
        'lblDK
        '
        resources.ApplyResources(Me.lblDK, "lblDK")
        Me.lblDK.BackColor = System.Drawing.Color.Transparent
        Me.lblDK.ForeColor = System.Drawing.Color.Navy
        Me.lblDK.Name = "lblDK"
        Me.lblDK.StandardBackColor = True
        Me.lblDK.StandardFont = True
        Me.lblDK.StandardForeColor = True
        '
        'frmLayout
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Label_DK2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label_DK1)
        Me.Controls.Add(Me.StandardButton_dk1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel_DK2)
        Me.Controls.Add(Me.cmbLayouts)
        Me.Controls.Add(Me.btnDK)
        Me.Controls.Add(Me.txtDK)
        Me.Controls.Add(Me.lblDK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLayout"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.lblDK, 0)
        Me.Controls.SetChildIndex(Me.txtDK, 0)
        Me.Controls.SetChildIndex(Me.btnDK, 0)
        Me.Controls.SetChildIndex(Me.cmbLayouts, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK2, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.StandardButton_dk1, 0)
        Me.Controls.SetChildIndex(Me.Label_DK1, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.Label_DK2, 0)
        Me.panTestForm.ResumeLayout(False)
        Me.panTestForm.PerformLayout()
        Me.Panel_DK2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents StandardButton_dk1 As BelneNix.StandardButton_dk
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents panTestForm As TeamControls_V2.Panel_T
    Friend WithEvents tbVorschau As TeamControls_V2.TitelBar_T
    Friend WithEvents cmbLayouts As BelneNix.ComboBox_DK
    Friend WithEvents btnVorschau As TeamControls_V2.Button_T
    Friend WithEvents txtVorschau As System.Windows.Forms.TextBox
    Friend WithEvents lblVorschau As System.Windows.Forms.Label
    Friend WithEvents Panel_DK2 As BelneNix.Panel_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents txtDK As BelneNix.TextBox_DK
    Friend WithEvents btnDK As BelneNix.Button_DK
    Friend WithEvents lblDK As BelneNix.Label_DK

End Class
