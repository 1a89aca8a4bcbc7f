<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatistik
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatistik))
        Me.Panel_DK3 = New BelneNix.Panel_DK
        Me.grdStartEnde = New BelneNix.Grid_DK
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.Panel_DK2 = New BelneNix.Panel_DK
        Me.grdStatistik = New BelneNix.Grid_DK
        Me.Label_DK11 = New BelneNix.Label_DK
        Me.rbKm = New BelneNix.RadioButton_DK
        Me.rbSM = New BelneNix.RadioButton_DK
        Me.Panel_DK3.SuspendLayout()
        CType(Me.grdStartEnde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK2.SuspendLayout()
        CType(Me.grdStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_DK3
        '
        Me.Panel_DK3.AccessibleDescription = Nothing
        Me.Panel_DK3.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel_DK3, "Panel_DK3")
        Me.Panel_DK3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK3.BackgroundImage = Nothing
        Me.Panel_DK3.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK3.BorderWidth = 2
        Me.Panel_DK3.Controls.Add(Me.grdStartEnde)
        Me.Panel_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK3.Image = Nothing
        Me.Panel_DK3.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK3.Name = "Panel_DK3"
        Me.Panel_DK3.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'grdStartEnde
        '
        Me.grdStartEnde.AccessibleDescription = Nothing
        Me.grdStartEnde.AccessibleName = Nothing
        Me.grdStartEnde.AllowEditing = False
        resources.ApplyResources(Me.grdStartEnde, "grdStartEnde")
        Me.grdStartEnde.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdStartEnde.BackgroundImage = Nothing
        Me.grdStartEnde.ForeColor = System.Drawing.Color.Navy
        Me.grdStartEnde.Name = "grdStartEnde"
        Me.grdStartEnde.Rows.Count = 5
        Me.grdStartEnde.Rows.DefaultSize = 23
        Me.grdStartEnde.StyleInfo = resources.GetString("grdStartEnde.StyleInfo")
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnCancel.UseVisualStyleBackColor = True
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
        Me.Panel_DK2.Controls.Add(Me.grdStatistik)
        Me.Panel_DK2.Controls.Add(Me.Label_DK11)
        Me.Panel_DK2.Controls.Add(Me.rbKm)
        Me.Panel_DK2.Controls.Add(Me.rbSM)
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'grdStatistik
        '
        Me.grdStatistik.AccessibleDescription = Nothing
        Me.grdStatistik.AccessibleName = Nothing
        Me.grdStatistik.AllowEditing = False
        resources.ApplyResources(Me.grdStatistik, "grdStatistik")
        Me.grdStatistik.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdStatistik.BackgroundImage = Nothing
        Me.grdStatistik.ForeColor = System.Drawing.Color.Navy
        Me.grdStatistik.Name = "grdStatistik"
        Me.grdStatistik.Rows.Count = 4
        Me.grdStatistik.Rows.DefaultSize = 23
        Me.grdStatistik.StyleInfo = resources.GetString("grdStatistik.StyleInfo")
        '
        'Label_DK11
        '
        Me.Label_DK11.AccessibleDescription = Nothing
        Me.Label_DK11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK11, "Label_DK11")
        Me.Label_DK11.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK11.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK11.Name = "Label_DK11"
        Me.Label_DK11.StandardBackColor = True
        Me.Label_DK11.StandardFont = True
        Me.Label_DK11.StandardForeColor = True
        '
        'rbKm
        '
        Me.rbKm.AccessibleDescription = Nothing
        Me.rbKm.AccessibleName = Nothing
        resources.ApplyResources(Me.rbKm, "rbKm")
        Me.rbKm.BackColor = System.Drawing.Color.Transparent
        Me.rbKm.BackgroundImage = Nothing
        Me.rbKm.ForeColor = System.Drawing.Color.Navy
        Me.rbKm.Name = "rbKm"
        Me.rbKm.TabStop = True
        Me.rbKm.UseVisualStyleBackColor = False
        '
        'rbSM
        '
        Me.rbSM.AccessibleDescription = Nothing
        Me.rbSM.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSM, "rbSM")
        Me.rbSM.BackColor = System.Drawing.Color.Transparent
        Me.rbSM.BackgroundImage = Nothing
        Me.rbSM.ForeColor = System.Drawing.Color.Navy
        Me.rbSM.Name = "rbSM"
        Me.rbSM.TabStop = True
        Me.rbSM.UseVisualStyleBackColor = False
        '
        'frmStatistik
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel_DK3)
        Me.Controls.Add(Me.Panel_DK2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatistik"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.Panel_DK2, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK3, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Panel_DK3.ResumeLayout(False)
        CType(Me.grdStartEnde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK2.ResumeLayout(False)
        Me.Panel_DK2.PerformLayout()
        CType(Me.grdStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel_DK3 As BelneNix.Panel_DK
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents Panel_DK2 As BelneNix.Panel_DK
    Friend WithEvents Label_DK11 As BelneNix.Label_DK
    Friend WithEvents rbKm As BelneNix.RadioButton_DK
    Friend WithEvents rbSM As BelneNix.RadioButton_DK
    Friend WithEvents grdStatistik As BelneNix.Grid_DK
    Friend WithEvents grdStartEnde As BelneNix.Grid_DK
End Class
