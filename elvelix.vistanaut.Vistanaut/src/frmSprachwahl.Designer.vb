<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSprachwahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSprachwahl))
        Me.btnSprache_DK = New BelneNix.Button_DK
        Me.btnSprache_E = New BelneNix.Button_DK
        Me.btnSprache_DE = New BelneNix.Button_DK
        Me.SuspendLayout()
        '
        'btnSprache_DK
        '
        Me.btnSprache_DK.AlwaysDisabled = False
        Me.btnSprache_DK.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_DK.CheckButton = False
        Me.btnSprache_DK.Checked = False
        Me.btnSprache_DK.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSprache_DK.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DK.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DK.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSprache_DK.CornerRoundness = 100
        resources.ApplyResources(Me.btnSprache_DK, "btnSprache_DK")
        Me.btnSprache_DK.ForeColor = System.Drawing.Color.Navy
        Me.btnSprache_DK.IlluminationAngle = 85
        Me.btnSprache_DK.Image = My.Resources.Resources.flagge_dk
        Me.btnSprache_DK.ImageChecked = Nothing
        Me.btnSprache_DK.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnSprache_DK.InverseColors = False
        Me.btnSprache_DK.MenuElement = False
        Me.btnSprache_DK.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSprache_DK.Name = "btnSprache_DK"
        Me.btnSprache_DK.Opacity = 100
        Me.btnSprache_DK.OpacityOnChecked = 100
        Me.btnSprache_DK.OpacityOnMouseMove = 100
        Me.btnSprache_DK.PressButton = False
        Me.btnSprache_DK.PressButtonDelayFirstEvent = True
        Me.btnSprache_DK.PressButtonIntervall = 100
        Me.btnSprache_DK.RadioButton = True
        Me.btnSprache_DK.RadioButtonKennung = "Sprache"
        Me.btnSprache_DK.StandardBlendMode = True
        Me.btnSprache_DK.StandardBorderSize = True
        Me.btnSprache_DK.StandardBorderWidth3D = True
        Me.btnSprache_DK.StandardCornerRoundness = True
        Me.btnSprache_DK.StandardForeColor = True
        Me.btnSprache_DK.StandardIlluminationAngle = True
        Me.btnSprache_DK.UseVisualStyleBackColor = True
        '
        'btnSprache_E
        '
        Me.btnSprache_E.AlwaysDisabled = False
        Me.btnSprache_E.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_E.CheckButton = False
        Me.btnSprache_E.Checked = False
        Me.btnSprache_E.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSprache_E.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_E.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_E.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSprache_E.CornerRoundness = 100
        resources.ApplyResources(Me.btnSprache_E, "btnSprache_E")
        Me.btnSprache_E.ForeColor = System.Drawing.Color.Navy
        Me.btnSprache_E.IlluminationAngle = 85
        Me.btnSprache_E.Image = My.Resources.Resources.flagge_e
        Me.btnSprache_E.ImageChecked = Nothing
        Me.btnSprache_E.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnSprache_E.InverseColors = False
        Me.btnSprache_E.MenuElement = False
        Me.btnSprache_E.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSprache_E.Name = "btnSprache_E"
        Me.btnSprache_E.Opacity = 100
        Me.btnSprache_E.OpacityOnChecked = 100
        Me.btnSprache_E.OpacityOnMouseMove = 100
        Me.btnSprache_E.PressButton = False
        Me.btnSprache_E.PressButtonDelayFirstEvent = True
        Me.btnSprache_E.PressButtonIntervall = 100
        Me.btnSprache_E.RadioButton = True
        Me.btnSprache_E.RadioButtonKennung = "Sprache"
        Me.btnSprache_E.StandardBlendMode = True
        Me.btnSprache_E.StandardBorderSize = True
        Me.btnSprache_E.StandardBorderWidth3D = True
        Me.btnSprache_E.StandardCornerRoundness = True
        Me.btnSprache_E.StandardForeColor = True
        Me.btnSprache_E.StandardIlluminationAngle = True
        Me.btnSprache_E.UseVisualStyleBackColor = True
        '
        'btnSprache_DE
        '
        Me.btnSprache_DE.AlwaysDisabled = False
        Me.btnSprache_DE.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_DE.CheckButton = False
        Me.btnSprache_DE.Checked = False
        Me.btnSprache_DE.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSprache_DE.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DE.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DE.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSprache_DE.CornerRoundness = 100
        resources.ApplyResources(Me.btnSprache_DE, "btnSprache_DE")
        Me.btnSprache_DE.ForeColor = System.Drawing.Color.Navy
        Me.btnSprache_DE.IlluminationAngle = 85
        Me.btnSprache_DE.Image = My.Resources.Resources.flagge_de
        Me.btnSprache_DE.ImageChecked = Nothing
        Me.btnSprache_DE.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnSprache_DE.InverseColors = False
        Me.btnSprache_DE.MenuElement = False
        Me.btnSprache_DE.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSprache_DE.Name = "btnSprache_DE"
        Me.btnSprache_DE.Opacity = 100
        Me.btnSprache_DE.OpacityOnChecked = 100
        Me.btnSprache_DE.OpacityOnMouseMove = 100
        Me.btnSprache_DE.PressButton = False
        Me.btnSprache_DE.PressButtonDelayFirstEvent = True
        Me.btnSprache_DE.PressButtonIntervall = 100
        Me.btnSprache_DE.RadioButton = True
        Me.btnSprache_DE.RadioButtonKennung = "Sprache"
        Me.btnSprache_DE.StandardBlendMode = True
        Me.btnSprache_DE.StandardBorderSize = True
        Me.btnSprache_DE.StandardBorderWidth3D = True
        Me.btnSprache_DE.StandardCornerRoundness = True
        Me.btnSprache_DE.StandardForeColor = True
        Me.btnSprache_DE.StandardIlluminationAngle = True
        Me.btnSprache_DE.UseVisualStyleBackColor = True
        '
        'frmSprachwahl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSprache_DE)
        Me.Controls.Add(Me.btnSprache_E)
        Me.Controls.Add(Me.btnSprache_DK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSprachwahl"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnSprache_DK, 0)
        Me.Controls.SetChildIndex(Me.btnSprache_E, 0)
        Me.Controls.SetChildIndex(Me.btnSprache_DE, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSprache_DK As BelneNix.Button_DK
    Friend WithEvents btnSprache_E As BelneNix.Button_DK
    Friend WithEvents btnSprache_DE As BelneNix.Button_DK
End Class
