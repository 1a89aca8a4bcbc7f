<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchatztruhe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchatztruhe))
        Me.pb = New System.Windows.Forms.PictureBox
        Me.btnVorZurueck = New BelneNix.StandardButton_dk
        Me.btnClose = New BelneNix.StandardButton_dk
        Me.lblVersion = New System.Windows.Forms.Label
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb
        '
        resources.ApplyResources(Me.pb, "pb")
        Me.pb.Name = "pb"
        Me.pb.TabStop = False
        '
        'btnVorZurueck
        '
        Me.btnVorZurueck.AlwaysDisabled = False
        resources.ApplyResources(Me.btnVorZurueck, "btnVorZurueck")
        Me.btnVorZurueck.BorderColor = System.Drawing.Color.LightGray
        Me.btnVorZurueck.CheckButton = False
        Me.btnVorZurueck.Checked = False
        Me.btnVorZurueck.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnVorZurueck.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnVorZurueck.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnVorZurueck.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnVorZurueck.CornerRoundness = 100
        Me.btnVorZurueck.ForeColor = System.Drawing.Color.Navy
        Me.btnVorZurueck.IlluminationAngle = 85
        Me.btnVorZurueck.Image = Nothing
        Me.btnVorZurueck.ImageChecked = Nothing
        Me.btnVorZurueck.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnVorZurueck.InverseColors = False
        Me.btnVorZurueck.MenuElement = False
        Me.btnVorZurueck.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnVorZurueck.Name = "btnVorZurueck"
        Me.btnVorZurueck.Opacity = 100
        Me.btnVorZurueck.OpacityOnChecked = 100
        Me.btnVorZurueck.OpacityOnMouseMove = 100
        Me.btnVorZurueck.PressButton = False
        Me.btnVorZurueck.PressButtonDelayFirstEvent = True
        Me.btnVorZurueck.PressButtonIntervall = 100
        Me.btnVorZurueck.RadioButton = False
        Me.btnVorZurueck.RadioButtonKennung = ""
        Me.btnVorZurueck.StandardBlendMode = True
        Me.btnVorZurueck.StandardBorderSize = True
        Me.btnVorZurueck.StandardBorderWidth3D = True
        Me.btnVorZurueck.StandardCornerRoundness = True
        Me.btnVorZurueck.StandardForeColor = True
        Me.btnVorZurueck.StandardHeight = True
        Me.btnVorZurueck.StandardIlluminationAngle = True
        Me.btnVorZurueck.StandardWidth = True
        Me.btnVorZurueck.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enHome
        Me.btnVorZurueck.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.AlwaysDisabled = False
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BorderColor = System.Drawing.Color.LightGray
        Me.btnClose.CheckButton = False
        Me.btnClose.Checked = False
        Me.btnClose.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnClose.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnClose.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnClose.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnClose.CornerRoundness = 100
        Me.btnClose.ForeColor = System.Drawing.Color.Navy
        Me.btnClose.IlluminationAngle = 85
        Me.btnClose.ImageChecked = Nothing
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnClose.InverseColors = False
        Me.btnClose.MenuElement = False
        Me.btnClose.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Opacity = 100
        Me.btnClose.OpacityOnChecked = 100
        Me.btnClose.OpacityOnMouseMove = 100
        Me.btnClose.PressButton = False
        Me.btnClose.PressButtonDelayFirstEvent = True
        Me.btnClose.PressButtonIntervall = 100
        Me.btnClose.RadioButton = False
        Me.btnClose.RadioButtonKennung = ""
        Me.btnClose.StandardBlendMode = True
        Me.btnClose.StandardBorderSize = True
        Me.btnClose.StandardBorderWidth3D = True
        Me.btnClose.StandardCornerRoundness = True
        Me.btnClose.StandardForeColor = True
        Me.btnClose.StandardHeight = True
        Me.btnClose.StandardIlluminationAngle = True
        Me.btnClose.StandardWidth = True
        Me.btnClose.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enStandard
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVersion.Name = "lblVersion"
        '
        'frmSchatztruhe
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnVorZurueck)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.pb)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSchatztruhe"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.pb, 0)
        Me.Controls.SetChildIndex(Me.lblVersion, 0)
        Me.Controls.SetChildIndex(Me.btnVorZurueck, 0)
        Me.Controls.SetChildIndex(Me.btnClose, 0)
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pb As System.Windows.Forms.PictureBox
    Friend WithEvents btnVorZurueck As BelneNix.StandardButton_dk
    Friend WithEvents btnClose As BelneNix.StandardButton_dk
    Friend WithEvents lblVersion As System.Windows.Forms.Label
End Class
