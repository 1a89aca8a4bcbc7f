<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucKurspilot_Ansteuerung
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucKurspilot_Ansteuerung))
        Me.panScalaSKK = New BelneNix.PanelMenu_DK()
        Me.chkAutopilot = New BelneNix.CheckBox_DK()
        Me.Label_DK18 = New BelneNix.Label_DK()
        Me.lblSKK = New BelneNix.Label_DK()
        Me.panAblage = New BelneNix.PanelMenu_DK()
        Me.panAblageBild = New BelneNix.PanelMenu_DK()
        Me.lblAblageMax = New BelneNix.Label_DK()
        Me.lblSB = New BelneNix.Label_DK()
        Me.lblAblageMin = New BelneNix.Label_DK()
        Me.lblAblage = New BelneNix.Label_DK()
        Me.lblBB = New BelneNix.Label_DK()
        Me.panSoll = New BelneNix.PanelMenu_DK()
        Me.Label_DK9 = New BelneNix.Label_DK()
        Me.Label_DK10 = New BelneNix.Label_DK()
        Me.Label_DK14 = New BelneNix.Label_DK()
        Me.lblDTK = New BelneNix.Label_DK()
        Me.lblBRG = New BelneNix.Label_DK()
        Me.lblVMG = New BelneNix.Label_DK()
        Me.panScalaSKK.SuspendLayout()
        Me.panAblage.SuspendLayout()
        Me.panSoll.SuspendLayout()
        Me.SuspendLayout()
        '
        'panScalaSKK
        '
        Me.panScalaSKK.AccessibleDescription = Nothing
        Me.panScalaSKK.AccessibleName = Nothing
        resources.ApplyResources(Me.panScalaSKK, "panScalaSKK")
        Me.panScalaSKK.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panScalaSKK.BackgroundImage = Nothing
        Me.panScalaSKK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panScalaSKK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panScalaSKK.BorderWidth = 3
        Me.panScalaSKK.Controls.Add(Me.chkAutopilot)
        Me.panScalaSKK.Controls.Add(Me.Label_DK18)
        Me.panScalaSKK.Controls.Add(Me.lblSKK)
        Me.panScalaSKK.Controls.Add(Me.panAblage)
        Me.panScalaSKK.Font = Nothing
        Me.panScalaSKK.Image = Nothing
        Me.panScalaSKK.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panScalaSKK.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panScalaSKK.Name = "panScalaSKK"
        Me.panScalaSKK.Typ = BelneNix.PanelMenu_DK.enumTyp.NoHeader
        '
        'chkAutopilot
        '
        Me.chkAutopilot.AccessibleDescription = Nothing
        Me.chkAutopilot.AccessibleName = Nothing
        resources.ApplyResources(Me.chkAutopilot, "chkAutopilot")
        Me.chkAutopilot.BackColor = System.Drawing.Color.Transparent
        Me.chkAutopilot.BackgroundImage = Nothing
        Me.chkAutopilot.ForeColor = System.Drawing.Color.Navy
        Me.chkAutopilot.Name = "chkAutopilot"
        Me.chkAutopilot.UseVisualStyleBackColor = False
        '
        'Label_DK18
        '
        Me.Label_DK18.AccessibleDescription = Nothing
        Me.Label_DK18.AccessibleName = Nothing
        Me.Label_DK18.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK18, "Label_DK18")
        Me.Label_DK18.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK18.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK18.Name = "Label_DK18"
        Me.Label_DK18.StandardBackColor = True
        Me.Label_DK18.StandardFont = False
        Me.Label_DK18.StandardForeColor = True
        '
        'lblSKK
        '
        Me.lblSKK.AccessibleDescription = Nothing
        Me.lblSKK.AccessibleName = Nothing
        Me.lblSKK.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblSKK, "lblSKK")
        Me.lblSKK.BackColor = System.Drawing.Color.Transparent
        Me.lblSKK.ForeColor = System.Drawing.Color.Navy
        Me.lblSKK.Name = "lblSKK"
        Me.lblSKK.StandardBackColor = True
        Me.lblSKK.StandardFont = False
        Me.lblSKK.StandardForeColor = True
        '
        'panAblage
        '
        Me.panAblage.AccessibleDescription = Nothing
        Me.panAblage.AccessibleName = Nothing
        resources.ApplyResources(Me.panAblage, "panAblage")
        Me.panAblage.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panAblage.BackgroundImage = Nothing
        Me.panAblage.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panAblage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAblage.BorderWidth = 3
        Me.panAblage.Controls.Add(Me.panAblageBild)
        Me.panAblage.Controls.Add(Me.lblAblageMax)
        Me.panAblage.Controls.Add(Me.lblSB)
        Me.panAblage.Controls.Add(Me.lblAblageMin)
        Me.panAblage.Controls.Add(Me.lblAblage)
        Me.panAblage.Controls.Add(Me.lblBB)
        Me.panAblage.Font = Nothing
        Me.panAblage.Image = Nothing
        Me.panAblage.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panAblage.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panAblage.Name = "panAblage"
        Me.panAblage.Typ = BelneNix.PanelMenu_DK.enumTyp.NoHeader
        '
        'panAblageBild
        '
        Me.panAblageBild.AccessibleDescription = Nothing
        Me.panAblageBild.AccessibleName = Nothing
        resources.ApplyResources(Me.panAblageBild, "panAblageBild")
        Me.panAblageBild.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panAblageBild.BackgroundImage = Nothing
        Me.panAblageBild.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panAblageBild.BorderWidth = 3
        Me.panAblageBild.Font = Nothing
        Me.panAblageBild.Image = My.Resources.Resources.ablage
        Me.panAblageBild.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panAblageBild.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.panAblageBild.Name = "panAblageBild"
        Me.panAblageBild.Typ = BelneNix.PanelMenu_DK.enumTyp.NoHeader
        '
        'lblAblageMax
        '
        Me.lblAblageMax.AccessibleDescription = Nothing
        Me.lblAblageMax.AccessibleName = Nothing
        Me.lblAblageMax.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblAblageMax, "lblAblageMax")
        Me.lblAblageMax.BackColor = System.Drawing.Color.Transparent
        Me.lblAblageMax.ForeColor = System.Drawing.Color.Navy
        Me.lblAblageMax.Name = "lblAblageMax"
        Me.lblAblageMax.StandardBackColor = True
        Me.lblAblageMax.StandardFont = True
        Me.lblAblageMax.StandardForeColor = True
        '
        'lblSB
        '
        Me.lblSB.AccessibleDescription = Nothing
        Me.lblSB.AccessibleName = Nothing
        Me.lblSB.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblSB, "lblSB")
        Me.lblSB.BackColor = System.Drawing.Color.Transparent
        Me.lblSB.ForeColor = System.Drawing.Color.Navy
        Me.lblSB.Name = "lblSB"
        Me.lblSB.StandardBackColor = True
        Me.lblSB.StandardFont = True
        Me.lblSB.StandardForeColor = True
        '
        'lblAblageMin
        '
        Me.lblAblageMin.AccessibleDescription = Nothing
        Me.lblAblageMin.AccessibleName = Nothing
        Me.lblAblageMin.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblAblageMin, "lblAblageMin")
        Me.lblAblageMin.BackColor = System.Drawing.Color.Transparent
        Me.lblAblageMin.ForeColor = System.Drawing.Color.Navy
        Me.lblAblageMin.Name = "lblAblageMin"
        Me.lblAblageMin.StandardBackColor = True
        Me.lblAblageMin.StandardFont = True
        Me.lblAblageMin.StandardForeColor = True
        '
        'lblAblage
        '
        Me.lblAblage.AccessibleDescription = Nothing
        Me.lblAblage.AccessibleName = Nothing
        Me.lblAblage.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblAblage, "lblAblage")
        Me.lblAblage.BackColor = System.Drawing.Color.Transparent
        Me.lblAblage.ForeColor = System.Drawing.Color.Navy
        Me.lblAblage.Name = "lblAblage"
        Me.lblAblage.StandardBackColor = True
        Me.lblAblage.StandardFont = True
        Me.lblAblage.StandardForeColor = True
        '
        'lblBB
        '
        Me.lblBB.AccessibleDescription = Nothing
        Me.lblBB.AccessibleName = Nothing
        Me.lblBB.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblBB, "lblBB")
        Me.lblBB.BackColor = System.Drawing.Color.Transparent
        Me.lblBB.ForeColor = System.Drawing.Color.Navy
        Me.lblBB.Name = "lblBB"
        Me.lblBB.StandardBackColor = True
        Me.lblBB.StandardFont = True
        Me.lblBB.StandardForeColor = True
        '
        'panSoll
        '
        Me.panSoll.AccessibleDescription = Nothing
        Me.panSoll.AccessibleName = Nothing
        resources.ApplyResources(Me.panSoll, "panSoll")
        Me.panSoll.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panSoll.BackgroundImage = Nothing
        Me.panSoll.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panSoll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSoll.BorderWidth = 3
        Me.panSoll.Controls.Add(Me.Label_DK9)
        Me.panSoll.Controls.Add(Me.Label_DK10)
        Me.panSoll.Controls.Add(Me.Label_DK14)
        Me.panSoll.Controls.Add(Me.lblDTK)
        Me.panSoll.Controls.Add(Me.lblBRG)
        Me.panSoll.Controls.Add(Me.lblVMG)
        Me.panSoll.Font = Nothing
        Me.panSoll.Image = Nothing
        Me.panSoll.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panSoll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panSoll.Name = "panSoll"
        Me.panSoll.Typ = BelneNix.PanelMenu_DK.enumTyp.NoHeader
        '
        'Label_DK9
        '
        Me.Label_DK9.AccessibleDescription = Nothing
        Me.Label_DK9.AccessibleName = Nothing
        Me.Label_DK9.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK9, "Label_DK9")
        Me.Label_DK9.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK9.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK9.Name = "Label_DK9"
        Me.Label_DK9.StandardBackColor = True
        Me.Label_DK9.StandardFont = True
        Me.Label_DK9.StandardForeColor = True
        '
        'Label_DK10
        '
        Me.Label_DK10.AccessibleDescription = Nothing
        Me.Label_DK10.AccessibleName = Nothing
        Me.Label_DK10.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK10, "Label_DK10")
        Me.Label_DK10.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK10.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK10.Name = "Label_DK10"
        Me.Label_DK10.StandardBackColor = True
        Me.Label_DK10.StandardFont = True
        Me.Label_DK10.StandardForeColor = True
        '
        'Label_DK14
        '
        Me.Label_DK14.AccessibleDescription = Nothing
        Me.Label_DK14.AccessibleName = Nothing
        Me.Label_DK14.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK14, "Label_DK14")
        Me.Label_DK14.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK14.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK14.Name = "Label_DK14"
        Me.Label_DK14.StandardBackColor = True
        Me.Label_DK14.StandardFont = True
        Me.Label_DK14.StandardForeColor = True
        '
        'lblDTK
        '
        Me.lblDTK.AccessibleDescription = Nothing
        Me.lblDTK.AccessibleName = Nothing
        Me.lblDTK.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblDTK, "lblDTK")
        Me.lblDTK.BackColor = System.Drawing.Color.Transparent
        Me.lblDTK.ForeColor = System.Drawing.Color.Navy
        Me.lblDTK.Name = "lblDTK"
        Me.lblDTK.StandardBackColor = True
        Me.lblDTK.StandardFont = True
        Me.lblDTK.StandardForeColor = True
        '
        'lblBRG
        '
        Me.lblBRG.AccessibleDescription = Nothing
        Me.lblBRG.AccessibleName = Nothing
        Me.lblBRG.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblBRG, "lblBRG")
        Me.lblBRG.BackColor = System.Drawing.Color.Transparent
        Me.lblBRG.ForeColor = System.Drawing.Color.Navy
        Me.lblBRG.Name = "lblBRG"
        Me.lblBRG.StandardBackColor = True
        Me.lblBRG.StandardFont = True
        Me.lblBRG.StandardForeColor = True
        '
        'lblVMG
        '
        Me.lblVMG.AccessibleDescription = Nothing
        Me.lblVMG.AccessibleName = Nothing
        Me.lblVMG.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblVMG, "lblVMG")
        Me.lblVMG.BackColor = System.Drawing.Color.Transparent
        Me.lblVMG.ForeColor = System.Drawing.Color.Navy
        Me.lblVMG.Name = "lblVMG"
        Me.lblVMG.StandardBackColor = True
        Me.lblVMG.StandardFont = True
        Me.lblVMG.StandardForeColor = True
        '
        'ucKurspilot_Ansteuerung
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.panScalaSKK)
        Me.Controls.Add(Me.panSoll)
        Me.Font = Nothing
        Me.Name = "ucKurspilot_Ansteuerung"
        Me.panScalaSKK.ResumeLayout(False)
        Me.panScalaSKK.PerformLayout()
        Me.panAblage.ResumeLayout(False)
        Me.panSoll.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panScalaSKK As BelneNix.PanelMenu_DK
    Friend WithEvents panAblage As BelneNix.PanelMenu_DK
    Friend WithEvents panAblageBild As BelneNix.PanelMenu_DK
    Friend WithEvents lblAblageMax As BelneNix.Label_DK
    Friend WithEvents lblSB As BelneNix.Label_DK
    Friend WithEvents lblAblageMin As BelneNix.Label_DK
    Friend WithEvents lblAblage As BelneNix.Label_DK
    Friend WithEvents lblBB As BelneNix.Label_DK
    Friend WithEvents lblSKK As BelneNix.Label_DK
    Friend WithEvents Label_DK18 As BelneNix.Label_DK
    Friend WithEvents panSoll As BelneNix.PanelMenu_DK
    Friend WithEvents Label_DK9 As BelneNix.Label_DK
    Friend WithEvents Label_DK10 As BelneNix.Label_DK
    Friend WithEvents Label_DK14 As BelneNix.Label_DK
    Friend WithEvents lblDTK As BelneNix.Label_DK
    Friend WithEvents lblBRG As BelneNix.Label_DK
    Friend WithEvents lblVMG As BelneNix.Label_DK
    Friend WithEvents chkAutopilot As BelneNix.CheckBox_DK

End Class
