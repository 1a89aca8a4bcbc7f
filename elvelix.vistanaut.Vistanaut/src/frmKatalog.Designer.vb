<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKatalog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKatalog))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.grdKataloge = New BelneNix.Grid_DK
        CType(Me.grdKataloge, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Abbrechen_X
        Me.btnCancel.UseVisualStyleBackColor = True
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
        Me.btnOK.Typ = BelneNix.StandardButton_dk.enumButtonTyp.OK
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'grdKataloge
        '
        Me.grdKataloge.AccessibleDescription = Nothing
        Me.grdKataloge.AccessibleName = Nothing
        Me.grdKataloge.AllowEditing = False
        resources.ApplyResources(Me.grdKataloge, "grdKataloge")
        Me.grdKataloge.BackColor = System.Drawing.Color.Ivory
        Me.grdKataloge.BackgroundImage = Nothing
        Me.grdKataloge.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.grdKataloge.ForeColor = System.Drawing.Color.Navy
        Me.grdKataloge.Name = "grdKataloge"
        Me.grdKataloge.Rows.DefaultSize = 23
        Me.grdKataloge.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdKataloge.StyleInfo = resources.GetString("grdKataloge.StyleInfo")
        '
        'frmKatalog
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.grdKataloge)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKatalog"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.grdKataloge, 0)
        CType(Me.grdKataloge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents grdKataloge As BelneNix.Grid_DK
End Class
