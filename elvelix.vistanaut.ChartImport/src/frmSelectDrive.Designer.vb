<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectDrive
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectDrive))
        Me.btnOk = New BelneNix.StandardButton_dk()
        Me.btnCancel = New BelneNix.StandardButton_dk()
        Me.cmbDrive = New BelneNix.ComboBox_DK()
        Me.lblInfo1 = New BelneNix.Label_DK()
        Me.lblInfo2 = New BelneNix.Label_DK()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = Nothing
        Me.btnOk.AccessibleName = Nothing
        Me.btnOk.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.BackgroundImage = Nothing
        Me.btnOk.BorderColor = System.Drawing.Color.LightGray
        Me.btnOk.CheckButton = False
        Me.btnOk.Checked = False
        Me.btnOk.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOk.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOk.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOk.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOk.CornerRoundness = 100
        Me.btnOk.ForeColor = System.Drawing.Color.Navy
        Me.btnOk.IlluminationAngle = 85
        Me.btnOk.ImageChecked = Nothing
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOk.InverseColors = False
        Me.btnOk.MenuElement = False
        Me.btnOk.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Opacity = 100
        Me.btnOk.OpacityOnChecked = 100
        Me.btnOk.OpacityOnMouseMove = 100
        Me.btnOk.PressButton = False
        Me.btnOk.PressButtonDelayFirstEvent = True
        Me.btnOk.PressButtonIntervall = 100
        Me.btnOk.RadioButton = False
        Me.btnOk.RadioButtonKennung = ""
        Me.btnOk.StandardBlendMode = True
        Me.btnOk.StandardBorderSize = True
        Me.btnOk.StandardBorderWidth3D = True
        Me.btnOk.StandardCornerRoundness = True
        Me.btnOk.StandardForeColor = True
        Me.btnOk.StandardHeight = True
        Me.btnOk.StandardIlluminationAngle = True
        Me.btnOk.StandardWidth = True
        Me.btnOk.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Weiter
        Me.btnOk.UseVisualStyleBackColor = True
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
        'cmbDrive
        '
        Me.cmbDrive.AccessibleDescription = Nothing
        Me.cmbDrive.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbDrive, "cmbDrive")
        Me.cmbDrive.BackColor = System.Drawing.Color.Ivory
        Me.cmbDrive.BackgroundImage = Nothing
        Me.cmbDrive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrive.ForeColor = System.Drawing.Color.Navy
        Me.cmbDrive.FormattingEnabled = True
        Me.cmbDrive.Name = "cmbDrive"
        '
        'lblInfo1
        '
        Me.lblInfo1.AccessibleDescription = Nothing
        Me.lblInfo1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblInfo1, "lblInfo1")
        Me.lblInfo1.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo1.ForeColor = System.Drawing.Color.Navy
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.StandardBackColor = True
        Me.lblInfo1.StandardFont = True
        Me.lblInfo1.StandardForeColor = True
        '
        'lblInfo2
        '
        Me.lblInfo2.AccessibleDescription = Nothing
        Me.lblInfo2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblInfo2, "lblInfo2")
        Me.lblInfo2.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo2.ForeColor = System.Drawing.Color.Navy
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.StandardBackColor = True
        Me.lblInfo2.StandardFont = True
        Me.lblInfo2.StandardForeColor = True
        '
        'frmSelectDrive
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.cmbDrive)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectDrive"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnOk, 0)
        Me.Controls.SetChildIndex(Me.cmbDrive, 0)
        Me.Controls.SetChildIndex(Me.lblInfo1, 0)
        Me.Controls.SetChildIndex(Me.lblInfo2, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents cmbDrive As BelneNix.ComboBox_DK
    Friend WithEvents lblInfo1 As BelneNix.Label_DK
    Friend WithEvents lblInfo2 As BelneNix.Label_DK
End Class
