<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPD_Liste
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPD_Liste))
        Me.btnOk = New BelneNix.StandardButton_dk
        Me.grd = New BelneNix.Grid_DK
        Me.btnAdd = New BelneNix.StandardButton_dk
        Me.btnDelete = New BelneNix.StandardButton_dk
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        Me.btnOk.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Normal
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'grd
        '
        Me.grd.AccessibleDescription = Nothing
        Me.grd.AccessibleName = Nothing
        Me.grd.AllowEditing = False
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd.BackgroundImage = Nothing
        Me.grd.ForeColor = System.Drawing.Color.Navy
        Me.grd.Name = "grd"
        Me.grd.Rows.DefaultSize = 23
        Me.grd.StyleInfo = resources.GetString("grd.StyleInfo")
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = Nothing
        Me.btnAdd.AccessibleName = Nothing
        Me.btnAdd.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.BackgroundImage = Nothing
        Me.btnAdd.BorderColor = System.Drawing.Color.LightGray
        Me.btnAdd.CheckButton = False
        Me.btnAdd.Checked = False
        Me.btnAdd.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnAdd.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAdd.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnAdd.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnAdd.CornerRoundness = 100
        Me.btnAdd.ForeColor = System.Drawing.Color.Navy
        Me.btnAdd.IlluminationAngle = 85
        Me.btnAdd.ImageChecked = Nothing
        Me.btnAdd.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAdd.InverseColors = False
        Me.btnAdd.MenuElement = False
        Me.btnAdd.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Opacity = 100
        Me.btnAdd.OpacityOnChecked = 100
        Me.btnAdd.OpacityOnMouseMove = 100
        Me.btnAdd.PressButton = False
        Me.btnAdd.PressButtonDelayFirstEvent = True
        Me.btnAdd.PressButtonIntervall = 100
        Me.btnAdd.RadioButton = False
        Me.btnAdd.RadioButtonKennung = ""
        Me.btnAdd.StandardBlendMode = True
        Me.btnAdd.StandardBorderSize = True
        Me.btnAdd.StandardBorderWidth3D = True
        Me.btnAdd.StandardCornerRoundness = True
        Me.btnAdd.StandardForeColor = True
        Me.btnAdd.StandardHeight = True
        Me.btnAdd.StandardIlluminationAngle = True
        Me.btnAdd.StandardWidth = True
        Me.btnAdd.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Add
        Me.btnAdd.UseVisualStyleBackColor = True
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
        Me.btnDelete.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Del
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'frmPD_Liste
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPD_Liste"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.btnAdd, 0)
        Me.Controls.SetChildIndex(Me.btnOk, 0)
        Me.Controls.SetChildIndex(Me.grd, 0)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As BelneNix.StandardButton_dk
    Friend WithEvents grd As BelneNix.Grid_DK
    Friend WithEvents btnAdd As BelneNix.StandardButton_dk
    Friend WithEvents btnDelete As BelneNix.StandardButton_dk
End Class
