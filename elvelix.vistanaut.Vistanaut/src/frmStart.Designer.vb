<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.lblVistanaut = New BelneNix.Label_DK
        Me.tmrInit = New System.Windows.Forms.Timer(Me.components)
        Me.btnRegistrierung = New BelneNix.Button_DK
        Me.btnDemo = New BelneNix.Button_DK
        Me.lblDemoInfo = New BelneNix.Label_DK
        Me.panTeam = New BelneNix.Panel_DK
        Me.lblTeam = New BelneNix.Label_DK
        Me.lblDK = New BelneNix.Label_DK
        Me.panDK = New BelneNix.Panel_DK
        Me.btnEnde = New BelneNix.Button_DK
        Me.SuspendLayout()
        '
        'lblVistanaut
        '
        Me.lblVistanaut.AccessibleDescription = Nothing
        Me.lblVistanaut.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVistanaut, "lblVistanaut")
        Me.lblVistanaut.BackColor = System.Drawing.Color.Transparent
        Me.lblVistanaut.ForeColor = System.Drawing.Color.Navy
        Me.lblVistanaut.Name = "lblVistanaut"
        Me.lblVistanaut.StandardBackColor = True
        Me.lblVistanaut.StandardFont = False
        Me.lblVistanaut.StandardForeColor = True
        '
        'tmrInit
        '
        '
        'btnRegistrierung
        '
        Me.btnRegistrierung.AccessibleDescription = Nothing
        Me.btnRegistrierung.AccessibleName = Nothing
        Me.btnRegistrierung.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRegistrierung, "btnRegistrierung")
        Me.btnRegistrierung.BackgroundImage = Nothing
        Me.btnRegistrierung.BorderColor = System.Drawing.Color.LightGray
        Me.btnRegistrierung.CheckButton = False
        Me.btnRegistrierung.Checked = False
        Me.btnRegistrierung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRegistrierung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRegistrierung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRegistrierung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRegistrierung.CornerRoundness = 100
        Me.btnRegistrierung.ForeColor = System.Drawing.Color.Navy
        Me.btnRegistrierung.IlluminationAngle = 85
        Me.btnRegistrierung.Image = Nothing
        Me.btnRegistrierung.ImageChecked = Nothing
        Me.btnRegistrierung.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnRegistrierung.InverseColors = False
        Me.btnRegistrierung.MenuElement = False
        Me.btnRegistrierung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRegistrierung.Name = "btnRegistrierung"
        Me.btnRegistrierung.Opacity = 100
        Me.btnRegistrierung.OpacityOnChecked = 100
        Me.btnRegistrierung.OpacityOnMouseMove = 100
        Me.btnRegistrierung.PressButton = False
        Me.btnRegistrierung.PressButtonDelayFirstEvent = True
        Me.btnRegistrierung.PressButtonIntervall = 100
        Me.btnRegistrierung.RadioButton = False
        Me.btnRegistrierung.RadioButtonKennung = ""
        Me.btnRegistrierung.StandardBlendMode = True
        Me.btnRegistrierung.StandardBorderSize = True
        Me.btnRegistrierung.StandardBorderWidth3D = True
        Me.btnRegistrierung.StandardCornerRoundness = True
        Me.btnRegistrierung.StandardForeColor = True
        Me.btnRegistrierung.StandardIlluminationAngle = True
        Me.btnRegistrierung.UseVisualStyleBackColor = True
        '
        'btnDemo
        '
        Me.btnDemo.AccessibleDescription = Nothing
        Me.btnDemo.AccessibleName = Nothing
        Me.btnDemo.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDemo, "btnDemo")
        Me.btnDemo.BackgroundImage = Nothing
        Me.btnDemo.BorderColor = System.Drawing.Color.LightGray
        Me.btnDemo.CheckButton = False
        Me.btnDemo.Checked = False
        Me.btnDemo.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDemo.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDemo.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDemo.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDemo.CornerRoundness = 100
        Me.btnDemo.ForeColor = System.Drawing.Color.Navy
        Me.btnDemo.IlluminationAngle = 85
        Me.btnDemo.Image = Nothing
        Me.btnDemo.ImageChecked = Nothing
        Me.btnDemo.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnDemo.InverseColors = False
        Me.btnDemo.MenuElement = False
        Me.btnDemo.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDemo.Name = "btnDemo"
        Me.btnDemo.Opacity = 100
        Me.btnDemo.OpacityOnChecked = 100
        Me.btnDemo.OpacityOnMouseMove = 100
        Me.btnDemo.PressButton = False
        Me.btnDemo.PressButtonDelayFirstEvent = True
        Me.btnDemo.PressButtonIntervall = 100
        Me.btnDemo.RadioButton = False
        Me.btnDemo.RadioButtonKennung = ""
        Me.btnDemo.StandardBlendMode = True
        Me.btnDemo.StandardBorderSize = True
        Me.btnDemo.StandardBorderWidth3D = True
        Me.btnDemo.StandardCornerRoundness = True
        Me.btnDemo.StandardForeColor = True
        Me.btnDemo.StandardIlluminationAngle = True
        Me.btnDemo.UseVisualStyleBackColor = True
        '
        'lblDemoInfo
        '
        Me.lblDemoInfo.AccessibleDescription = Nothing
        Me.lblDemoInfo.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDemoInfo, "lblDemoInfo")
        Me.lblDemoInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblDemoInfo.ForeColor = System.Drawing.Color.Navy
        Me.lblDemoInfo.Name = "lblDemoInfo"
        Me.lblDemoInfo.StandardBackColor = True
        Me.lblDemoInfo.StandardFont = False
        Me.lblDemoInfo.StandardForeColor = True
        '
        'panTeam
        '
        Me.panTeam.AccessibleDescription = Nothing
        Me.panTeam.AccessibleName = Nothing
        resources.ApplyResources(Me.panTeam, "panTeam")
        Me.panTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTeam.BackgroundImage = Nothing
        Me.panTeam.BorderColor = System.Drawing.Color.Navy
        Me.panTeam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTeam.BorderWidth = 2
        Me.panTeam.ForeColor = System.Drawing.Color.Navy
        Me.panTeam.Image = My.Resources.team_logo
        Me.panTeam.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTeam.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTeam.Name = "panTeam"
        Me.panTeam.Typ = BelneNix.Panel_DK.enumTyp.Normal
        '
        'lblTeam
        '
        Me.lblTeam.AccessibleDescription = Nothing
        Me.lblTeam.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTeam, "lblTeam")
        Me.lblTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblTeam.ForeColor = System.Drawing.Color.Navy
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.StandardBackColor = True
        Me.lblTeam.StandardFont = False
        Me.lblTeam.StandardForeColor = True
        '
        'lblDK
        '
        Me.lblDK.AccessibleDescription = Nothing
        Me.lblDK.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDK, "lblDK")
        Me.lblDK.BackColor = System.Drawing.Color.Transparent
        Me.lblDK.ForeColor = System.Drawing.Color.Navy
        Me.lblDK.Name = "lblDK"
        Me.lblDK.StandardBackColor = True
        Me.lblDK.StandardFont = False
        Me.lblDK.StandardForeColor = True
        '
        'panDK
        '
        Me.panDK.AccessibleDescription = Nothing
        Me.panDK.AccessibleName = Nothing
        resources.ApplyResources(Me.panDK, "panDK")
        Me.panDK.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panDK.BackgroundImage = Nothing
        Me.panDK.BorderColor = System.Drawing.Color.Navy
        Me.panDK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panDK.BorderWidth = 2
        Me.panDK.ForeColor = System.Drawing.Color.Navy
        Me.panDK.Image = My.Resources.dklogo0
        Me.panDK.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panDK.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panDK.Name = "panDK"
        Me.panDK.Typ = BelneNix.Panel_DK.enumTyp.Normal
        '
        'btnEnde
        '
        Me.btnEnde.AccessibleDescription = Nothing
        Me.btnEnde.AccessibleName = Nothing
        Me.btnEnde.AlwaysDisabled = False
        resources.ApplyResources(Me.btnEnde, "btnEnde")
        Me.btnEnde.BackgroundImage = Nothing
        Me.btnEnde.BorderColor = System.Drawing.Color.LightGray
        Me.btnEnde.CheckButton = False
        Me.btnEnde.Checked = False
        Me.btnEnde.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnEnde.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEnde.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnEnde.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnEnde.CornerRoundness = 100
        Me.btnEnde.ForeColor = System.Drawing.Color.Navy
        Me.btnEnde.IlluminationAngle = 85
        Me.btnEnde.Image = Nothing
        Me.btnEnde.ImageChecked = Nothing
        Me.btnEnde.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnEnde.InverseColors = False
        Me.btnEnde.MenuElement = False
        Me.btnEnde.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnEnde.Name = "btnEnde"
        Me.btnEnde.Opacity = 100
        Me.btnEnde.OpacityOnChecked = 100
        Me.btnEnde.OpacityOnMouseMove = 100
        Me.btnEnde.PressButton = False
        Me.btnEnde.PressButtonDelayFirstEvent = True
        Me.btnEnde.PressButtonIntervall = 100
        Me.btnEnde.RadioButton = False
        Me.btnEnde.RadioButtonKennung = ""
        Me.btnEnde.StandardBlendMode = True
        Me.btnEnde.StandardBorderSize = True
        Me.btnEnde.StandardBorderWidth3D = True
        Me.btnEnde.StandardCornerRoundness = True
        Me.btnEnde.StandardForeColor = True
        Me.btnEnde.StandardIlluminationAngle = True
        Me.btnEnde.UseVisualStyleBackColor = True
        '
        'frmStart
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDemoInfo)
        Me.Controls.Add(Me.btnEnde)
        Me.Controls.Add(Me.panDK)
        Me.Controls.Add(Me.lblDK)
        Me.Controls.Add(Me.btnRegistrierung)
        Me.Controls.Add(Me.panTeam)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.btnDemo)
        Me.Controls.Add(Me.lblVistanaut)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStart"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.lblVistanaut, 0)
        Me.Controls.SetChildIndex(Me.btnDemo, 0)
        Me.Controls.SetChildIndex(Me.lblTeam, 0)
        Me.Controls.SetChildIndex(Me.panTeam, 0)
        Me.Controls.SetChildIndex(Me.btnRegistrierung, 0)
        Me.Controls.SetChildIndex(Me.lblDK, 0)
        Me.Controls.SetChildIndex(Me.panDK, 0)
        Me.Controls.SetChildIndex(Me.btnEnde, 0)
        Me.Controls.SetChildIndex(Me.lblDemoInfo, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVistanaut As BelneNix.Label_DK
    Friend WithEvents tmrInit As System.Windows.Forms.Timer
    Friend WithEvents btnRegistrierung As BelneNix.Button_DK
    Friend WithEvents btnDemo As BelneNix.Button_DK
    Friend WithEvents lblDemoInfo As BelneNix.Label_DK
    Friend WithEvents panTeam As BelneNix.Panel_DK
    Friend WithEvents lblTeam As BelneNix.Label_DK
    Friend WithEvents lblDK As BelneNix.Label_DK
    Friend WithEvents panDK As BelneNix.Panel_DK
    Friend WithEvents btnEnde As BelneNix.Button_DK

End Class
