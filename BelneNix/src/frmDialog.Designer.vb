<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDialog
    Inherits Form_DK

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDialog))
        Me.Button3 = New BelneNix.Button_DK()
        Me.Button1 = New BelneNix.Button_DK()
        Me.PanelButton = New System.Windows.Forms.Panel()
        Me.Button2 = New BelneNix.Button_DK()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.picMeldung = New System.Windows.Forms.PictureBox()
        Me.PanelButton.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMeldung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.BorderColor = System.Drawing.Color.LightGray
        Me.Button3.CausesValidation = False
        Me.Button3.CheckButton = False
        Me.Button3.Checked = False
        Me.Button3.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Button3.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Button3.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Button3.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Button3.CornerRoundness = 100
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.IlluminationAngle = 85
        Me.Button3.Image = Nothing
        Me.Button3.ImageChecked = Nothing
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Button3.Location = New System.Drawing.Point(284, 0)
        Me.Button3.MouseOverColor = System.Drawing.Color.Yellow
        Me.Button3.Name = "Button3"
        Me.Button3.Opacity = 100
        Me.Button3.OpacityOnChecked = 100
        Me.Button3.OpacityOnMouseMove = 100
        Me.Button3.PressButton = False
        Me.Button3.PressButtonIntervall = 100
        Me.Button3.Size = New System.Drawing.Size(136, 36)
        Me.Button3.StandardForeColor = True
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button1
        '
        Me.Button1.BorderColor = System.Drawing.Color.LightGray
        Me.Button1.CheckButton = False
        Me.Button1.Checked = False
        Me.Button1.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Button1.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Button1.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Button1.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Button1.CornerRoundness = 100
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.IlluminationAngle = 85
        Me.Button1.Image = Nothing
        Me.Button1.ImageChecked = Nothing
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.MouseOverColor = System.Drawing.Color.Yellow
        Me.Button1.Name = "Button1"
        Me.Button1.Opacity = 100
        Me.Button1.OpacityOnChecked = 100
        Me.Button1.OpacityOnMouseMove = 100
        Me.Button1.PressButton = False
        Me.Button1.PressButtonIntervall = 100
        Me.Button1.Size = New System.Drawing.Size(136, 36)
        Me.Button1.StandardForeColor = True
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'PanelButton
        '
        Me.PanelButton.BackColor = System.Drawing.Color.Transparent
        Me.PanelButton.Controls.Add(Me.Button1)
        Me.PanelButton.Controls.Add(Me.Button2)
        Me.PanelButton.Controls.Add(Me.Button3)
        Me.PanelButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButton.Location = New System.Drawing.Point(0, 82)
        Me.PanelButton.Name = "PanelButton"
        Me.PanelButton.Size = New System.Drawing.Size(600, 44)
        Me.PanelButton.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.BorderColor = System.Drawing.Color.LightGray
        Me.Button2.CheckButton = False
        Me.Button2.Checked = False
        Me.Button2.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Button2.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Button2.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Button2.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Button2.CornerRoundness = 100
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.IlluminationAngle = 85
        Me.Button2.Image = Nothing
        Me.Button2.ImageChecked = Nothing
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Button2.Location = New System.Drawing.Point(142, 0)
        Me.Button2.MouseOverColor = System.Drawing.Color.Yellow
        Me.Button2.Name = "Button2"
        Me.Button2.Opacity = 100
        Me.Button2.OpacityOnChecked = 100
        Me.Button2.OpacityOnMouseMove = 100
        Me.Button2.PressButton = False
        Me.Button2.PressButtonIntervall = 100
        Me.Button2.Size = New System.Drawing.Size(136, 36)
        Me.Button2.StandardForeColor = True
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(23, 35)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(36, 36)
        Me.picIcon.TabIndex = 14
        Me.picIcon.TabStop = False
        '
        'picMeldung
        '
        Me.picMeldung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMeldung.BackColor = System.Drawing.Color.Transparent
        Me.picMeldung.Location = New System.Drawing.Point(78, 34)
        Me.picMeldung.Name = "picMeldung"
        Me.picMeldung.Size = New System.Drawing.Size(510, 46)
        Me.picMeldung.TabIndex = 15
        Me.picMeldung.TabStop = False
        '
        'frmDialog
        '
        Me.ClientSize = New System.Drawing.Size(600, 126)
        Me.Controls.Add(Me.picMeldung)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.PanelButton)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(600, 500)
        Me.MinimumSize = New System.Drawing.Size(440, 126)
        Me.Name = "frmDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.PanelButton, 0)
        Me.Controls.SetChildIndex(Me.picIcon, 0)
        Me.Controls.SetChildIndex(Me.picMeldung, 0)
        Me.PanelButton.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMeldung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button3 As BelneNix.Button_DK
    Friend WithEvents Button1 As BelneNix.Button_DK
    Friend WithEvents PanelButton As System.Windows.Forms.Panel
    Friend WithEvents Button2 As BelneNix.Button_DK
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents picMeldung As System.Windows.Forms.PictureBox
End Class
