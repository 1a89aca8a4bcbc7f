<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucKurspilot_Objekt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucKurspilot_Objekt))
        Me.panRouten = New BelneNix.PanelMenu_DK()
        Me.Label_DK12 = New BelneNix.Label_DK()
        Me.Label_DK5 = New BelneNix.Label_DK()
        Me.Label_DK6 = New BelneNix.Label_DK()
        Me.lblRoutenPktAnzTitel = New BelneNix.Label_DK()
        Me.lblRouteAnz = New BelneNix.Label_DK()
        Me.Label_DK11 = New BelneNix.Label_DK()
        Me.lblRouteZeit = New BelneNix.Label_DK()
        Me.lblRouteETA = New BelneNix.Label_DK()
        Me.lblRouteDist = New BelneNix.Label_DK()
        Me.panWP = New BelneNix.PanelMenu_DK()
        Me.lblWPNrTitel = New BelneNix.Label_DK()
        Me.Label_DK7 = New BelneNix.Label_DK()
        Me.Label_DK8 = New BelneNix.Label_DK()
        Me.Label_DK4 = New BelneNix.Label_DK()
        Me.btnWP_Plus = New BelneNix.ButtonMenu_DK()
        Me.btnWP_Minus = New BelneNix.ButtonMenu_DK()
        Me.lblWPNr = New BelneNix.Label_DK()
        Me.Label_DK3 = New BelneNix.Label_DK()
        Me.lblWPETA = New BelneNix.Label_DK()
        Me.lblWPZeit = New BelneNix.Label_DK()
        Me.lblWPDist = New BelneNix.Label_DK()
        Me.panRouten.SuspendLayout()
        Me.panWP.SuspendLayout()
        Me.SuspendLayout()
        '
        'panRouten
        '
        Me.panRouten.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panRouten.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panRouten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panRouten.BorderWidth = 3
        Me.panRouten.Controls.Add(Me.Label_DK12)
        Me.panRouten.Controls.Add(Me.Label_DK5)
        Me.panRouten.Controls.Add(Me.Label_DK6)
        Me.panRouten.Controls.Add(Me.lblRoutenPktAnzTitel)
        Me.panRouten.Controls.Add(Me.lblRouteAnz)
        Me.panRouten.Controls.Add(Me.Label_DK11)
        Me.panRouten.Controls.Add(Me.lblRouteZeit)
        Me.panRouten.Controls.Add(Me.lblRouteETA)
        Me.panRouten.Controls.Add(Me.lblRouteDist)
        Me.panRouten.Image = Nothing
        Me.panRouten.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panRouten.ImageTransparentColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.panRouten, "panRouten")
        Me.panRouten.Name = "panRouten"
        Me.panRouten.Typ = BelneNix.PanelMenu_DK.enumTyp.Normal
        '
        'Label_DK12
        '
        Me.Label_DK12.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label_DK12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_DK12, "Label_DK12")
        Me.Label_DK12.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK12.Name = "Label_DK12"
        Me.Label_DK12.StandardBackColor = True
        Me.Label_DK12.StandardFont = True
        Me.Label_DK12.StandardForeColor = True
        '
        'Label_DK5
        '
        Me.Label_DK5.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_DK5, "Label_DK5")
        Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK5.Name = "Label_DK5"
        Me.Label_DK5.StandardBackColor = True
        Me.Label_DK5.StandardFont = True
        Me.Label_DK5.StandardForeColor = True
        '
        'Label_DK6
        '
        Me.Label_DK6.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = True
        Me.Label_DK6.StandardFont = True
        Me.Label_DK6.StandardForeColor = True
        '
        'lblRoutenPktAnzTitel
        '
        Me.lblRoutenPktAnzTitel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lblRoutenPktAnzTitel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblRoutenPktAnzTitel, "lblRoutenPktAnzTitel")
        Me.lblRoutenPktAnzTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblRoutenPktAnzTitel.Name = "lblRoutenPktAnzTitel"
        Me.lblRoutenPktAnzTitel.StandardBackColor = False
        Me.lblRoutenPktAnzTitel.StandardFont = True
        Me.lblRoutenPktAnzTitel.StandardForeColor = True
        '
        'lblRouteAnz
        '
        Me.lblRouteAnz.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRouteAnz, "lblRouteAnz")
        Me.lblRouteAnz.BackColor = System.Drawing.Color.Transparent
        Me.lblRouteAnz.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteAnz.Name = "lblRouteAnz"
        Me.lblRouteAnz.StandardBackColor = True
        Me.lblRouteAnz.StandardFont = True
        Me.lblRouteAnz.StandardForeColor = True
        '
        'Label_DK11
        '
        Me.Label_DK11.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK11, "Label_DK11")
        Me.Label_DK11.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK11.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK11.Name = "Label_DK11"
        Me.Label_DK11.StandardBackColor = True
        Me.Label_DK11.StandardFont = True
        Me.Label_DK11.StandardForeColor = True
        '
        'lblRouteZeit
        '
        Me.lblRouteZeit.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRouteZeit, "lblRouteZeit")
        Me.lblRouteZeit.BackColor = System.Drawing.Color.Transparent
        Me.lblRouteZeit.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteZeit.Name = "lblRouteZeit"
        Me.lblRouteZeit.StandardBackColor = True
        Me.lblRouteZeit.StandardFont = True
        Me.lblRouteZeit.StandardForeColor = True
        '
        'lblRouteETA
        '
        Me.lblRouteETA.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRouteETA, "lblRouteETA")
        Me.lblRouteETA.BackColor = System.Drawing.Color.Transparent
        Me.lblRouteETA.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteETA.Name = "lblRouteETA"
        Me.lblRouteETA.StandardBackColor = True
        Me.lblRouteETA.StandardFont = True
        Me.lblRouteETA.StandardForeColor = True
        '
        'lblRouteDist
        '
        Me.lblRouteDist.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRouteDist, "lblRouteDist")
        Me.lblRouteDist.BackColor = System.Drawing.Color.Transparent
        Me.lblRouteDist.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteDist.Name = "lblRouteDist"
        Me.lblRouteDist.StandardBackColor = True
        Me.lblRouteDist.StandardFont = True
        Me.lblRouteDist.StandardForeColor = True
        '
        'panWP
        '
        Me.panWP.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panWP.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWP.BorderWidth = 3
        Me.panWP.Controls.Add(Me.lblWPNrTitel)
        Me.panWP.Controls.Add(Me.Label_DK7)
        Me.panWP.Controls.Add(Me.Label_DK8)
        Me.panWP.Controls.Add(Me.Label_DK4)
        Me.panWP.Controls.Add(Me.btnWP_Plus)
        Me.panWP.Controls.Add(Me.btnWP_Minus)
        Me.panWP.Controls.Add(Me.lblWPNr)
        Me.panWP.Controls.Add(Me.Label_DK3)
        Me.panWP.Controls.Add(Me.lblWPETA)
        Me.panWP.Controls.Add(Me.lblWPZeit)
        Me.panWP.Controls.Add(Me.lblWPDist)
        Me.panWP.Image = Nothing
        Me.panWP.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWP.ImageTransparentColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.panWP, "panWP")
        Me.panWP.Name = "panWP"
        Me.panWP.Typ = BelneNix.PanelMenu_DK.enumTyp.Normal
        '
        'lblWPNrTitel
        '
        Me.lblWPNrTitel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lblWPNrTitel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblWPNrTitel, "lblWPNrTitel")
        Me.lblWPNrTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblWPNrTitel.Name = "lblWPNrTitel"
        Me.lblWPNrTitel.StandardBackColor = True
        Me.lblWPNrTitel.StandardFont = True
        Me.lblWPNrTitel.StandardForeColor = True
        '
        'Label_DK7
        '
        Me.Label_DK7.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label_DK7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_DK7, "Label_DK7")
        Me.Label_DK7.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK7.Name = "Label_DK7"
        Me.Label_DK7.StandardBackColor = True
        Me.Label_DK7.StandardFont = True
        Me.Label_DK7.StandardForeColor = True
        '
        'Label_DK8
        '
        Me.Label_DK8.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label_DK8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_DK8, "Label_DK8")
        Me.Label_DK8.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK8.Name = "Label_DK8"
        Me.Label_DK8.StandardBackColor = True
        Me.Label_DK8.StandardFont = True
        Me.Label_DK8.StandardForeColor = True
        '
        'Label_DK4
        '
        Me.Label_DK4.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Label_DK4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_DK4, "Label_DK4")
        Me.Label_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK4.Name = "Label_DK4"
        Me.Label_DK4.StandardBackColor = True
        Me.Label_DK4.StandardFont = True
        Me.Label_DK4.StandardForeColor = True
        '
        'btnWP_Plus
        '
        Me.btnWP_Plus.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnWP_Plus.AlwaysDisabled = False
        Me.btnWP_Plus.BlendMode = CType(2, TeamControls_V2.ControlPaint.enmBlendMode)
        Me.btnWP_Plus.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Plus.BorderWidth3D = 4
        Me.btnWP_Plus.CheckButton = False
        Me.btnWP_Plus.Checked = False
        Me.btnWP_Plus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Plus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Plus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Plus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Plus.CornerRoundness = 100
        Me.btnWP_Plus.FaktorHeight = 0.4!
        Me.btnWP_Plus.FaktorWidth = 0.8!
        resources.ApplyResources(Me.btnWP_Plus, "btnWP_Plus")
        Me.btnWP_Plus.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Plus.IlluminationAngle = 90
        Me.btnWP_Plus.Image = Nothing
        Me.btnWP_Plus.ImageChecked = Nothing
        Me.btnWP_Plus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnWP_Plus.InverseColors = False
        Me.btnWP_Plus.LocationX = -1.0!
        Me.btnWP_Plus.LocationY = -1.0!
        Me.btnWP_Plus.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuRechts
        Me.btnWP_Plus.MenuElement = False
        Me.btnWP_Plus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWP_Plus.Name = "btnWP_Plus"
        Me.btnWP_Plus.Opacity = 100
        Me.btnWP_Plus.OpacityOnChecked = 100
        Me.btnWP_Plus.OpacityOnMouseMove = 100
        Me.btnWP_Plus.PressButton = False
        Me.btnWP_Plus.PressButtonDelayFirstEvent = True
        Me.btnWP_Plus.PressButtonIntervall = 100
        Me.btnWP_Plus.RadioButton = False
        Me.btnWP_Plus.RadioButtonKennung = ""
        Me.btnWP_Plus.StandardBlendMode = True
        Me.btnWP_Plus.StandardBorderSize = True
        Me.btnWP_Plus.StandardBorderWidth3D = True
        Me.btnWP_Plus.StandardCornerRoundness = True
        Me.btnWP_Plus.StandardForeColor = True
        Me.btnWP_Plus.StandardIlluminationAngle = True
        Me.btnWP_Plus.StandardSize = New System.Drawing.Size(43, 43)
        Me.btnWP_Plus.UseVisualStyleBackColor = True
        '
        'btnWP_Minus
        '
        Me.btnWP_Minus.Aktion = BelneNix.DKConst.enumProgrammState.Normal
        Me.btnWP_Minus.AlwaysDisabled = False
        Me.btnWP_Minus.BlendMode = CType(2, TeamControls_V2.ControlPaint.enmBlendMode)
        Me.btnWP_Minus.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Minus.BorderWidth3D = 4
        Me.btnWP_Minus.CheckButton = False
        Me.btnWP_Minus.Checked = False
        Me.btnWP_Minus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Minus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Minus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Minus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Minus.CornerRoundness = 100
        Me.btnWP_Minus.FaktorHeight = 0.4!
        Me.btnWP_Minus.FaktorWidth = 0.8!
        resources.ApplyResources(Me.btnWP_Minus, "btnWP_Minus")
        Me.btnWP_Minus.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Minus.IlluminationAngle = 90
        Me.btnWP_Minus.Image = Nothing
        Me.btnWP_Minus.ImageChecked = Nothing
        Me.btnWP_Minus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnWP_Minus.InverseColors = False
        Me.btnWP_Minus.LocationX = -1.0!
        Me.btnWP_Minus.LocationY = -1.0!
        Me.btnWP_Minus.MenuBereich = BelneNix.DKConst.enumMenuBereich.MenuRechts
        Me.btnWP_Minus.MenuElement = False
        Me.btnWP_Minus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWP_Minus.Name = "btnWP_Minus"
        Me.btnWP_Minus.Opacity = 100
        Me.btnWP_Minus.OpacityOnChecked = 100
        Me.btnWP_Minus.OpacityOnMouseMove = 100
        Me.btnWP_Minus.PressButton = False
        Me.btnWP_Minus.PressButtonDelayFirstEvent = True
        Me.btnWP_Minus.PressButtonIntervall = 100
        Me.btnWP_Minus.RadioButton = False
        Me.btnWP_Minus.RadioButtonKennung = ""
        Me.btnWP_Minus.StandardBlendMode = True
        Me.btnWP_Minus.StandardBorderSize = True
        Me.btnWP_Minus.StandardBorderWidth3D = True
        Me.btnWP_Minus.StandardCornerRoundness = True
        Me.btnWP_Minus.StandardForeColor = True
        Me.btnWP_Minus.StandardIlluminationAngle = True
        Me.btnWP_Minus.StandardSize = New System.Drawing.Size(43, 43)
        Me.btnWP_Minus.UseVisualStyleBackColor = True
        '
        'lblWPNr
        '
        Me.lblWPNr.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lblWPNr.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblWPNr, "lblWPNr")
        Me.lblWPNr.ForeColor = System.Drawing.Color.Navy
        Me.lblWPNr.Name = "lblWPNr"
        Me.lblWPNr.StandardBackColor = True
        Me.lblWPNr.StandardFont = True
        Me.lblWPNr.StandardForeColor = True
        '
        'Label_DK3
        '
        Me.Label_DK3.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK3, "Label_DK3")
        Me.Label_DK3.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK3.Name = "Label_DK3"
        Me.Label_DK3.StandardBackColor = True
        Me.Label_DK3.StandardFont = True
        Me.Label_DK3.StandardForeColor = True
        '
        'lblWPETA
        '
        Me.lblWPETA.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPETA, "lblWPETA")
        Me.lblWPETA.BackColor = System.Drawing.Color.Transparent
        Me.lblWPETA.ForeColor = System.Drawing.Color.Navy
        Me.lblWPETA.Name = "lblWPETA"
        Me.lblWPETA.StandardBackColor = True
        Me.lblWPETA.StandardFont = True
        Me.lblWPETA.StandardForeColor = True
        '
        'lblWPZeit
        '
        Me.lblWPZeit.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPZeit, "lblWPZeit")
        Me.lblWPZeit.BackColor = System.Drawing.Color.Transparent
        Me.lblWPZeit.ForeColor = System.Drawing.Color.Navy
        Me.lblWPZeit.Name = "lblWPZeit"
        Me.lblWPZeit.StandardBackColor = True
        Me.lblWPZeit.StandardFont = True
        Me.lblWPZeit.StandardForeColor = True
        '
        'lblWPDist
        '
        Me.lblWPDist.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPDist, "lblWPDist")
        Me.lblWPDist.BackColor = System.Drawing.Color.Transparent
        Me.lblWPDist.ForeColor = System.Drawing.Color.Navy
        Me.lblWPDist.Name = "lblWPDist"
        Me.lblWPDist.StandardBackColor = True
        Me.lblWPDist.StandardFont = True
        Me.lblWPDist.StandardForeColor = True
        '
        'ucKurspilot_Objekt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.panRouten)
        Me.Controls.Add(Me.panWP)
        Me.Name = "ucKurspilot_Objekt"
        resources.ApplyResources(Me, "$this")
        Me.panRouten.ResumeLayout(False)
        Me.panRouten.PerformLayout()
        Me.panWP.ResumeLayout(False)
        Me.panWP.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panRouten As BelneNix.PanelMenu_DK
    Friend WithEvents lblRoutenPktAnzTitel As BelneNix.Label_DK
    Friend WithEvents lblRouteAnz As BelneNix.Label_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents Label_DK11 As BelneNix.Label_DK
    Friend WithEvents Label_DK12 As BelneNix.Label_DK
    Friend WithEvents lblRouteZeit As BelneNix.Label_DK
    Friend WithEvents lblRouteETA As BelneNix.Label_DK
    Friend WithEvents lblRouteDist As BelneNix.Label_DK
    Friend WithEvents panWP As BelneNix.PanelMenu_DK
    Friend WithEvents btnWP_Plus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnWP_Minus As BelneNix.ButtonMenu_DK
    Friend WithEvents Label_DK7 As BelneNix.Label_DK
    Friend WithEvents Label_DK8 As BelneNix.Label_DK
    Friend WithEvents lblWPNr As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents lblWPETA As BelneNix.Label_DK
    Friend WithEvents lblWPZeit As BelneNix.Label_DK
    Friend WithEvents lblWPDist As BelneNix.Label_DK
    Friend WithEvents lblWPNrTitel As BelneNix.Label_DK

End Class
