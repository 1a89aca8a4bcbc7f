<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegisterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegisterForm))
        Me.lblHardwareSchl = New System.Windows.Forms.Label
        Me.lblBenutzerinformationen = New System.Windows.Forms.Label
        Me.txtHardwareKey = New System.Windows.Forms.TextBox
        Me.userDataTextBox = New System.Windows.Forms.TextBox
        Me.licenceStringTextBox = New System.Windows.Forms.TextBox
        Me.lblSchluessel = New System.Windows.Forms.Label
        Me.licenseeTextBox = New System.Windows.Forms.TextBox
        Me.lblbRegistriertFuer = New System.Windows.Forms.Label
        Me.statusLabel = New System.Windows.Forms.Label
        Me.emailLabel = New System.Windows.Forms.Label
        Me.infoLabel1 = New System.Windows.Forms.Label
        Me.loadLicenceFileButton = New BelneNix.Button_DK
        Me.registerButton = New BelneNix.Button_DK
        Me.cancelBtn = New BelneNix.Button_DK
        Me.SuspendLayout()
        '
        'lblHardwareSchl
        '
        Me.lblHardwareSchl.AccessibleDescription = Nothing
        Me.lblHardwareSchl.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHardwareSchl, "lblHardwareSchl")
        Me.lblHardwareSchl.BackColor = System.Drawing.Color.Transparent
        Me.lblHardwareSchl.Name = "lblHardwareSchl"
        '
        'lblBenutzerinformationen
        '
        Me.lblBenutzerinformationen.AccessibleDescription = Nothing
        Me.lblBenutzerinformationen.AccessibleName = Nothing
        resources.ApplyResources(Me.lblBenutzerinformationen, "lblBenutzerinformationen")
        Me.lblBenutzerinformationen.BackColor = System.Drawing.Color.Transparent
        Me.lblBenutzerinformationen.Name = "lblBenutzerinformationen"
        '
        'txtHardwareKey
        '
        Me.txtHardwareKey.AccessibleDescription = Nothing
        Me.txtHardwareKey.AccessibleName = Nothing
        resources.ApplyResources(Me.txtHardwareKey, "txtHardwareKey")
        Me.txtHardwareKey.BackColor = System.Drawing.SystemColors.Control
        Me.txtHardwareKey.BackgroundImage = Nothing
        Me.txtHardwareKey.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtHardwareKey.Name = "txtHardwareKey"
        Me.txtHardwareKey.ReadOnly = True
        '
        'userDataTextBox
        '
        Me.userDataTextBox.AccessibleDescription = Nothing
        Me.userDataTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.userDataTextBox, "userDataTextBox")
        Me.userDataTextBox.BackgroundImage = Nothing
        Me.userDataTextBox.Name = "userDataTextBox"
        Me.userDataTextBox.ReadOnly = True
        '
        'licenceStringTextBox
        '
        Me.licenceStringTextBox.AccessibleDescription = Nothing
        Me.licenceStringTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.licenceStringTextBox, "licenceStringTextBox")
        Me.licenceStringTextBox.BackgroundImage = Nothing
        Me.licenceStringTextBox.Name = "licenceStringTextBox"
        '
        'lblSchluessel
        '
        Me.lblSchluessel.AccessibleDescription = Nothing
        Me.lblSchluessel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSchluessel, "lblSchluessel")
        Me.lblSchluessel.BackColor = System.Drawing.Color.Transparent
        Me.lblSchluessel.Name = "lblSchluessel"
        '
        'licenseeTextBox
        '
        Me.licenseeTextBox.AccessibleDescription = Nothing
        Me.licenseeTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.licenseeTextBox, "licenseeTextBox")
        Me.licenseeTextBox.BackgroundImage = Nothing
        Me.licenseeTextBox.Name = "licenseeTextBox"
        '
        'lblbRegistriertFuer
        '
        Me.lblbRegistriertFuer.AccessibleDescription = Nothing
        Me.lblbRegistriertFuer.AccessibleName = Nothing
        resources.ApplyResources(Me.lblbRegistriertFuer, "lblbRegistriertFuer")
        Me.lblbRegistriertFuer.BackColor = System.Drawing.Color.Transparent
        Me.lblbRegistriertFuer.Name = "lblbRegistriertFuer"
        '
        'statusLabel
        '
        Me.statusLabel.AccessibleDescription = Nothing
        Me.statusLabel.AccessibleName = Nothing
        resources.ApplyResources(Me.statusLabel, "statusLabel")
        Me.statusLabel.Name = "statusLabel"
        '
        'emailLabel
        '
        Me.emailLabel.AccessibleDescription = Nothing
        Me.emailLabel.AccessibleName = Nothing
        resources.ApplyResources(Me.emailLabel, "emailLabel")
        Me.emailLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.emailLabel.Name = "emailLabel"
        '
        'infoLabel1
        '
        Me.infoLabel1.AccessibleDescription = Nothing
        Me.infoLabel1.AccessibleName = Nothing
        resources.ApplyResources(Me.infoLabel1, "infoLabel1")
        Me.infoLabel1.Name = "infoLabel1"
        '
        'loadLicenceFileButton
        '
        Me.loadLicenceFileButton.AccessibleDescription = Nothing
        Me.loadLicenceFileButton.AccessibleName = Nothing
        Me.loadLicenceFileButton.AlwaysDisabled = False
        resources.ApplyResources(Me.loadLicenceFileButton, "loadLicenceFileButton")
        Me.loadLicenceFileButton.BackgroundImage = Nothing
        Me.loadLicenceFileButton.BorderColor = System.Drawing.Color.LightGray
        Me.loadLicenceFileButton.CheckButton = False
        Me.loadLicenceFileButton.Checked = False
        Me.loadLicenceFileButton.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.loadLicenceFileButton.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.loadLicenceFileButton.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.loadLicenceFileButton.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.loadLicenceFileButton.CornerRoundness = 100
        Me.loadLicenceFileButton.ForeColor = System.Drawing.Color.Navy
        Me.loadLicenceFileButton.IlluminationAngle = 85
        Me.loadLicenceFileButton.Image = Nothing
        Me.loadLicenceFileButton.ImageChecked = Nothing
        Me.loadLicenceFileButton.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.loadLicenceFileButton.InverseColors = False
        Me.loadLicenceFileButton.MenuElement = False
        Me.loadLicenceFileButton.MouseOverColor = System.Drawing.Color.Yellow
        Me.loadLicenceFileButton.Name = "loadLicenceFileButton"
        Me.loadLicenceFileButton.Opacity = 100
        Me.loadLicenceFileButton.OpacityOnChecked = 100
        Me.loadLicenceFileButton.OpacityOnMouseMove = 100
        Me.loadLicenceFileButton.PressButton = False
        Me.loadLicenceFileButton.PressButtonDelayFirstEvent = True
        Me.loadLicenceFileButton.PressButtonIntervall = 100
        Me.loadLicenceFileButton.RadioButton = False
        Me.loadLicenceFileButton.RadioButtonKennung = ""
        Me.loadLicenceFileButton.StandardBlendMode = True
        Me.loadLicenceFileButton.StandardBorderSize = True
        Me.loadLicenceFileButton.StandardBorderWidth3D = True
        Me.loadLicenceFileButton.StandardCornerRoundness = True
        Me.loadLicenceFileButton.StandardForeColor = True
        Me.loadLicenceFileButton.StandardIlluminationAngle = True
        Me.loadLicenceFileButton.UseVisualStyleBackColor = True
        '
        'registerButton
        '
        Me.registerButton.AccessibleDescription = Nothing
        Me.registerButton.AccessibleName = Nothing
        Me.registerButton.AlwaysDisabled = False
        resources.ApplyResources(Me.registerButton, "registerButton")
        Me.registerButton.BackgroundImage = Nothing
        Me.registerButton.BorderColor = System.Drawing.Color.LightGray
        Me.registerButton.CheckButton = False
        Me.registerButton.Checked = False
        Me.registerButton.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.registerButton.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.registerButton.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.registerButton.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.registerButton.CornerRoundness = 100
        Me.registerButton.ForeColor = System.Drawing.Color.Navy
        Me.registerButton.IlluminationAngle = 85
        Me.registerButton.Image = Nothing
        Me.registerButton.ImageChecked = Nothing
        Me.registerButton.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.registerButton.InverseColors = False
        Me.registerButton.MenuElement = False
        Me.registerButton.MouseOverColor = System.Drawing.Color.Yellow
        Me.registerButton.Name = "registerButton"
        Me.registerButton.Opacity = 100
        Me.registerButton.OpacityOnChecked = 100
        Me.registerButton.OpacityOnMouseMove = 100
        Me.registerButton.PressButton = False
        Me.registerButton.PressButtonDelayFirstEvent = True
        Me.registerButton.PressButtonIntervall = 100
        Me.registerButton.RadioButton = False
        Me.registerButton.RadioButtonKennung = ""
        Me.registerButton.StandardBlendMode = True
        Me.registerButton.StandardBorderSize = True
        Me.registerButton.StandardBorderWidth3D = True
        Me.registerButton.StandardCornerRoundness = True
        Me.registerButton.StandardForeColor = True
        Me.registerButton.StandardIlluminationAngle = True
        Me.registerButton.UseVisualStyleBackColor = True
        '
        'cancelBtn
        '
        Me.cancelBtn.AccessibleDescription = Nothing
        Me.cancelBtn.AccessibleName = Nothing
        Me.cancelBtn.AlwaysDisabled = False
        resources.ApplyResources(Me.cancelBtn, "cancelBtn")
        Me.cancelBtn.BackgroundImage = Nothing
        Me.cancelBtn.BorderColor = System.Drawing.Color.LightGray
        Me.cancelBtn.CheckButton = False
        Me.cancelBtn.Checked = False
        Me.cancelBtn.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.cancelBtn.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.cancelBtn.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.cancelBtn.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.cancelBtn.CornerRoundness = 100
        Me.cancelBtn.ForeColor = System.Drawing.Color.Navy
        Me.cancelBtn.IlluminationAngle = 85
        Me.cancelBtn.Image = Nothing
        Me.cancelBtn.ImageChecked = Nothing
        Me.cancelBtn.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.cancelBtn.InverseColors = False
        Me.cancelBtn.MenuElement = False
        Me.cancelBtn.MouseOverColor = System.Drawing.Color.Yellow
        Me.cancelBtn.Name = "cancelBtn"
        Me.cancelBtn.Opacity = 100
        Me.cancelBtn.OpacityOnChecked = 100
        Me.cancelBtn.OpacityOnMouseMove = 100
        Me.cancelBtn.PressButton = False
        Me.cancelBtn.PressButtonDelayFirstEvent = True
        Me.cancelBtn.PressButtonIntervall = 100
        Me.cancelBtn.RadioButton = False
        Me.cancelBtn.RadioButtonKennung = ""
        Me.cancelBtn.StandardBlendMode = True
        Me.cancelBtn.StandardBorderSize = True
        Me.cancelBtn.StandardBorderWidth3D = True
        Me.cancelBtn.StandardCornerRoundness = True
        Me.cancelBtn.StandardForeColor = True
        Me.cancelBtn.StandardIlluminationAngle = True
        Me.cancelBtn.UseVisualStyleBackColor = True
        '
        'RegisterForm
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.loadLicenceFileButton)
        Me.Controls.Add(Me.statusLabel)
        Me.Controls.Add(Me.cancelBtn)
        Me.Controls.Add(Me.registerButton)
        Me.Controls.Add(Me.userDataTextBox)
        Me.Controls.Add(Me.txtHardwareKey)
        Me.Controls.Add(Me.lblSchluessel)
        Me.Controls.Add(Me.licenceStringTextBox)
        Me.Controls.Add(Me.lblHardwareSchl)
        Me.Controls.Add(Me.lblBenutzerinformationen)
        Me.Controls.Add(Me.licenseeTextBox)
        Me.Controls.Add(Me.emailLabel)
        Me.Controls.Add(Me.lblbRegistriertFuer)
        Me.Controls.Add(Me.infoLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RegisterForm"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.infoLabel1, 0)
        Me.Controls.SetChildIndex(Me.lblbRegistriertFuer, 0)
        Me.Controls.SetChildIndex(Me.emailLabel, 0)
        Me.Controls.SetChildIndex(Me.licenseeTextBox, 0)
        Me.Controls.SetChildIndex(Me.lblBenutzerinformationen, 0)
        Me.Controls.SetChildIndex(Me.lblHardwareSchl, 0)
        Me.Controls.SetChildIndex(Me.licenceStringTextBox, 0)
        Me.Controls.SetChildIndex(Me.lblSchluessel, 0)
        Me.Controls.SetChildIndex(Me.txtHardwareKey, 0)
        Me.Controls.SetChildIndex(Me.userDataTextBox, 0)
        Me.Controls.SetChildIndex(Me.registerButton, 0)
        Me.Controls.SetChildIndex(Me.cancelBtn, 0)
        Me.Controls.SetChildIndex(Me.statusLabel, 0)
        Me.Controls.SetChildIndex(Me.loadLicenceFileButton, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHardwareSchl As System.Windows.Forms.Label
    Friend WithEvents lblBenutzerinformationen As System.Windows.Forms.Label
    Friend WithEvents txtHardwareKey As System.Windows.Forms.TextBox
    Friend WithEvents userDataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents licenceStringTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lblSchluessel As System.Windows.Forms.Label
    Friend WithEvents licenseeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lblbRegistriertFuer As System.Windows.Forms.Label
    Friend WithEvents statusLabel As System.Windows.Forms.Label
    Friend WithEvents emailLabel As System.Windows.Forms.Label
    Friend WithEvents infoLabel1 As System.Windows.Forms.Label
    Friend WithEvents loadLicenceFileButton As BelneNix.Button_DK
    Friend WithEvents registerButton As BelneNix.Button_DK
    Friend WithEvents cancelBtn As BelneNix.Button_DK
End Class
