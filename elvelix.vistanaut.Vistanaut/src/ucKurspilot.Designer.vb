<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucKurspilot
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucKurspilot))
        Me.pbBack = New BelneNix.PanelMenu_DK
        Me.panRouten = New BelneNix.PanelMenu_DK
        Me.lblRoutenPktAnzTitel = New BelneNix.Label_DK
        Me.lblRouteAnz = New BelneNix.Label_DK
        Me.lblRouteZeit = New BelneNix.Label_DK
        Me.lblRouteETA = New BelneNix.Label_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.lblRouteDist = New BelneNix.Label_DK
        Me.Label_DK11 = New BelneNix.Label_DK
        Me.Label_DK12 = New BelneNix.Label_DK
        Me.panWP = New BelneNix.PanelMenu_DK
        Me.btnWP_Plus = New BelneNix.ButtonMenu_DK
        Me.btnWP_Minus = New BelneNix.ButtonMenu_DK
        Me.lblWPNrTitel = New BelneNix.Label_DK
        Me.lblWPZeit = New BelneNix.Label_DK
        Me.lblWPETA = New BelneNix.Label_DK
        Me.Label_DK7 = New BelneNix.Label_DK
        Me.Label_DK8 = New BelneNix.Label_DK
        Me.lblWPNr = New BelneNix.Label_DK
        Me.lblWPDist = New BelneNix.Label_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.panScalaSKK = New BelneNix.PanelMenu_DK
        Me.panAblage = New BelneNix.PanelMenu_DK
        Me.panAblageBild = New BelneNix.PanelMenu_DK
        Me.lblAblageMax = New BelneNix.Label_DK
        Me.lblSB = New BelneNix.Label_DK
        Me.lblAblageMin = New BelneNix.Label_DK
        Me.lblAblage = New BelneNix.Label_DK
        Me.lblBB = New BelneNix.Label_DK
        Me.lblSKK = New BelneNix.Label_DK
        Me.Label_DK18 = New BelneNix.Label_DK
        Me.panSoll = New BelneNix.PanelMenu_DK
        Me.Label_DK9 = New BelneNix.Label_DK
        Me.Label_DK10 = New BelneNix.Label_DK
        Me.Label_DK14 = New BelneNix.Label_DK
        Me.lblDTK = New BelneNix.Label_DK
        Me.lblBRG = New BelneNix.Label_DK
        Me.lblVMG = New BelneNix.Label_DK
        Me.panNavData = New BelneNix.PanelMenu_DK
        Me.Label_DK15 = New BelneNix.Label_DK
        Me.Label_DK16 = New BelneNix.Label_DK
        Me.lblBreiteGPS = New BelneNix.Label_DK
        Me.lblLaengeGPS = New BelneNix.Label_DK
        Me.lblBreiteGPS_NS = New BelneNix.Label_DK
        Me.lblLaengeGPS_WE = New BelneNix.Label_DK
        Me.lblVueg = New BelneNix.Label_DK
        Me.lblKueG = New BelneNix.Label_DK
        Me.panAllgemein = New BelneNix.PanelMenu_DK
        Me.lblDatum = New BelneNix.Label_DK
        Me.lblUhrzeit = New BelneNix.Label_DK
        Me.lblGPSStatus = New BelneNix.Label_DK
        Me.pbBack.SuspendLayout()
        Me.panRouten.SuspendLayout()
        Me.panWP.SuspendLayout()
        Me.panScalaSKK.SuspendLayout()
        Me.panAblage.SuspendLayout()
        Me.panSoll.SuspendLayout()
        Me.panNavData.SuspendLayout()
        Me.panAllgemein.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbBack
        '
        Me.pbBack.AccessibleDescription = Nothing
        Me.pbBack.AccessibleName = Nothing
        resources.ApplyResources(Me.pbBack, "pbBack")
        Me.pbBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.pbBack.BackgroundImage = Nothing
        Me.pbBack.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.pbBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbBack.BorderWidth = 3
        Me.pbBack.Controls.Add(Me.panRouten)
        Me.pbBack.Controls.Add(Me.panWP)
        Me.pbBack.Controls.Add(Me.panScalaSKK)
        Me.pbBack.Controls.Add(Me.panSoll)
        Me.pbBack.Controls.Add(Me.panNavData)
        Me.pbBack.Controls.Add(Me.panAllgemein)
        Me.pbBack.Font = Nothing
        Me.pbBack.Image = Nothing
        Me.pbBack.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pbBack.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pbBack.Name = "pbBack"
        Me.pbBack.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
        '
        'panRouten
        '
        Me.panRouten.AccessibleDescription = Nothing
        Me.panRouten.AccessibleName = Nothing
        resources.ApplyResources(Me.panRouten, "panRouten")
        Me.panRouten.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panRouten.BackgroundImage = Nothing
        Me.panRouten.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panRouten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panRouten.BorderWidth = 3
        Me.panRouten.Controls.Add(Me.lblRoutenPktAnzTitel)
        Me.panRouten.Controls.Add(Me.lblRouteAnz)
        Me.panRouten.Controls.Add(Me.lblRouteZeit)
        Me.panRouten.Controls.Add(Me.lblRouteETA)
        Me.panRouten.Controls.Add(Me.Label_DK5)
        Me.panRouten.Controls.Add(Me.Label_DK6)
        Me.panRouten.Controls.Add(Me.lblRouteDist)
        Me.panRouten.Controls.Add(Me.Label_DK11)
        Me.panRouten.Controls.Add(Me.Label_DK12)
        Me.panRouten.Font = Nothing
        Me.panRouten.Image = Nothing
        Me.panRouten.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panRouten.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panRouten.Name = "panRouten"
        Me.panRouten.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
        '
        'lblRoutenPktAnzTitel
        '
        Me.lblRoutenPktAnzTitel.AccessibleDescription = Nothing
        Me.lblRoutenPktAnzTitel.AccessibleName = Nothing
        Me.lblRoutenPktAnzTitel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRoutenPktAnzTitel, "lblRoutenPktAnzTitel")
        Me.lblRoutenPktAnzTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblRoutenPktAnzTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblRoutenPktAnzTitel.Name = "lblRoutenPktAnzTitel"
        Me.lblRoutenPktAnzTitel.StandardBackColor = False
        Me.lblRoutenPktAnzTitel.StandardFont = True
        Me.lblRoutenPktAnzTitel.StandardForeColor = True
        '
        'lblRouteAnz
        '
        Me.lblRouteAnz.AccessibleDescription = Nothing
        Me.lblRouteAnz.AccessibleName = Nothing
        Me.lblRouteAnz.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRouteAnz, "lblRouteAnz")
        Me.lblRouteAnz.BackColor = System.Drawing.Color.Transparent
        Me.lblRouteAnz.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteAnz.Name = "lblRouteAnz"
        Me.lblRouteAnz.StandardBackColor = True
        Me.lblRouteAnz.StandardFont = True
        Me.lblRouteAnz.StandardForeColor = True
        '
        'lblRouteZeit
        '
        Me.lblRouteZeit.AccessibleDescription = Nothing
        Me.lblRouteZeit.AccessibleName = Nothing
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
        Me.lblRouteETA.AccessibleDescription = Nothing
        Me.lblRouteETA.AccessibleName = Nothing
        Me.lblRouteETA.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRouteETA, "lblRouteETA")
        Me.lblRouteETA.BackColor = System.Drawing.Color.Transparent
        Me.lblRouteETA.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteETA.Name = "lblRouteETA"
        Me.lblRouteETA.StandardBackColor = True
        Me.lblRouteETA.StandardFont = True
        Me.lblRouteETA.StandardForeColor = True
        '
        'Label_DK5
        '
        Me.Label_DK5.AccessibleDescription = Nothing
        Me.Label_DK5.AccessibleName = Nothing
        Me.Label_DK5.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK5, "Label_DK5")
        Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK5.Name = "Label_DK5"
        Me.Label_DK5.StandardBackColor = True
        Me.Label_DK5.StandardFont = True
        Me.Label_DK5.StandardForeColor = True
        '
        'Label_DK6
        '
        Me.Label_DK6.AccessibleDescription = Nothing
        Me.Label_DK6.AccessibleName = Nothing
        Me.Label_DK6.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = True
        Me.Label_DK6.StandardFont = True
        Me.Label_DK6.StandardForeColor = True
        '
        'lblRouteDist
        '
        Me.lblRouteDist.AccessibleDescription = Nothing
        Me.lblRouteDist.AccessibleName = Nothing
        Me.lblRouteDist.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblRouteDist, "lblRouteDist")
        Me.lblRouteDist.BackColor = System.Drawing.Color.Transparent
        Me.lblRouteDist.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteDist.Name = "lblRouteDist"
        Me.lblRouteDist.StandardBackColor = True
        Me.lblRouteDist.StandardFont = True
        Me.lblRouteDist.StandardForeColor = True
        '
        'Label_DK11
        '
        Me.Label_DK11.AccessibleDescription = Nothing
        Me.Label_DK11.AccessibleName = Nothing
        Me.Label_DK11.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK11, "Label_DK11")
        Me.Label_DK11.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK11.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK11.Name = "Label_DK11"
        Me.Label_DK11.StandardBackColor = True
        Me.Label_DK11.StandardFont = True
        Me.Label_DK11.StandardForeColor = True
        '
        'Label_DK12
        '
        Me.Label_DK12.AccessibleDescription = Nothing
        Me.Label_DK12.AccessibleName = Nothing
        Me.Label_DK12.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK12, "Label_DK12")
        Me.Label_DK12.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK12.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK12.Name = "Label_DK12"
        Me.Label_DK12.StandardBackColor = True
        Me.Label_DK12.StandardFont = True
        Me.Label_DK12.StandardForeColor = True
        '
        'panWP
        '
        Me.panWP.AccessibleDescription = Nothing
        Me.panWP.AccessibleName = Nothing
        resources.ApplyResources(Me.panWP, "panWP")
        Me.panWP.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panWP.BackgroundImage = Nothing
        Me.panWP.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWP.BorderWidth = 3
        Me.panWP.Controls.Add(Me.btnWP_Plus)
        Me.panWP.Controls.Add(Me.btnWP_Minus)
        Me.panWP.Controls.Add(Me.lblWPNrTitel)
        Me.panWP.Controls.Add(Me.lblWPZeit)
        Me.panWP.Controls.Add(Me.lblWPETA)
        Me.panWP.Controls.Add(Me.Label_DK7)
        Me.panWP.Controls.Add(Me.Label_DK8)
        Me.panWP.Controls.Add(Me.lblWPNr)
        Me.panWP.Controls.Add(Me.lblWPDist)
        Me.panWP.Controls.Add(Me.Label_DK3)
        Me.panWP.Controls.Add(Me.Label_DK4)
        Me.panWP.Font = Nothing
        Me.panWP.Image = Nothing
        Me.panWP.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWP.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panWP.Name = "panWP"
        Me.panWP.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
        '
        'btnWP_Plus
        '
        Me.btnWP_Plus.AccessibleDescription = Nothing
        Me.btnWP_Plus.AccessibleName = Nothing
        Me.btnWP_Plus.Aktion = BelneNix.DKConst.enumProgrammState.Menu
        Me.btnWP_Plus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWP_Plus, "btnWP_Plus")
        Me.btnWP_Plus.BackgroundImage = Nothing
        Me.btnWP_Plus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnWP_Plus.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Plus.BorderWidth3D = 4
        Me.btnWP_Plus.CheckButton = False
        Me.btnWP_Plus.Checked = False
        Me.btnWP_Plus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Plus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Plus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Plus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Plus.CornerRoundness = 100
        Me.btnWP_Plus.FaktorHeight = CType(0.4!, Single)
        Me.btnWP_Plus.FaktorWidth = CType(0.8!, Single)
        Me.btnWP_Plus.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Plus.IlluminationAngle = 90
        Me.btnWP_Plus.Image = Nothing
        Me.btnWP_Plus.ImageChecked = Nothing
        Me.btnWP_Plus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnWP_Plus.InverseColors = False
        Me.btnWP_Plus.LocationX = -1.0!
        Me.btnWP_Plus.LocationY = -1.0!
        Me.btnWP_Plus.MenuBereich = BelneNix.DKConst.enumMenuBereich.Wegpunkt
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
        Me.btnWP_Minus.AccessibleDescription = Nothing
        Me.btnWP_Minus.AccessibleName = Nothing
        Me.btnWP_Minus.Aktion = BelneNix.DKConst.enumProgrammState.Menu
        Me.btnWP_Minus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWP_Minus, "btnWP_Minus")
        Me.btnWP_Minus.BackgroundImage = Nothing
        Me.btnWP_Minus.BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.Overlay
        Me.btnWP_Minus.BorderColor = System.Drawing.Color.LightGray
        Me.btnWP_Minus.BorderWidth3D = 4
        Me.btnWP_Minus.CheckButton = False
        Me.btnWP_Minus.Checked = False
        Me.btnWP_Minus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWP_Minus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Minus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWP_Minus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWP_Minus.CornerRoundness = 100
        Me.btnWP_Minus.FaktorHeight = CType(0.4!, Single)
        Me.btnWP_Minus.FaktorWidth = CType(0.8!, Single)
        Me.btnWP_Minus.ForeColor = System.Drawing.Color.Navy
        Me.btnWP_Minus.IlluminationAngle = 90
        Me.btnWP_Minus.Image = Nothing
        Me.btnWP_Minus.ImageChecked = Nothing
        Me.btnWP_Minus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnWP_Minus.InverseColors = False
        Me.btnWP_Minus.LocationX = -1.0!
        Me.btnWP_Minus.LocationY = -1.0!
        Me.btnWP_Minus.MenuBereich = BelneNix.DKConst.enumMenuBereich.Wegpunkt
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
        'lblWPNrTitel
        '
        Me.lblWPNrTitel.AccessibleDescription = Nothing
        Me.lblWPNrTitel.AccessibleName = Nothing
        Me.lblWPNrTitel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPNrTitel, "lblWPNrTitel")
        Me.lblWPNrTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblWPNrTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblWPNrTitel.Name = "lblWPNrTitel"
        Me.lblWPNrTitel.StandardBackColor = True
        Me.lblWPNrTitel.StandardFont = True
        Me.lblWPNrTitel.StandardForeColor = True
        '
        'lblWPZeit
        '
        Me.lblWPZeit.AccessibleDescription = Nothing
        Me.lblWPZeit.AccessibleName = Nothing
        Me.lblWPZeit.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPZeit, "lblWPZeit")
        Me.lblWPZeit.BackColor = System.Drawing.Color.Transparent
        Me.lblWPZeit.ForeColor = System.Drawing.Color.Navy
        Me.lblWPZeit.Name = "lblWPZeit"
        Me.lblWPZeit.StandardBackColor = True
        Me.lblWPZeit.StandardFont = True
        Me.lblWPZeit.StandardForeColor = True
        '
        'lblWPETA
        '
        Me.lblWPETA.AccessibleDescription = Nothing
        Me.lblWPETA.AccessibleName = Nothing
        Me.lblWPETA.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPETA, "lblWPETA")
        Me.lblWPETA.BackColor = System.Drawing.Color.Transparent
        Me.lblWPETA.ForeColor = System.Drawing.Color.Navy
        Me.lblWPETA.Name = "lblWPETA"
        Me.lblWPETA.StandardBackColor = True
        Me.lblWPETA.StandardFont = True
        Me.lblWPETA.StandardForeColor = True
        '
        'Label_DK7
        '
        Me.Label_DK7.AccessibleDescription = Nothing
        Me.Label_DK7.AccessibleName = Nothing
        Me.Label_DK7.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK7, "Label_DK7")
        Me.Label_DK7.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK7.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK7.Name = "Label_DK7"
        Me.Label_DK7.StandardBackColor = True
        Me.Label_DK7.StandardFont = True
        Me.Label_DK7.StandardForeColor = True
        '
        'Label_DK8
        '
        Me.Label_DK8.AccessibleDescription = Nothing
        Me.Label_DK8.AccessibleName = Nothing
        Me.Label_DK8.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK8, "Label_DK8")
        Me.Label_DK8.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK8.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK8.Name = "Label_DK8"
        Me.Label_DK8.StandardBackColor = True
        Me.Label_DK8.StandardFont = True
        Me.Label_DK8.StandardForeColor = True
        '
        'lblWPNr
        '
        Me.lblWPNr.AccessibleDescription = Nothing
        Me.lblWPNr.AccessibleName = Nothing
        Me.lblWPNr.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPNr, "lblWPNr")
        Me.lblWPNr.BackColor = System.Drawing.Color.Transparent
        Me.lblWPNr.ForeColor = System.Drawing.Color.Navy
        Me.lblWPNr.Name = "lblWPNr"
        Me.lblWPNr.StandardBackColor = True
        Me.lblWPNr.StandardFont = True
        Me.lblWPNr.StandardForeColor = True
        '
        'lblWPDist
        '
        Me.lblWPDist.AccessibleDescription = Nothing
        Me.lblWPDist.AccessibleName = Nothing
        Me.lblWPDist.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblWPDist, "lblWPDist")
        Me.lblWPDist.BackColor = System.Drawing.Color.Transparent
        Me.lblWPDist.ForeColor = System.Drawing.Color.Navy
        Me.lblWPDist.Name = "lblWPDist"
        Me.lblWPDist.StandardBackColor = True
        Me.lblWPDist.StandardFont = True
        Me.lblWPDist.StandardForeColor = True
        '
        'Label_DK3
        '
        Me.Label_DK3.AccessibleDescription = Nothing
        Me.Label_DK3.AccessibleName = Nothing
        Me.Label_DK3.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK3, "Label_DK3")
        Me.Label_DK3.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK3.Name = "Label_DK3"
        Me.Label_DK3.StandardBackColor = True
        Me.Label_DK3.StandardFont = True
        Me.Label_DK3.StandardForeColor = True
        '
        'Label_DK4
        '
        Me.Label_DK4.AccessibleDescription = Nothing
        Me.Label_DK4.AccessibleName = Nothing
        Me.Label_DK4.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK4, "Label_DK4")
        Me.Label_DK4.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK4.Name = "Label_DK4"
        Me.Label_DK4.StandardBackColor = True
        Me.Label_DK4.StandardFont = True
        Me.Label_DK4.StandardForeColor = True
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
        Me.panScalaSKK.Controls.Add(Me.panAblage)
        Me.panScalaSKK.Controls.Add(Me.lblSKK)
        Me.panScalaSKK.Controls.Add(Me.Label_DK18)
        Me.panScalaSKK.Font = Nothing
        Me.panScalaSKK.Image = Nothing
        Me.panScalaSKK.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panScalaSKK.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panScalaSKK.Name = "panScalaSKK"
        Me.panScalaSKK.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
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
        Me.panAblage.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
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
        Me.panAblageBild.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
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
        Me.panSoll.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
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
        'panNavData
        '
        Me.panNavData.AccessibleDescription = Nothing
        Me.panNavData.AccessibleName = Nothing
        resources.ApplyResources(Me.panNavData, "panNavData")
        Me.panNavData.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panNavData.BackgroundImage = Nothing
        Me.panNavData.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panNavData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panNavData.BorderWidth = 3
        Me.panNavData.Controls.Add(Me.Label_DK15)
        Me.panNavData.Controls.Add(Me.Label_DK16)
        Me.panNavData.Controls.Add(Me.lblBreiteGPS)
        Me.panNavData.Controls.Add(Me.lblLaengeGPS)
        Me.panNavData.Controls.Add(Me.lblBreiteGPS_NS)
        Me.panNavData.Controls.Add(Me.lblLaengeGPS_WE)
        Me.panNavData.Controls.Add(Me.lblVueg)
        Me.panNavData.Controls.Add(Me.lblKueG)
        Me.panNavData.Font = Nothing
        Me.panNavData.Image = Nothing
        Me.panNavData.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panNavData.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panNavData.Name = "panNavData"
        Me.panNavData.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
        '
        'Label_DK15
        '
        Me.Label_DK15.AccessibleDescription = Nothing
        Me.Label_DK15.AccessibleName = Nothing
        Me.Label_DK15.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK15, "Label_DK15")
        Me.Label_DK15.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK15.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK15.Name = "Label_DK15"
        Me.Label_DK15.StandardBackColor = True
        Me.Label_DK15.StandardFont = True
        Me.Label_DK15.StandardForeColor = True
        '
        'Label_DK16
        '
        Me.Label_DK16.AccessibleDescription = Nothing
        Me.Label_DK16.AccessibleName = Nothing
        Me.Label_DK16.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Label_DK16, "Label_DK16")
        Me.Label_DK16.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK16.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK16.Name = "Label_DK16"
        Me.Label_DK16.StandardBackColor = True
        Me.Label_DK16.StandardFont = True
        Me.Label_DK16.StandardForeColor = True
        '
        'lblBreiteGPS
        '
        Me.lblBreiteGPS.AccessibleDescription = Nothing
        Me.lblBreiteGPS.AccessibleName = Nothing
        Me.lblBreiteGPS.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblBreiteGPS, "lblBreiteGPS")
        Me.lblBreiteGPS.BackColor = System.Drawing.Color.Transparent
        Me.lblBreiteGPS.ForeColor = System.Drawing.Color.Navy
        Me.lblBreiteGPS.Name = "lblBreiteGPS"
        Me.lblBreiteGPS.StandardBackColor = True
        Me.lblBreiteGPS.StandardFont = True
        Me.lblBreiteGPS.StandardForeColor = True
        '
        'lblLaengeGPS
        '
        Me.lblLaengeGPS.AccessibleDescription = Nothing
        Me.lblLaengeGPS.AccessibleName = Nothing
        Me.lblLaengeGPS.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblLaengeGPS, "lblLaengeGPS")
        Me.lblLaengeGPS.BackColor = System.Drawing.Color.Transparent
        Me.lblLaengeGPS.ForeColor = System.Drawing.Color.Navy
        Me.lblLaengeGPS.Name = "lblLaengeGPS"
        Me.lblLaengeGPS.StandardBackColor = True
        Me.lblLaengeGPS.StandardFont = True
        Me.lblLaengeGPS.StandardForeColor = True
        '
        'lblBreiteGPS_NS
        '
        Me.lblBreiteGPS_NS.AccessibleDescription = Nothing
        Me.lblBreiteGPS_NS.AccessibleName = Nothing
        Me.lblBreiteGPS_NS.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblBreiteGPS_NS, "lblBreiteGPS_NS")
        Me.lblBreiteGPS_NS.BackColor = System.Drawing.Color.Transparent
        Me.lblBreiteGPS_NS.ForeColor = System.Drawing.Color.Navy
        Me.lblBreiteGPS_NS.Name = "lblBreiteGPS_NS"
        Me.lblBreiteGPS_NS.StandardBackColor = True
        Me.lblBreiteGPS_NS.StandardFont = True
        Me.lblBreiteGPS_NS.StandardForeColor = True
        '
        'lblLaengeGPS_WE
        '
        Me.lblLaengeGPS_WE.AccessibleDescription = Nothing
        Me.lblLaengeGPS_WE.AccessibleName = Nothing
        Me.lblLaengeGPS_WE.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblLaengeGPS_WE, "lblLaengeGPS_WE")
        Me.lblLaengeGPS_WE.BackColor = System.Drawing.Color.Transparent
        Me.lblLaengeGPS_WE.ForeColor = System.Drawing.Color.Navy
        Me.lblLaengeGPS_WE.Name = "lblLaengeGPS_WE"
        Me.lblLaengeGPS_WE.StandardBackColor = True
        Me.lblLaengeGPS_WE.StandardFont = True
        Me.lblLaengeGPS_WE.StandardForeColor = True
        '
        'lblVueg
        '
        Me.lblVueg.AccessibleDescription = Nothing
        Me.lblVueg.AccessibleName = Nothing
        Me.lblVueg.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblVueg, "lblVueg")
        Me.lblVueg.BackColor = System.Drawing.Color.Transparent
        Me.lblVueg.ForeColor = System.Drawing.Color.Navy
        Me.lblVueg.Name = "lblVueg"
        Me.lblVueg.StandardBackColor = True
        Me.lblVueg.StandardFont = True
        Me.lblVueg.StandardForeColor = True
        '
        'lblKueG
        '
        Me.lblKueG.AccessibleDescription = Nothing
        Me.lblKueG.AccessibleName = Nothing
        Me.lblKueG.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblKueG, "lblKueG")
        Me.lblKueG.BackColor = System.Drawing.Color.Transparent
        Me.lblKueG.ForeColor = System.Drawing.Color.Navy
        Me.lblKueG.Name = "lblKueG"
        Me.lblKueG.StandardBackColor = True
        Me.lblKueG.StandardFont = True
        Me.lblKueG.StandardForeColor = True
        '
        'panAllgemein
        '
        Me.panAllgemein.AccessibleDescription = Nothing
        Me.panAllgemein.AccessibleName = Nothing
        resources.ApplyResources(Me.panAllgemein, "panAllgemein")
        Me.panAllgemein.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panAllgemein.BackgroundImage = Nothing
        Me.panAllgemein.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panAllgemein.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAllgemein.BorderWidth = 3
        Me.panAllgemein.Controls.Add(Me.lblDatum)
        Me.panAllgemein.Controls.Add(Me.lblUhrzeit)
        Me.panAllgemein.Controls.Add(Me.lblGPSStatus)
        Me.panAllgemein.Font = Nothing
        Me.panAllgemein.Image = Nothing
        Me.panAllgemein.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panAllgemein.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panAllgemein.Name = "panAllgemein"
        Me.panAllgemein.Typ = BelneNix.PanelMenu_DK.enumTyp.Menu
        '
        'lblDatum
        '
        Me.lblDatum.AccessibleDescription = Nothing
        Me.lblDatum.AccessibleName = Nothing
        Me.lblDatum.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblDatum, "lblDatum")
        Me.lblDatum.BackColor = System.Drawing.Color.Transparent
        Me.lblDatum.ForeColor = System.Drawing.Color.Navy
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.StandardBackColor = True
        Me.lblDatum.StandardFont = True
        Me.lblDatum.StandardForeColor = True
        '
        'lblUhrzeit
        '
        Me.lblUhrzeit.AccessibleDescription = Nothing
        Me.lblUhrzeit.AccessibleName = Nothing
        Me.lblUhrzeit.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblUhrzeit, "lblUhrzeit")
        Me.lblUhrzeit.BackColor = System.Drawing.Color.Transparent
        Me.lblUhrzeit.ForeColor = System.Drawing.Color.Navy
        Me.lblUhrzeit.Name = "lblUhrzeit"
        Me.lblUhrzeit.StandardBackColor = True
        Me.lblUhrzeit.StandardFont = True
        Me.lblUhrzeit.StandardForeColor = True
        '
        'lblGPSStatus
        '
        Me.lblGPSStatus.AccessibleDescription = Nothing
        Me.lblGPSStatus.AccessibleName = Nothing
        Me.lblGPSStatus.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblGPSStatus, "lblGPSStatus")
        Me.lblGPSStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblGPSStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblGPSStatus.Name = "lblGPSStatus"
        Me.lblGPSStatus.StandardBackColor = True
        Me.lblGPSStatus.StandardFont = True
        Me.lblGPSStatus.StandardForeColor = True
        '
        'ucKurspilot
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.pbBack)
        Me.Name = "ucKurspilot"
        Me.pbBack.ResumeLayout(False)
        Me.panRouten.ResumeLayout(False)
        Me.panRouten.PerformLayout()
        Me.panWP.ResumeLayout(False)
        Me.panWP.PerformLayout()
        Me.panScalaSKK.ResumeLayout(False)
        Me.panScalaSKK.PerformLayout()
        Me.panAblage.ResumeLayout(False)
        Me.panSoll.ResumeLayout(False)
        Me.panNavData.ResumeLayout(False)
        Me.panNavData.PerformLayout()
        Me.panAllgemein.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbBack As BelneNix.PanelMenu_DK
    Friend WithEvents panRouten As BelneNix.PanelMenu_DK
    Friend WithEvents lblRoutenPktAnzTitel As BelneNix.Label_DK
    Friend WithEvents lblRouteAnz As BelneNix.Label_DK
    Friend WithEvents lblRouteZeit As BelneNix.Label_DK
    Friend WithEvents lblRouteETA As BelneNix.Label_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents lblRouteDist As BelneNix.Label_DK
    Friend WithEvents Label_DK11 As BelneNix.Label_DK
    Friend WithEvents Label_DK12 As BelneNix.Label_DK
    Friend WithEvents panWP As BelneNix.PanelMenu_DK
    Friend WithEvents btnWP_Plus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnWP_Minus As BelneNix.ButtonMenu_DK
    Friend WithEvents lblWPNrTitel As BelneNix.Label_DK
    Friend WithEvents lblWPZeit As BelneNix.Label_DK
    Friend WithEvents lblWPETA As BelneNix.Label_DK
    Friend WithEvents Label_DK7 As BelneNix.Label_DK
    Friend WithEvents Label_DK8 As BelneNix.Label_DK
    Friend WithEvents lblWPNr As BelneNix.Label_DK
    Friend WithEvents lblWPDist As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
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
    Friend WithEvents panNavData As BelneNix.PanelMenu_DK
    Friend WithEvents Label_DK15 As BelneNix.Label_DK
    Friend WithEvents Label_DK16 As BelneNix.Label_DK
    Friend WithEvents lblBreiteGPS As BelneNix.Label_DK
    Friend WithEvents lblLaengeGPS As BelneNix.Label_DK
    Friend WithEvents lblBreiteGPS_NS As BelneNix.Label_DK
    Friend WithEvents lblLaengeGPS_WE As BelneNix.Label_DK
    Friend WithEvents lblVueg As BelneNix.Label_DK
    Friend WithEvents lblKueG As BelneNix.Label_DK
    Friend WithEvents panAllgemein As BelneNix.PanelMenu_DK
    Friend WithEvents lblDatum As BelneNix.Label_DK
    Friend WithEvents lblUhrzeit As BelneNix.Label_DK
    Friend WithEvents lblGPSStatus As BelneNix.Label_DK

End Class
