<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRWK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRWK))
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.panKoppelNav = New BelneNix.Panel_DK
        Me.lblKueG_Einh = New BelneNix.Label_DK
        Me.lblKueG = New BelneNix.Label_DK
        Me.nudRWK = New BelneNix.NumericUpDown_DK
        Me.panKoppelNav.SuspendLayout()
        CType(Me.nudRWK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnOK.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Resume
        Me.btnOK.UseVisualStyleBackColor = True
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Cancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'panKoppelNav
        '
        Me.panKoppelNav.AccessibleDescription = Nothing
        Me.panKoppelNav.AccessibleName = Nothing
        resources.ApplyResources(Me.panKoppelNav, "panKoppelNav")
        Me.panKoppelNav.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panKoppelNav.BackgroundImage = Nothing
        Me.panKoppelNav.BorderColor = System.Drawing.Color.Navy
        Me.panKoppelNav.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKoppelNav.BorderWidth = 2
        Me.panKoppelNav.Controls.Add(Me.lblKueG_Einh)
        Me.panKoppelNav.Controls.Add(Me.lblKueG)
        Me.panKoppelNav.Controls.Add(Me.nudRWK)
        Me.panKoppelNav.ForeColor = System.Drawing.Color.Navy
        Me.panKoppelNav.Image = Nothing
        Me.panKoppelNav.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKoppelNav.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKoppelNav.Name = "panKoppelNav"
        Me.panKoppelNav.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'lblKueG_Einh
        '
        Me.lblKueG_Einh.AccessibleDescription = Nothing
        Me.lblKueG_Einh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKueG_Einh, "lblKueG_Einh")
        Me.lblKueG_Einh.BackColor = System.Drawing.Color.Transparent
        Me.lblKueG_Einh.ForeColor = System.Drawing.Color.Navy
        Me.lblKueG_Einh.Name = "lblKueG_Einh"
        Me.lblKueG_Einh.StandardBackColor = True
        Me.lblKueG_Einh.StandardFont = True
        Me.lblKueG_Einh.StandardForeColor = True
        '
        'lblKueG
        '
        Me.lblKueG.AccessibleDescription = Nothing
        Me.lblKueG.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKueG, "lblKueG")
        Me.lblKueG.BackColor = System.Drawing.Color.Transparent
        Me.lblKueG.ForeColor = System.Drawing.Color.Navy
        Me.lblKueG.Name = "lblKueG"
        Me.lblKueG.StandardBackColor = True
        Me.lblKueG.StandardFont = True
        Me.lblKueG.StandardForeColor = True
        '
        'nudRWK
        '
        Me.nudRWK.AccessibleDescription = Nothing
        Me.nudRWK.AccessibleName = Nothing
        resources.ApplyResources(Me.nudRWK, "nudRWK")
        Me.nudRWK.BackColor = System.Drawing.Color.Ivory
        Me.nudRWK.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudRWK.DecimalPlaces = 1
        Me.nudRWK.ForeColor = System.Drawing.Color.Navy
        Me.nudRWK.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudRWK.Minimum = New Decimal(New Integer() {1, 0, 0, -2147418112})
        Me.nudRWK.Name = "nudRWK"
        '
        'frmRWK
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.panKoppelNav)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRWK"
        Me.NumericalKeyb = True
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.panKoppelNav, 0)
        Me.panKoppelNav.ResumeLayout(False)
        Me.panKoppelNav.PerformLayout()
        CType(Me.nudRWK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents panKoppelNav As BelneNix.Panel_DK
    Friend WithEvents lblKueG_Einh As BelneNix.Label_DK
    Friend WithEvents lblKueG As BelneNix.Label_DK
    Friend WithEvents nudRWK As BelneNix.NumericUpDown_DK
End Class
