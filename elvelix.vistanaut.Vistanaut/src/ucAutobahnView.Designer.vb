<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAutobahnView
    Inherits System.Windows.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAutobahnView))
        Me.pan = New BelneNix.PanelMenu_DK
        Me.lblSKKTitel = New BelneNix.Label_DK
        Me.panBild = New BelneNix.Panel_DK
        Me.btnMMinus = New BelneNix.ButtonMenu_DK
        Me.btnMPlus = New BelneNix.ButtonMenu_DK
        Me.lblStatus = New BelneNix.Label_DK
        Me.lblSKK = New BelneNix.Label_DK
        Me.pan.SuspendLayout()
        Me.panBild.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan
        '
        Me.pan.AccessibleDescription = Nothing
        Me.pan.AccessibleName = Nothing
        resources.ApplyResources(Me.pan, "pan")
        Me.pan.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.pan.BackgroundImage = Nothing
        Me.pan.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.pan.BorderWidth = 3
        Me.pan.Controls.Add(Me.lblSKKTitel)
        Me.pan.Controls.Add(Me.panBild)
        Me.pan.Controls.Add(Me.lblStatus)
        Me.pan.Controls.Add(Me.lblSKK)
        Me.pan.Font = Nothing
        Me.pan.Image = Nothing
        Me.pan.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan.Name = "pan"
        Me.pan.Typ = BelneNix.PanelMenu_DK.enumTyp.Farbe
        '
        'lblSKKTitel
        '
        Me.lblSKKTitel.AccessibleDescription = Nothing
        Me.lblSKKTitel.AccessibleName = Nothing
        Me.lblSKKTitel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblSKKTitel, "lblSKKTitel")
        Me.lblSKKTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblSKKTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblSKKTitel.Name = "lblSKKTitel"
        Me.lblSKKTitel.StandardBackColor = True
        Me.lblSKKTitel.StandardFont = False
        Me.lblSKKTitel.StandardForeColor = True
        '
        'panBild
        '
        Me.panBild.AccessibleDescription = Nothing
        Me.panBild.AccessibleName = Nothing
        resources.ApplyResources(Me.panBild, "panBild")
        Me.panBild.BackColor = System.Drawing.Color.Ivory
        Me.panBild.BackgroundImage = Nothing
        Me.panBild.BorderColor = System.Drawing.Color.Navy
        Me.panBild.BorderWidth = 2
        Me.panBild.Controls.Add(Me.btnMMinus)
        Me.panBild.Controls.Add(Me.btnMPlus)
        Me.panBild.ForeColor = System.Drawing.Color.Navy
        Me.panBild.Image = Nothing
        Me.panBild.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panBild.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panBild.Name = "panBild"
        Me.panBild.Typ = BelneNix.Panel_DK.enumTyp.Farbe
        '
        'btnMMinus
        '
        Me.btnMMinus.AccessibleDescription = Nothing
        Me.btnMMinus.AccessibleName = Nothing
        Me.btnMMinus.Aktion = BelneNix.DKConst.enumProgrammState.normalerStart
        Me.btnMMinus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMMinus, "btnMMinus")
        Me.btnMMinus.BackgroundImage = Nothing
        Me.btnMMinus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnMMinus.BorderColor = System.Drawing.Color.LightGray
        Me.btnMMinus.BorderWidth3D = 4
        Me.btnMMinus.CheckButton = False
        Me.btnMMinus.Checked = False
        Me.btnMMinus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMMinus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMMinus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMMinus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMMinus.CornerRoundness = 100
        Me.btnMMinus.FaktorHeight = CType(0.45!, Single)
        Me.btnMMinus.FaktorWidth = CType(0.45!, Single)
        Me.btnMMinus.ForeColor = System.Drawing.Color.Navy
        Me.btnMMinus.IlluminationAngle = 90
        Me.btnMMinus.Image = Nothing
        Me.btnMMinus.ImageChecked = Nothing
        Me.btnMMinus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnMMinus.InverseColors = False
        Me.btnMMinus.LocationX = -1!
        Me.btnMMinus.LocationY = -1!
        Me.btnMMinus.MenuBereich = BelneNix.DKConst.enumMenuBereich.c1_oberer_Bereich
        Me.btnMMinus.MenuElement = False
        Me.btnMMinus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMMinus.Name = "btnMMinus"
        Me.btnMMinus.Opacity = 100
        Me.btnMMinus.OpacityOnChecked = 100
        Me.btnMMinus.OpacityOnMouseMove = 100
        Me.btnMMinus.PressButton = True
        Me.btnMMinus.PressButtonDelayFirstEvent = True
        Me.btnMMinus.PressButtonIntervall = 100
        Me.btnMMinus.RadioButton = False
        Me.btnMMinus.RadioButtonKennung = ""
        Me.btnMMinus.StandardBlendMode = True
        Me.btnMMinus.StandardBorderSize = True
        Me.btnMMinus.StandardBorderWidth3D = True
        Me.btnMMinus.StandardCornerRoundness = True
        Me.btnMMinus.StandardForeColor = True
        Me.btnMMinus.StandardIlluminationAngle = True
        Me.btnMMinus.StandardSize = New System.Drawing.Size(43, 43)
        Me.btnMMinus.UseVisualStyleBackColor = True
        '
        'btnMPlus
        '
        Me.btnMPlus.AccessibleDescription = Nothing
        Me.btnMPlus.AccessibleName = Nothing
        Me.btnMPlus.Aktion = BelneNix.DKConst.enumProgrammState.normalerStart
        Me.btnMPlus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnMPlus, "btnMPlus")
        Me.btnMPlus.BackgroundImage = Nothing
        Me.btnMPlus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Normal
        Me.btnMPlus.BorderColor = System.Drawing.Color.LightGray
        Me.btnMPlus.BorderWidth3D = 4
        Me.btnMPlus.CheckButton = False
        Me.btnMPlus.Checked = False
        Me.btnMPlus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMPlus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMPlus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnMPlus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnMPlus.CornerRoundness = 100
        Me.btnMPlus.FaktorHeight = CType(0.45!, Single)
        Me.btnMPlus.FaktorWidth = CType(0.45!, Single)
        Me.btnMPlus.ForeColor = System.Drawing.Color.Navy
        Me.btnMPlus.IlluminationAngle = 90
        Me.btnMPlus.Image = Nothing
        Me.btnMPlus.ImageChecked = Nothing
        Me.btnMPlus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnMPlus.InverseColors = False
        Me.btnMPlus.LocationX = -1!
        Me.btnMPlus.LocationY = -1!
        Me.btnMPlus.MenuBereich = BelneNix.DKConst.enumMenuBereich.c1_oberer_Bereich
        Me.btnMPlus.MenuElement = False
        Me.btnMPlus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnMPlus.Name = "btnMPlus"
        Me.btnMPlus.Opacity = 100
        Me.btnMPlus.OpacityOnChecked = 100
        Me.btnMPlus.OpacityOnMouseMove = 100
        Me.btnMPlus.PressButton = True
        Me.btnMPlus.PressButtonDelayFirstEvent = True
        Me.btnMPlus.PressButtonIntervall = 100
        Me.btnMPlus.RadioButton = False
        Me.btnMPlus.RadioButtonKennung = ""
        Me.btnMPlus.StandardBlendMode = True
        Me.btnMPlus.StandardBorderSize = True
        Me.btnMPlus.StandardBorderWidth3D = True
        Me.btnMPlus.StandardCornerRoundness = True
        Me.btnMPlus.StandardForeColor = True
        Me.btnMPlus.StandardIlluminationAngle = True
        Me.btnMPlus.StandardSize = New System.Drawing.Size(43, 43)
        Me.btnMPlus.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AccessibleDescription = Nothing
        Me.lblStatus.AccessibleName = Nothing
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.StandardBackColor = True
        Me.lblStatus.StandardFont = True
        Me.lblStatus.StandardForeColor = True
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
        'ucAutobahnView
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.pan)
        Me.Font = Nothing
        Me.Name = "ucAutobahnView"
        Me.pan.ResumeLayout(False)
        Me.pan.PerformLayout()
        Me.panBild.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan As BelneNix.PanelMenu_DK
    Friend WithEvents lblStatus As BelneNix.Label_DK
    Friend WithEvents panBild As BelneNix.Panel_DK
    Friend WithEvents lblSKKTitel As BelneNix.Label_DK
    Friend WithEvents lblSKK As BelneNix.Label_DK
    Friend WithEvents btnMMinus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMPlus As BelneNix.ButtonMenu_DK

End Class
