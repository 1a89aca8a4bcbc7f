<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotiz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotiz))
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.txtNotiz = New BelneNix.TextBox_DK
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Abbrechen
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtNotiz
        '
        resources.ApplyResources(Me.txtNotiz, "txtNotiz")
        Me.txtNotiz.BackColor = System.Drawing.Color.Ivory
        Me.txtNotiz.ForeColor = System.Drawing.Color.Navy
        Me.txtNotiz.Name = "txtNotiz"
        '
        'frmNotiz
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtNotiz)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.MinimizeBox = False
        Me.Name = "frmNotiz"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.txtNotiz, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents txtNotiz As BelneNix.TextBox_DK
End Class
