<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DK
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbHG As System.Windows.Forms.PictureBox
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents panControlBox As System.Windows.Forms.Panel
    Friend WithEvents ucBtnClose As TeamControls_V2.Button_T
    Friend WithEvents ucBtnMaximize As TeamControls_V2.Button_T
    Friend WithEvents ucBtnMinimize As TeamControls_V2.Button_T
    Friend WithEvents panTitelLeiste As TitelBar_DK
    Friend WithEvents ucNumerivalKeyb As NumericalKeyb
    Friend WithEvents panTastatur As Panel_DK

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DK))
        Me.pbHG = New System.Windows.Forms.PictureBox
        Me.pbLogo = New System.Windows.Forms.PictureBox
        Me.panTastatur = New Panel_DK
        Me.panTitelLeiste = New TitelBar_DK
        Me.panControlBox = New System.Windows.Forms.Panel
        Me.ucBtnClose = New TeamControls_V2.Button_T
        Me.ucBtnMaximize = New TeamControls_V2.Button_T
        Me.ucBtnMinimize = New TeamControls_V2.Button_T
        CType(Me.pbHG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTitelLeiste.SuspendLayout()
        Me.panControlBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbHG
        '
        Me.pbHG.BackColor = System.Drawing.Color.Transparent
        Me.pbHG.Image = Global.BelneNix.My.Resources.Resources.HG
        Me.pbHG.Location = New System.Drawing.Point(503, 214)
        Me.pbHG.Name = "pbHG"
        Me.pbHG.Size = New System.Drawing.Size(100, 50)
        Me.pbHG.TabIndex = 2
        Me.pbHG.TabStop = False
        '
        'pbLogo
        '
        Me.pbLogo.BackColor = System.Drawing.Color.Transparent
        Me.pbLogo.Image = Global.BelneNix.My.Resources.Resources.logo
        Me.pbLogo.Location = New System.Drawing.Point(12, 235)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(100, 29)
        Me.pbLogo.TabIndex = 0
        Me.pbLogo.TabStop = False
        '
        'panTastatur
        '
        Me.panTastatur.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panTastatur.AutoSize = True
        Me.panTastatur.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTastatur.BorderColor = System.Drawing.Color.Navy
        Me.panTastatur.BorderWidth = 2
        Me.panTastatur.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panTastatur.ForeColor = System.Drawing.Color.Navy
        Me.panTastatur.Image = Global.BelneNix.My.Resources.Resources.Tastatur
        Me.panTastatur.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTastatur.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTastatur.Location = New System.Drawing.Point(3, 236)
        Me.panTastatur.Name = "panTastatur"
        Me.panTastatur.Size = New System.Drawing.Size(27, 27)
        Me.panTastatur.TabIndex = 14
        Me.panTastatur.Typ = BelneNix.Panel_DK.enumTyp.enNo
        Me.panTastatur.Visible = False
        '
        'panTitelLeiste
        '
        Me.panTitelLeiste.BackColor = System.Drawing.Color.Maroon
        Me.panTitelLeiste.BorderColor = System.Drawing.Color.Navy
        Me.panTitelLeiste.Color1 = System.Drawing.Color.DarkBlue
        Me.panTitelLeiste.Color2 = System.Drawing.Color.LightSteelBlue
        Me.panTitelLeiste.Controls.Add(Me.panControlBox)
        Me.panTitelLeiste.Icon = CType(resources.GetObject("panTitelLeiste.Icon"), System.Drawing.Image)
        Me.panTitelLeiste.Location = New System.Drawing.Point(2, 2)
        Me.panTitelLeiste.Name = "panTitelLeiste"
        Me.panTitelLeiste.ShowIcon = True
        Me.panTitelLeiste.Size = New System.Drawing.Size(601, 23)
        Me.panTitelLeiste.TabIndex = 1
        Me.panTitelLeiste.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic)
        '
        'panControlBox
        '
        Me.panControlBox.BackColor = System.Drawing.Color.Transparent
        Me.panControlBox.Controls.Add(Me.ucBtnClose)
        Me.panControlBox.Controls.Add(Me.ucBtnMaximize)
        Me.panControlBox.Controls.Add(Me.ucBtnMinimize)
        Me.panControlBox.Location = New System.Drawing.Point(468, 0)
        Me.panControlBox.Name = "panControlBox"
        Me.panControlBox.Size = New System.Drawing.Size(108, 23)
        Me.panControlBox.TabIndex = 0
        '
        'ucBtnClose
        '
        Me.ucBtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucBtnClose.BackColor = System.Drawing.Color.Transparent
        Me.ucBtnClose.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Highlight
        Me.ucBtnClose.BorderColor = System.Drawing.Color.LightGray
        Me.ucBtnClose.BorderWidth3D = CType(1, Byte)
        Me.ucBtnClose.CheckButton = False
        Me.ucBtnClose.Checked = False
        Me.ucBtnClose.Color1 = System.Drawing.Color.DarkGreen
        Me.ucBtnClose.Color2 = System.Drawing.Color.LimeGreen
        Me.ucBtnClose.CornerRoundness = CType(10, Byte)
        Me.ucBtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucBtnClose.Image = Global.BelneNix.My.Resources.Resources.CloseBox
        Me.ucBtnClose.ImageChecked = Nothing
        Me.ucBtnClose.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ucBtnClose.Location = New System.Drawing.Point(80, 0)
        Me.ucBtnClose.MenuElement = False
        Me.ucBtnClose.MouseOverColor = System.Drawing.Color.Yellow
        Me.ucBtnClose.Name = "ucBtnClose"
        Me.ucBtnClose.Opacity = 100
        Me.ucBtnClose.OpacityOnChecked = 100
        Me.ucBtnClose.OpacityOnMouseMove = 100
        Me.ucBtnClose.PressButton = False
        Me.ucBtnClose.PressButtonDelayFirstEvent = True
        Me.ucBtnClose.PressButtonIntervall = 100
        Me.ucBtnClose.RadioButton = False
        Me.ucBtnClose.RadioButtonKennung = ""
        Me.ucBtnClose.Size = New System.Drawing.Size(30, 22)
        Me.ucBtnClose.StandardForeColor = True
        Me.ucBtnClose.TabIndex = 0
        Me.ucBtnClose.TabStop = False
        Me.ucBtnClose.UseVisualStyleBackColor = False
        '
        'ucBtnMaximize
        '
        Me.ucBtnMaximize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucBtnMaximize.BackColor = System.Drawing.Color.Transparent
        Me.ucBtnMaximize.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Highlight
        Me.ucBtnMaximize.BorderColor = System.Drawing.Color.LightGray
        Me.ucBtnMaximize.BorderWidth3D = CType(1, Byte)
        Me.ucBtnMaximize.CheckButton = False
        Me.ucBtnMaximize.Checked = False
        Me.ucBtnMaximize.Color1 = System.Drawing.Color.DarkGreen
        Me.ucBtnMaximize.Color2 = System.Drawing.Color.LimeGreen
        Me.ucBtnMaximize.CornerRoundness = CType(10, Byte)
        Me.ucBtnMaximize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucBtnMaximize.Image = Global.BelneNix.My.Resources.Resources.MaximizeBox
        Me.ucBtnMaximize.ImageChecked = Nothing
        Me.ucBtnMaximize.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ucBtnMaximize.Location = New System.Drawing.Point(49, 0)
        Me.ucBtnMaximize.MenuElement = False
        Me.ucBtnMaximize.MouseOverColor = System.Drawing.Color.Yellow
        Me.ucBtnMaximize.Name = "ucBtnMaximize"
        Me.ucBtnMaximize.Opacity = 100
        Me.ucBtnMaximize.OpacityOnChecked = 100
        Me.ucBtnMaximize.OpacityOnMouseMove = 100
        Me.ucBtnMaximize.PressButton = False
        Me.ucBtnMaximize.PressButtonDelayFirstEvent = True
        Me.ucBtnMaximize.PressButtonIntervall = 100
        Me.ucBtnMaximize.RadioButton = False
        Me.ucBtnMaximize.RadioButtonKennung = ""
        Me.ucBtnMaximize.Size = New System.Drawing.Size(30, 22)
        Me.ucBtnMaximize.StandardForeColor = True
        Me.ucBtnMaximize.TabIndex = 1
        Me.ucBtnMaximize.TabStop = False
        Me.ucBtnMaximize.UseVisualStyleBackColor = False
        '
        'ucBtnMinimize
        '
        Me.ucBtnMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucBtnMinimize.BackColor = System.Drawing.Color.Transparent
        Me.ucBtnMinimize.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Highlight
        Me.ucBtnMinimize.BorderColor = System.Drawing.Color.LightGray
        Me.ucBtnMinimize.BorderWidth3D = CType(1, Byte)
        Me.ucBtnMinimize.CheckButton = False
        Me.ucBtnMinimize.Checked = False
        Me.ucBtnMinimize.Color1 = System.Drawing.Color.DarkGreen
        Me.ucBtnMinimize.Color2 = System.Drawing.Color.LimeGreen
        Me.ucBtnMinimize.CornerRoundness = CType(10, Byte)
        Me.ucBtnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ucBtnMinimize.Image = Global.BelneNix.My.Resources.Resources.MinimizeBox
        Me.ucBtnMinimize.ImageChecked = Nothing
        Me.ucBtnMinimize.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ucBtnMinimize.Location = New System.Drawing.Point(18, 0)
        Me.ucBtnMinimize.MenuElement = False
        Me.ucBtnMinimize.MouseOverColor = System.Drawing.Color.Yellow
        Me.ucBtnMinimize.Name = "ucBtnMinimize"
        Me.ucBtnMinimize.Opacity = 100
        Me.ucBtnMinimize.OpacityOnChecked = 100
        Me.ucBtnMinimize.OpacityOnMouseMove = 100
        Me.ucBtnMinimize.PressButton = False
        Me.ucBtnMinimize.PressButtonDelayFirstEvent = True
        Me.ucBtnMinimize.PressButtonIntervall = 100
        Me.ucBtnMinimize.RadioButton = False
        Me.ucBtnMinimize.RadioButtonKennung = ""
        Me.ucBtnMinimize.Size = New System.Drawing.Size(30, 22)
        Me.ucBtnMinimize.StandardForeColor = True
        Me.ucBtnMinimize.TabIndex = 2
        Me.ucBtnMinimize.TabStop = False
        Me.ucBtnMinimize.UseVisualStyleBackColor = False
        '
        'Form_DK
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(604, 267)
        Me.Controls.Add(Me.panTastatur)
        Me.Controls.Add(Me.pbLogo)
        Me.Controls.Add(Me.panTitelLeiste)
        Me.Controls.Add(Me.pbHG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Form_DK"
        CType(Me.pbHG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTitelLeiste.ResumeLayout(False)
        Me.panControlBox.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
