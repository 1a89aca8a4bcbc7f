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
        Me.panSchatztruhe = New BelneNix.Panel_DK
        Me.btnST_Wetterlegende = New BelneNix.Button_DK
        Me.lblSchiff = New BelneNix.Label_DK
        Me.lblVistanaut = New BelneNix.Label_DK
        Me.lblInformationen = New BelneNix.Label_DK
        Me.btnST_HafenPicto = New BelneNix.Button_DK
        Me.btnST_Yachtdaten = New BelneNix.Button_DK
        Me.btnST_Wind = New BelneNix.Button_DK
        Me.btnST_Wetterkarte = New BelneNix.Button_DK
        Me.btnST_Warn = New BelneNix.Button_DK
        Me.btnST_VTGebiete = New BelneNix.Button_DK
        Me.btnST_Wetterstation = New BelneNix.Button_DK
        Me.btnST_Segel = New BelneNix.Button_DK
        Me.btnST_Seegang = New BelneNix.Button_DK
        Me.btnST_MnuPicto = New BelneNix.Button_DK
        Me.btnST_Netz = New BelneNix.Button_DK
        Me.btnST_Flaggen = New BelneNix.Button_DK
        Me.btnST_CopyRight = New BelneNix.Button_DK
        Me.btnCancel = New BelneNix.Button_DK
        Me.PanelMenu_DK1 = New BelneNix.Panel_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.lblSprache = New BelneNix.Label_DK
        Me.btnSprache_DK = New BelneNix.Button_DK
        Me.btnSprache_E = New BelneNix.Button_DK
        Me.btnSprache_DE = New BelneNix.Button_DK
        Me.btnLayout = New BelneNix.Button_DK
        Me.btnST_KartenImport = New BelneNix.Button_DK
        Me.btnST_Systemeinst = New BelneNix.Button_DK
        Me.btnST_SatInfo = New BelneNix.Button_DK
        Me.ToolTip_DK1 = New BelneNix.ToolTip_DK
        Me.panSchatztruhe.SuspendLayout()
        Me.PanelMenu_DK1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panSchatztruhe
        '
        Me.panSchatztruhe.AccessibleDescription = Nothing
        Me.panSchatztruhe.AccessibleName = Nothing
        resources.ApplyResources(Me.panSchatztruhe, "panSchatztruhe")
        Me.panSchatztruhe.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panSchatztruhe.BackgroundImage = Nothing
        Me.panSchatztruhe.BorderColor = System.Drawing.Color.Navy
        Me.panSchatztruhe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSchatztruhe.BorderWidth = 2
        Me.panSchatztruhe.Controls.Add(Me.btnST_Wetterlegende)
        Me.panSchatztruhe.Controls.Add(Me.lblSchiff)
        Me.panSchatztruhe.Controls.Add(Me.lblVistanaut)
        Me.panSchatztruhe.Controls.Add(Me.lblInformationen)
        Me.panSchatztruhe.Controls.Add(Me.btnST_HafenPicto)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Yachtdaten)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Wind)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Wetterkarte)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Warn)
        Me.panSchatztruhe.Controls.Add(Me.btnST_VTGebiete)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Wetterstation)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Segel)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Seegang)
        Me.panSchatztruhe.Controls.Add(Me.btnST_MnuPicto)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Netz)
        Me.panSchatztruhe.Controls.Add(Me.btnST_Flaggen)
        Me.panSchatztruhe.Controls.Add(Me.btnST_CopyRight)
        Me.panSchatztruhe.ForeColor = System.Drawing.Color.Navy
        Me.panSchatztruhe.Image = Nothing
        Me.panSchatztruhe.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panSchatztruhe.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panSchatztruhe.Name = "panSchatztruhe"
        Me.ToolTip_DK1.SetToolTip(Me.panSchatztruhe, resources.GetString("panSchatztruhe.ToolTip"))
        Me.panSchatztruhe.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'btnST_Wetterlegende
        '
        Me.btnST_Wetterlegende.AccessibleDescription = Nothing
        Me.btnST_Wetterlegende.AccessibleName = Nothing
        Me.btnST_Wetterlegende.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Wetterlegende, "btnST_Wetterlegende")
        Me.btnST_Wetterlegende.BackgroundImage = Nothing
        Me.btnST_Wetterlegende.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Wetterlegende.CheckButton = False
        Me.btnST_Wetterlegende.Checked = False
        Me.btnST_Wetterlegende.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Wetterlegende.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wetterlegende.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wetterlegende.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Wetterlegende.CornerRoundness = 100
        Me.btnST_Wetterlegende.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Wetterlegende.IlluminationAngle = 85
        Me.btnST_Wetterlegende.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.WetterLegende
        Me.btnST_Wetterlegende.ImageChecked = Nothing
        Me.btnST_Wetterlegende.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Wetterlegende.InverseColors = False
        Me.btnST_Wetterlegende.MenuElement = False
        Me.btnST_Wetterlegende.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Wetterlegende.Name = "btnST_Wetterlegende"
        Me.btnST_Wetterlegende.Opacity = 100
        Me.btnST_Wetterlegende.OpacityOnChecked = 100
        Me.btnST_Wetterlegende.OpacityOnMouseMove = 100
        Me.btnST_Wetterlegende.PressButton = False
        Me.btnST_Wetterlegende.PressButtonDelayFirstEvent = True
        Me.btnST_Wetterlegende.PressButtonIntervall = 100
        Me.btnST_Wetterlegende.RadioButton = False
        Me.btnST_Wetterlegende.RadioButtonKennung = ""
        Me.btnST_Wetterlegende.StandardBlendMode = True
        Me.btnST_Wetterlegende.StandardBorderSize = True
        Me.btnST_Wetterlegende.StandardBorderWidth3D = True
        Me.btnST_Wetterlegende.StandardCornerRoundness = True
        Me.btnST_Wetterlegende.StandardForeColor = True
        Me.btnST_Wetterlegende.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Wetterlegende, resources.GetString("btnST_Wetterlegende.ToolTip"))
        Me.btnST_Wetterlegende.UseVisualStyleBackColor = True
        '
        'lblSchiff
        '
        Me.lblSchiff.AccessibleDescription = Nothing
        Me.lblSchiff.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSchiff, "lblSchiff")
        Me.lblSchiff.BackColor = System.Drawing.Color.Transparent
        Me.lblSchiff.ForeColor = System.Drawing.Color.Navy
        Me.lblSchiff.Name = "lblSchiff"
        Me.lblSchiff.StandardBackColor = True
        Me.lblSchiff.StandardFont = True
        Me.lblSchiff.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblSchiff, resources.GetString("lblSchiff.ToolTip"))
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
        Me.lblVistanaut.StandardFont = True
        Me.lblVistanaut.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblVistanaut, resources.GetString("lblVistanaut.ToolTip"))
        '
        'lblInformationen
        '
        Me.lblInformationen.AccessibleDescription = Nothing
        Me.lblInformationen.AccessibleName = Nothing
        resources.ApplyResources(Me.lblInformationen, "lblInformationen")
        Me.lblInformationen.BackColor = System.Drawing.Color.Transparent
        Me.lblInformationen.ForeColor = System.Drawing.Color.Navy
        Me.lblInformationen.Name = "lblInformationen"
        Me.lblInformationen.StandardBackColor = True
        Me.lblInformationen.StandardFont = True
        Me.lblInformationen.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblInformationen, resources.GetString("lblInformationen.ToolTip"))
        '
        'btnST_HafenPicto
        '
        Me.btnST_HafenPicto.AccessibleDescription = Nothing
        Me.btnST_HafenPicto.AccessibleName = Nothing
        Me.btnST_HafenPicto.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_HafenPicto, "btnST_HafenPicto")
        Me.btnST_HafenPicto.BackgroundImage = Nothing
        Me.btnST_HafenPicto.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_HafenPicto.CheckButton = False
        Me.btnST_HafenPicto.Checked = False
        Me.btnST_HafenPicto.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_HafenPicto.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_HafenPicto.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_HafenPicto.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_HafenPicto.CornerRoundness = 100
        Me.btnST_HafenPicto.ForeColor = System.Drawing.Color.Navy
        Me.btnST_HafenPicto.IlluminationAngle = 85
        Me.btnST_HafenPicto.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.HafenHandbuch
        Me.btnST_HafenPicto.ImageChecked = Nothing
        Me.btnST_HafenPicto.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_HafenPicto.InverseColors = False
        Me.btnST_HafenPicto.MenuElement = False
        Me.btnST_HafenPicto.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_HafenPicto.Name = "btnST_HafenPicto"
        Me.btnST_HafenPicto.Opacity = 100
        Me.btnST_HafenPicto.OpacityOnChecked = 100
        Me.btnST_HafenPicto.OpacityOnMouseMove = 100
        Me.btnST_HafenPicto.PressButton = False
        Me.btnST_HafenPicto.PressButtonDelayFirstEvent = True
        Me.btnST_HafenPicto.PressButtonIntervall = 100
        Me.btnST_HafenPicto.RadioButton = False
        Me.btnST_HafenPicto.RadioButtonKennung = ""
        Me.btnST_HafenPicto.StandardBlendMode = True
        Me.btnST_HafenPicto.StandardBorderSize = True
        Me.btnST_HafenPicto.StandardBorderWidth3D = True
        Me.btnST_HafenPicto.StandardCornerRoundness = True
        Me.btnST_HafenPicto.StandardForeColor = True
        Me.btnST_HafenPicto.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_HafenPicto, resources.GetString("btnST_HafenPicto.ToolTip"))
        Me.btnST_HafenPicto.UseVisualStyleBackColor = True
        '
        'btnST_Yachtdaten
        '
        Me.btnST_Yachtdaten.AccessibleDescription = Nothing
        Me.btnST_Yachtdaten.AccessibleName = Nothing
        Me.btnST_Yachtdaten.AlwaysDisabled = True
        resources.ApplyResources(Me.btnST_Yachtdaten, "btnST_Yachtdaten")
        Me.btnST_Yachtdaten.BackgroundImage = Nothing
        Me.btnST_Yachtdaten.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Yachtdaten.CheckButton = False
        Me.btnST_Yachtdaten.Checked = False
        Me.btnST_Yachtdaten.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Yachtdaten.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Yachtdaten.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Yachtdaten.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Yachtdaten.CornerRoundness = 100
        Me.btnST_Yachtdaten.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Yachtdaten.IlluminationAngle = 85
        Me.btnST_Yachtdaten.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.yachtdat
        Me.btnST_Yachtdaten.ImageChecked = Nothing
        Me.btnST_Yachtdaten.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Yachtdaten.InverseColors = False
        Me.btnST_Yachtdaten.MenuElement = False
        Me.btnST_Yachtdaten.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Yachtdaten.Name = "btnST_Yachtdaten"
        Me.btnST_Yachtdaten.Opacity = 100
        Me.btnST_Yachtdaten.OpacityOnChecked = 100
        Me.btnST_Yachtdaten.OpacityOnMouseMove = 100
        Me.btnST_Yachtdaten.PressButton = False
        Me.btnST_Yachtdaten.PressButtonDelayFirstEvent = True
        Me.btnST_Yachtdaten.PressButtonIntervall = 100
        Me.btnST_Yachtdaten.RadioButton = False
        Me.btnST_Yachtdaten.RadioButtonKennung = ""
        Me.btnST_Yachtdaten.StandardBlendMode = True
        Me.btnST_Yachtdaten.StandardBorderSize = True
        Me.btnST_Yachtdaten.StandardBorderWidth3D = True
        Me.btnST_Yachtdaten.StandardCornerRoundness = True
        Me.btnST_Yachtdaten.StandardForeColor = True
        Me.btnST_Yachtdaten.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Yachtdaten, resources.GetString("btnST_Yachtdaten.ToolTip"))
        Me.btnST_Yachtdaten.UseVisualStyleBackColor = True
        '
        'btnST_Wind
        '
        Me.btnST_Wind.AccessibleDescription = Nothing
        Me.btnST_Wind.AccessibleName = Nothing
        Me.btnST_Wind.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Wind, "btnST_Wind")
        Me.btnST_Wind.BackgroundImage = Nothing
        Me.btnST_Wind.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Wind.CheckButton = False
        Me.btnST_Wind.Checked = False
        Me.btnST_Wind.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Wind.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wind.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wind.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Wind.CornerRoundness = 100
        Me.btnST_Wind.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Wind.IlluminationAngle = 85
        Me.btnST_Wind.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Wind
        Me.btnST_Wind.ImageChecked = Nothing
        Me.btnST_Wind.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Wind.InverseColors = False
        Me.btnST_Wind.MenuElement = False
        Me.btnST_Wind.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Wind.Name = "btnST_Wind"
        Me.btnST_Wind.Opacity = 100
        Me.btnST_Wind.OpacityOnChecked = 100
        Me.btnST_Wind.OpacityOnMouseMove = 100
        Me.btnST_Wind.PressButton = False
        Me.btnST_Wind.PressButtonDelayFirstEvent = True
        Me.btnST_Wind.PressButtonIntervall = 100
        Me.btnST_Wind.RadioButton = False
        Me.btnST_Wind.RadioButtonKennung = ""
        Me.btnST_Wind.StandardBlendMode = True
        Me.btnST_Wind.StandardBorderSize = True
        Me.btnST_Wind.StandardBorderWidth3D = True
        Me.btnST_Wind.StandardCornerRoundness = True
        Me.btnST_Wind.StandardForeColor = True
        Me.btnST_Wind.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Wind, resources.GetString("btnST_Wind.ToolTip"))
        Me.btnST_Wind.UseVisualStyleBackColor = True
        '
        'btnST_Wetterkarte
        '
        Me.btnST_Wetterkarte.AccessibleDescription = Nothing
        Me.btnST_Wetterkarte.AccessibleName = Nothing
        Me.btnST_Wetterkarte.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Wetterkarte, "btnST_Wetterkarte")
        Me.btnST_Wetterkarte.BackgroundImage = Nothing
        Me.btnST_Wetterkarte.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Wetterkarte.CheckButton = False
        Me.btnST_Wetterkarte.Checked = False
        Me.btnST_Wetterkarte.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Wetterkarte.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wetterkarte.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wetterkarte.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Wetterkarte.CornerRoundness = 100
        Me.btnST_Wetterkarte.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Wetterkarte.IlluminationAngle = 85
        Me.btnST_Wetterkarte.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Wetter
        Me.btnST_Wetterkarte.ImageChecked = Nothing
        Me.btnST_Wetterkarte.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Wetterkarte.InverseColors = False
        Me.btnST_Wetterkarte.MenuElement = False
        Me.btnST_Wetterkarte.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Wetterkarte.Name = "btnST_Wetterkarte"
        Me.btnST_Wetterkarte.Opacity = 100
        Me.btnST_Wetterkarte.OpacityOnChecked = 100
        Me.btnST_Wetterkarte.OpacityOnMouseMove = 100
        Me.btnST_Wetterkarte.PressButton = False
        Me.btnST_Wetterkarte.PressButtonDelayFirstEvent = True
        Me.btnST_Wetterkarte.PressButtonIntervall = 100
        Me.btnST_Wetterkarte.RadioButton = False
        Me.btnST_Wetterkarte.RadioButtonKennung = ""
        Me.btnST_Wetterkarte.StandardBlendMode = True
        Me.btnST_Wetterkarte.StandardBorderSize = True
        Me.btnST_Wetterkarte.StandardBorderWidth3D = True
        Me.btnST_Wetterkarte.StandardCornerRoundness = True
        Me.btnST_Wetterkarte.StandardForeColor = True
        Me.btnST_Wetterkarte.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Wetterkarte, resources.GetString("btnST_Wetterkarte.ToolTip"))
        Me.btnST_Wetterkarte.UseVisualStyleBackColor = True
        '
        'btnST_Warn
        '
        Me.btnST_Warn.AccessibleDescription = Nothing
        Me.btnST_Warn.AccessibleName = Nothing
        Me.btnST_Warn.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Warn, "btnST_Warn")
        Me.btnST_Warn.BackgroundImage = Nothing
        Me.btnST_Warn.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Warn.CheckButton = False
        Me.btnST_Warn.Checked = False
        Me.btnST_Warn.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Warn.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Warn.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Warn.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Warn.CornerRoundness = 100
        Me.btnST_Warn.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Warn.IlluminationAngle = 85
        Me.btnST_Warn.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Warngebiete
        Me.btnST_Warn.ImageChecked = Nothing
        Me.btnST_Warn.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Warn.InverseColors = False
        Me.btnST_Warn.MenuElement = False
        Me.btnST_Warn.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Warn.Name = "btnST_Warn"
        Me.btnST_Warn.Opacity = 100
        Me.btnST_Warn.OpacityOnChecked = 100
        Me.btnST_Warn.OpacityOnMouseMove = 100
        Me.btnST_Warn.PressButton = False
        Me.btnST_Warn.PressButtonDelayFirstEvent = True
        Me.btnST_Warn.PressButtonIntervall = 100
        Me.btnST_Warn.RadioButton = False
        Me.btnST_Warn.RadioButtonKennung = ""
        Me.btnST_Warn.StandardBlendMode = True
        Me.btnST_Warn.StandardBorderSize = True
        Me.btnST_Warn.StandardBorderWidth3D = True
        Me.btnST_Warn.StandardCornerRoundness = True
        Me.btnST_Warn.StandardForeColor = True
        Me.btnST_Warn.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Warn, resources.GetString("btnST_Warn.ToolTip"))
        Me.btnST_Warn.UseVisualStyleBackColor = True
        '
        'btnST_VTGebiete
        '
        Me.btnST_VTGebiete.AccessibleDescription = Nothing
        Me.btnST_VTGebiete.AccessibleName = Nothing
        Me.btnST_VTGebiete.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_VTGebiete, "btnST_VTGebiete")
        Me.btnST_VTGebiete.BackgroundImage = Nothing
        Me.btnST_VTGebiete.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_VTGebiete.CheckButton = False
        Me.btnST_VTGebiete.Checked = False
        Me.btnST_VTGebiete.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_VTGebiete.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_VTGebiete.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_VTGebiete.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_VTGebiete.CornerRoundness = 100
        Me.btnST_VTGebiete.ForeColor = System.Drawing.Color.Navy
        Me.btnST_VTGebiete.IlluminationAngle = 85
        Me.btnST_VTGebiete.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Trennungsgebiete
        Me.btnST_VTGebiete.ImageChecked = Nothing
        Me.btnST_VTGebiete.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_VTGebiete.InverseColors = False
        Me.btnST_VTGebiete.MenuElement = False
        Me.btnST_VTGebiete.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_VTGebiete.Name = "btnST_VTGebiete"
        Me.btnST_VTGebiete.Opacity = 100
        Me.btnST_VTGebiete.OpacityOnChecked = 100
        Me.btnST_VTGebiete.OpacityOnMouseMove = 100
        Me.btnST_VTGebiete.PressButton = False
        Me.btnST_VTGebiete.PressButtonDelayFirstEvent = True
        Me.btnST_VTGebiete.PressButtonIntervall = 100
        Me.btnST_VTGebiete.RadioButton = False
        Me.btnST_VTGebiete.RadioButtonKennung = ""
        Me.btnST_VTGebiete.StandardBlendMode = True
        Me.btnST_VTGebiete.StandardBorderSize = True
        Me.btnST_VTGebiete.StandardBorderWidth3D = True
        Me.btnST_VTGebiete.StandardCornerRoundness = True
        Me.btnST_VTGebiete.StandardForeColor = True
        Me.btnST_VTGebiete.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_VTGebiete, resources.GetString("btnST_VTGebiete.ToolTip"))
        Me.btnST_VTGebiete.UseVisualStyleBackColor = True
        '
        'btnST_Wetterstation
        '
        Me.btnST_Wetterstation.AccessibleDescription = Nothing
        Me.btnST_Wetterstation.AccessibleName = Nothing
        Me.btnST_Wetterstation.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Wetterstation, "btnST_Wetterstation")
        Me.btnST_Wetterstation.BackgroundImage = Nothing
        Me.btnST_Wetterstation.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Wetterstation.CheckButton = False
        Me.btnST_Wetterstation.Checked = False
        Me.btnST_Wetterstation.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Wetterstation.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wetterstation.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Wetterstation.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Wetterstation.CornerRoundness = 100
        Me.btnST_Wetterstation.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Wetterstation.IlluminationAngle = 85
        Me.btnST_Wetterstation.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Sender
        Me.btnST_Wetterstation.ImageChecked = Nothing
        Me.btnST_Wetterstation.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Wetterstation.InverseColors = False
        Me.btnST_Wetterstation.MenuElement = False
        Me.btnST_Wetterstation.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Wetterstation.Name = "btnST_Wetterstation"
        Me.btnST_Wetterstation.Opacity = 100
        Me.btnST_Wetterstation.OpacityOnChecked = 100
        Me.btnST_Wetterstation.OpacityOnMouseMove = 100
        Me.btnST_Wetterstation.PressButton = False
        Me.btnST_Wetterstation.PressButtonDelayFirstEvent = True
        Me.btnST_Wetterstation.PressButtonIntervall = 100
        Me.btnST_Wetterstation.RadioButton = False
        Me.btnST_Wetterstation.RadioButtonKennung = ""
        Me.btnST_Wetterstation.StandardBlendMode = True
        Me.btnST_Wetterstation.StandardBorderSize = True
        Me.btnST_Wetterstation.StandardBorderWidth3D = True
        Me.btnST_Wetterstation.StandardCornerRoundness = True
        Me.btnST_Wetterstation.StandardForeColor = True
        Me.btnST_Wetterstation.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Wetterstation, resources.GetString("btnST_Wetterstation.ToolTip"))
        Me.btnST_Wetterstation.UseVisualStyleBackColor = True
        '
        'btnST_Segel
        '
        Me.btnST_Segel.AccessibleDescription = Nothing
        Me.btnST_Segel.AccessibleName = Nothing
        Me.btnST_Segel.AlwaysDisabled = True
        resources.ApplyResources(Me.btnST_Segel, "btnST_Segel")
        Me.btnST_Segel.BackgroundImage = Nothing
        Me.btnST_Segel.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Segel.CheckButton = False
        Me.btnST_Segel.Checked = False
        Me.btnST_Segel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Segel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Segel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Segel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Segel.CornerRoundness = 100
        Me.btnST_Segel.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Segel.IlluminationAngle = 85
        Me.btnST_Segel.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Segelparameter
        Me.btnST_Segel.ImageChecked = Nothing
        Me.btnST_Segel.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Segel.InverseColors = False
        Me.btnST_Segel.MenuElement = False
        Me.btnST_Segel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Segel.Name = "btnST_Segel"
        Me.btnST_Segel.Opacity = 100
        Me.btnST_Segel.OpacityOnChecked = 100
        Me.btnST_Segel.OpacityOnMouseMove = 100
        Me.btnST_Segel.PressButton = False
        Me.btnST_Segel.PressButtonDelayFirstEvent = True
        Me.btnST_Segel.PressButtonIntervall = 100
        Me.btnST_Segel.RadioButton = False
        Me.btnST_Segel.RadioButtonKennung = ""
        Me.btnST_Segel.StandardBlendMode = True
        Me.btnST_Segel.StandardBorderSize = True
        Me.btnST_Segel.StandardBorderWidth3D = True
        Me.btnST_Segel.StandardCornerRoundness = True
        Me.btnST_Segel.StandardForeColor = True
        Me.btnST_Segel.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Segel, resources.GetString("btnST_Segel.ToolTip"))
        Me.btnST_Segel.UseVisualStyleBackColor = True
        '
        'btnST_Seegang
        '
        Me.btnST_Seegang.AccessibleDescription = Nothing
        Me.btnST_Seegang.AccessibleName = Nothing
        Me.btnST_Seegang.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Seegang, "btnST_Seegang")
        Me.btnST_Seegang.BackgroundImage = Nothing
        Me.btnST_Seegang.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Seegang.CheckButton = False
        Me.btnST_Seegang.Checked = False
        Me.btnST_Seegang.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Seegang.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Seegang.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Seegang.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Seegang.CornerRoundness = 100
        Me.btnST_Seegang.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Seegang.IlluminationAngle = 85
        Me.btnST_Seegang.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Seegang
        Me.btnST_Seegang.ImageChecked = Nothing
        Me.btnST_Seegang.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Seegang.InverseColors = False
        Me.btnST_Seegang.MenuElement = False
        Me.btnST_Seegang.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Seegang.Name = "btnST_Seegang"
        Me.btnST_Seegang.Opacity = 100
        Me.btnST_Seegang.OpacityOnChecked = 100
        Me.btnST_Seegang.OpacityOnMouseMove = 100
        Me.btnST_Seegang.PressButton = False
        Me.btnST_Seegang.PressButtonDelayFirstEvent = True
        Me.btnST_Seegang.PressButtonIntervall = 100
        Me.btnST_Seegang.RadioButton = False
        Me.btnST_Seegang.RadioButtonKennung = ""
        Me.btnST_Seegang.StandardBlendMode = True
        Me.btnST_Seegang.StandardBorderSize = True
        Me.btnST_Seegang.StandardBorderWidth3D = True
        Me.btnST_Seegang.StandardCornerRoundness = True
        Me.btnST_Seegang.StandardForeColor = True
        Me.btnST_Seegang.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Seegang, resources.GetString("btnST_Seegang.ToolTip"))
        Me.btnST_Seegang.UseVisualStyleBackColor = True
        '
        'btnST_MnuPicto
        '
        Me.btnST_MnuPicto.AccessibleDescription = Nothing
        Me.btnST_MnuPicto.AccessibleName = Nothing
        Me.btnST_MnuPicto.AlwaysDisabled = True
        resources.ApplyResources(Me.btnST_MnuPicto, "btnST_MnuPicto")
        Me.btnST_MnuPicto.BackgroundImage = Nothing
        Me.btnST_MnuPicto.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_MnuPicto.CheckButton = False
        Me.btnST_MnuPicto.Checked = False
        Me.btnST_MnuPicto.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_MnuPicto.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_MnuPicto.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_MnuPicto.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_MnuPicto.CornerRoundness = 100
        Me.btnST_MnuPicto.ForeColor = System.Drawing.Color.Navy
        Me.btnST_MnuPicto.IlluminationAngle = 85
        Me.btnST_MnuPicto.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Logo
        Me.btnST_MnuPicto.ImageChecked = Nothing
        Me.btnST_MnuPicto.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_MnuPicto.InverseColors = False
        Me.btnST_MnuPicto.MenuElement = False
        Me.btnST_MnuPicto.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_MnuPicto.Name = "btnST_MnuPicto"
        Me.btnST_MnuPicto.Opacity = 100
        Me.btnST_MnuPicto.OpacityOnChecked = 100
        Me.btnST_MnuPicto.OpacityOnMouseMove = 100
        Me.btnST_MnuPicto.PressButton = False
        Me.btnST_MnuPicto.PressButtonDelayFirstEvent = True
        Me.btnST_MnuPicto.PressButtonIntervall = 100
        Me.btnST_MnuPicto.RadioButton = False
        Me.btnST_MnuPicto.RadioButtonKennung = ""
        Me.btnST_MnuPicto.StandardBlendMode = True
        Me.btnST_MnuPicto.StandardBorderSize = True
        Me.btnST_MnuPicto.StandardBorderWidth3D = True
        Me.btnST_MnuPicto.StandardCornerRoundness = True
        Me.btnST_MnuPicto.StandardForeColor = True
        Me.btnST_MnuPicto.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_MnuPicto, resources.GetString("btnST_MnuPicto.ToolTip"))
        Me.btnST_MnuPicto.UseVisualStyleBackColor = True
        '
        'btnST_Netz
        '
        Me.btnST_Netz.AccessibleDescription = Nothing
        Me.btnST_Netz.AccessibleName = Nothing
        Me.btnST_Netz.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Netz, "btnST_Netz")
        Me.btnST_Netz.BackgroundImage = Nothing
        Me.btnST_Netz.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Netz.CheckButton = False
        Me.btnST_Netz.Checked = False
        Me.btnST_Netz.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Netz.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Netz.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Netz.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Netz.CornerRoundness = 100
        Me.btnST_Netz.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Netz.IlluminationAngle = 85
        Me.btnST_Netz.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Netze
        Me.btnST_Netz.ImageChecked = Nothing
        Me.btnST_Netz.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Netz.InverseColors = False
        Me.btnST_Netz.MenuElement = False
        Me.btnST_Netz.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Netz.Name = "btnST_Netz"
        Me.btnST_Netz.Opacity = 100
        Me.btnST_Netz.OpacityOnChecked = 100
        Me.btnST_Netz.OpacityOnMouseMove = 100
        Me.btnST_Netz.PressButton = False
        Me.btnST_Netz.PressButtonDelayFirstEvent = True
        Me.btnST_Netz.PressButtonIntervall = 100
        Me.btnST_Netz.RadioButton = False
        Me.btnST_Netz.RadioButtonKennung = ""
        Me.btnST_Netz.StandardBlendMode = True
        Me.btnST_Netz.StandardBorderSize = True
        Me.btnST_Netz.StandardBorderWidth3D = True
        Me.btnST_Netz.StandardCornerRoundness = True
        Me.btnST_Netz.StandardForeColor = True
        Me.btnST_Netz.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Netz, resources.GetString("btnST_Netz.ToolTip"))
        Me.btnST_Netz.UseVisualStyleBackColor = True
        '
        'btnST_Flaggen
        '
        Me.btnST_Flaggen.AccessibleDescription = Nothing
        Me.btnST_Flaggen.AccessibleName = Nothing
        Me.btnST_Flaggen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Flaggen, "btnST_Flaggen")
        Me.btnST_Flaggen.BackgroundImage = Nothing
        Me.btnST_Flaggen.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Flaggen.CheckButton = False
        Me.btnST_Flaggen.Checked = False
        Me.btnST_Flaggen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Flaggen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Flaggen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Flaggen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Flaggen.CornerRoundness = 100
        Me.btnST_Flaggen.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Flaggen.IlluminationAngle = 85
        Me.btnST_Flaggen.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Flaggen
        Me.btnST_Flaggen.ImageChecked = Nothing
        Me.btnST_Flaggen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Flaggen.InverseColors = False
        Me.btnST_Flaggen.MenuElement = False
        Me.btnST_Flaggen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Flaggen.Name = "btnST_Flaggen"
        Me.btnST_Flaggen.Opacity = 100
        Me.btnST_Flaggen.OpacityOnChecked = 100
        Me.btnST_Flaggen.OpacityOnMouseMove = 100
        Me.btnST_Flaggen.PressButton = False
        Me.btnST_Flaggen.PressButtonDelayFirstEvent = True
        Me.btnST_Flaggen.PressButtonIntervall = 100
        Me.btnST_Flaggen.RadioButton = False
        Me.btnST_Flaggen.RadioButtonKennung = ""
        Me.btnST_Flaggen.StandardBlendMode = True
        Me.btnST_Flaggen.StandardBorderSize = True
        Me.btnST_Flaggen.StandardBorderWidth3D = True
        Me.btnST_Flaggen.StandardCornerRoundness = True
        Me.btnST_Flaggen.StandardForeColor = True
        Me.btnST_Flaggen.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Flaggen, resources.GetString("btnST_Flaggen.ToolTip"))
        Me.btnST_Flaggen.UseVisualStyleBackColor = True
        '
        'btnST_CopyRight
        '
        Me.btnST_CopyRight.AccessibleDescription = Nothing
        Me.btnST_CopyRight.AccessibleName = Nothing
        Me.btnST_CopyRight.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_CopyRight, "btnST_CopyRight")
        Me.btnST_CopyRight.BackgroundImage = Nothing
        Me.btnST_CopyRight.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_CopyRight.CheckButton = False
        Me.btnST_CopyRight.Checked = False
        Me.btnST_CopyRight.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_CopyRight.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_CopyRight.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_CopyRight.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_CopyRight.CornerRoundness = 100
        Me.btnST_CopyRight.ForeColor = System.Drawing.Color.Navy
        Me.btnST_CopyRight.IlluminationAngle = 85
        Me.btnST_CopyRight.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.CopyRight
        Me.btnST_CopyRight.ImageChecked = Nothing
        Me.btnST_CopyRight.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_CopyRight.InverseColors = False
        Me.btnST_CopyRight.MenuElement = False
        Me.btnST_CopyRight.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_CopyRight.Name = "btnST_CopyRight"
        Me.btnST_CopyRight.Opacity = 100
        Me.btnST_CopyRight.OpacityOnChecked = 100
        Me.btnST_CopyRight.OpacityOnMouseMove = 100
        Me.btnST_CopyRight.PressButton = False
        Me.btnST_CopyRight.PressButtonDelayFirstEvent = True
        Me.btnST_CopyRight.PressButtonIntervall = 100
        Me.btnST_CopyRight.RadioButton = False
        Me.btnST_CopyRight.RadioButtonKennung = ""
        Me.btnST_CopyRight.StandardBlendMode = True
        Me.btnST_CopyRight.StandardBorderSize = True
        Me.btnST_CopyRight.StandardBorderWidth3D = True
        Me.btnST_CopyRight.StandardCornerRoundness = True
        Me.btnST_CopyRight.StandardForeColor = True
        Me.btnST_CopyRight.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_CopyRight, resources.GetString("btnST_CopyRight.ToolTip"))
        Me.btnST_CopyRight.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        Me.btnCancel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.BorderColor = System.Drawing.Color.LightGray
        Me.btnCancel.CheckButton = False
        Me.btnCancel.Checked = False
        Me.btnCancel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnCancel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnCancel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnCancel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnCancel.CornerRoundness = 100
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.Navy
        Me.btnCancel.IlluminationAngle = 85
        Me.btnCancel.ImageChecked = Nothing
        Me.btnCancel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnCancel.InverseColors = False
        Me.btnCancel.MenuElement = False
        Me.btnCancel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Opacity = 100
        Me.btnCancel.OpacityOnChecked = 100
        Me.btnCancel.OpacityOnMouseMove = 100
        Me.btnCancel.PressButton = False
        Me.btnCancel.PressButtonDelayFirstEvent = True
        Me.btnCancel.PressButtonIntervall = 100
        Me.btnCancel.RadioButton = False
        Me.btnCancel.RadioButtonKennung = ""
        Me.btnCancel.StandardBlendMode = True
        Me.btnCancel.StandardBorderSize = True
        Me.btnCancel.StandardBorderWidth3D = True
        Me.btnCancel.StandardCornerRoundness = True
        Me.btnCancel.StandardForeColor = True
        Me.btnCancel.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PanelMenu_DK1
        '
        Me.PanelMenu_DK1.AccessibleDescription = Nothing
        Me.PanelMenu_DK1.AccessibleName = Nothing
        resources.ApplyResources(Me.PanelMenu_DK1, "PanelMenu_DK1")
        Me.PanelMenu_DK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelMenu_DK1.BackgroundImage = Nothing
        Me.PanelMenu_DK1.BorderColor = System.Drawing.Color.Navy
        Me.PanelMenu_DK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMenu_DK1.BorderWidth = 2
        Me.PanelMenu_DK1.Controls.Add(Me.Label_DK1)
        Me.PanelMenu_DK1.Controls.Add(Me.lblSprache)
        Me.PanelMenu_DK1.Controls.Add(Me.btnSprache_DK)
        Me.PanelMenu_DK1.Controls.Add(Me.btnSprache_E)
        Me.PanelMenu_DK1.Controls.Add(Me.btnSprache_DE)
        Me.PanelMenu_DK1.Controls.Add(Me.btnLayout)
        Me.PanelMenu_DK1.Controls.Add(Me.btnST_KartenImport)
        Me.PanelMenu_DK1.Controls.Add(Me.btnST_Systemeinst)
        Me.PanelMenu_DK1.Controls.Add(Me.btnST_SatInfo)
        Me.PanelMenu_DK1.ForeColor = System.Drawing.Color.Navy
        Me.PanelMenu_DK1.Image = Nothing
        Me.PanelMenu_DK1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.PanelMenu_DK1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.PanelMenu_DK1.Name = "PanelMenu_DK1"
        Me.ToolTip_DK1.SetToolTip(Me.PanelMenu_DK1, resources.GetString("PanelMenu_DK1.ToolTip"))
        Me.PanelMenu_DK1.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'Label_DK1
        '
        Me.Label_DK1.AccessibleDescription = Nothing
        Me.Label_DK1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK1, "Label_DK1")
        Me.Label_DK1.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK1.Name = "Label_DK1"
        Me.Label_DK1.StandardBackColor = True
        Me.Label_DK1.StandardFont = True
        Me.Label_DK1.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.Label_DK1, resources.GetString("Label_DK1.ToolTip"))
        '
        'lblSprache
        '
        Me.lblSprache.AccessibleDescription = Nothing
        Me.lblSprache.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSprache, "lblSprache")
        Me.lblSprache.BackColor = System.Drawing.Color.Transparent
        Me.lblSprache.ForeColor = System.Drawing.Color.Navy
        Me.lblSprache.Name = "lblSprache"
        Me.lblSprache.StandardBackColor = True
        Me.lblSprache.StandardFont = True
        Me.lblSprache.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblSprache, resources.GetString("lblSprache.ToolTip"))
        '
        'btnSprache_DK
        '
        Me.btnSprache_DK.AccessibleDescription = Nothing
        Me.btnSprache_DK.AccessibleName = Nothing
        Me.btnSprache_DK.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSprache_DK, "btnSprache_DK")
        Me.btnSprache_DK.BackgroundImage = Nothing
        Me.btnSprache_DK.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_DK.CheckButton = True
        Me.btnSprache_DK.Checked = False
        Me.btnSprache_DK.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSprache_DK.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DK.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DK.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSprache_DK.CornerRoundness = 100
        Me.btnSprache_DK.ForeColor = System.Drawing.Color.Navy
        Me.btnSprache_DK.IlluminationAngle = 85
        Me.btnSprache_DK.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.flagge_dk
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
        Me.ToolTip_DK1.SetToolTip(Me.btnSprache_DK, resources.GetString("btnSprache_DK.ToolTip"))
        Me.btnSprache_DK.UseVisualStyleBackColor = True
        '
        'btnSprache_E
        '
        Me.btnSprache_E.AccessibleDescription = Nothing
        Me.btnSprache_E.AccessibleName = Nothing
        Me.btnSprache_E.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSprache_E, "btnSprache_E")
        Me.btnSprache_E.BackgroundImage = Nothing
        Me.btnSprache_E.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_E.CheckButton = True
        Me.btnSprache_E.Checked = False
        Me.btnSprache_E.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSprache_E.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_E.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_E.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSprache_E.CornerRoundness = 100
        Me.btnSprache_E.ForeColor = System.Drawing.Color.Navy
        Me.btnSprache_E.IlluminationAngle = 85
        Me.btnSprache_E.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.flagge_e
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
        Me.ToolTip_DK1.SetToolTip(Me.btnSprache_E, resources.GetString("btnSprache_E.ToolTip"))
        Me.btnSprache_E.UseVisualStyleBackColor = True
        '
        'btnSprache_DE
        '
        Me.btnSprache_DE.AccessibleDescription = Nothing
        Me.btnSprache_DE.AccessibleName = Nothing
        Me.btnSprache_DE.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSprache_DE, "btnSprache_DE")
        Me.btnSprache_DE.BackgroundImage = Nothing
        Me.btnSprache_DE.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_DE.CheckButton = True
        Me.btnSprache_DE.Checked = False
        Me.btnSprache_DE.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSprache_DE.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DE.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSprache_DE.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSprache_DE.CornerRoundness = 100
        Me.btnSprache_DE.ForeColor = System.Drawing.Color.Navy
        Me.btnSprache_DE.IlluminationAngle = 85
        Me.btnSprache_DE.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.flagge_de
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
        Me.ToolTip_DK1.SetToolTip(Me.btnSprache_DE, resources.GetString("btnSprache_DE.ToolTip"))
        Me.btnSprache_DE.UseVisualStyleBackColor = True
        '
        'btnLayout
        '
        Me.btnLayout.AccessibleDescription = Nothing
        Me.btnLayout.AccessibleName = Nothing
        Me.btnLayout.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLayout, "btnLayout")
        Me.btnLayout.BackgroundImage = Nothing
        Me.btnLayout.BorderColor = System.Drawing.Color.LightGray
        Me.btnLayout.CheckButton = False
        Me.btnLayout.Checked = False
        Me.btnLayout.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLayout.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLayout.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLayout.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLayout.CornerRoundness = 100
        Me.btnLayout.ForeColor = System.Drawing.Color.Navy
        Me.btnLayout.IlluminationAngle = 85
        Me.btnLayout.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.Layout_Einstelllung
        Me.btnLayout.ImageChecked = Nothing
        Me.btnLayout.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLayout.InverseColors = False
        Me.btnLayout.MenuElement = False
        Me.btnLayout.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Opacity = 100
        Me.btnLayout.OpacityOnChecked = 100
        Me.btnLayout.OpacityOnMouseMove = 100
        Me.btnLayout.PressButton = False
        Me.btnLayout.PressButtonDelayFirstEvent = True
        Me.btnLayout.PressButtonIntervall = 100
        Me.btnLayout.RadioButton = False
        Me.btnLayout.RadioButtonKennung = ""
        Me.btnLayout.StandardBlendMode = True
        Me.btnLayout.StandardBorderSize = True
        Me.btnLayout.StandardBorderWidth3D = True
        Me.btnLayout.StandardCornerRoundness = True
        Me.btnLayout.StandardForeColor = True
        Me.btnLayout.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnLayout, resources.GetString("btnLayout.ToolTip"))
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'btnST_KartenImport
        '
        Me.btnST_KartenImport.AccessibleDescription = Nothing
        Me.btnST_KartenImport.AccessibleName = Nothing
        Me.btnST_KartenImport.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_KartenImport, "btnST_KartenImport")
        Me.btnST_KartenImport.BackgroundImage = Nothing
        Me.btnST_KartenImport.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_KartenImport.CheckButton = False
        Me.btnST_KartenImport.Checked = False
        Me.btnST_KartenImport.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_KartenImport.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_KartenImport.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_KartenImport.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_KartenImport.CornerRoundness = 100
        Me.btnST_KartenImport.ForeColor = System.Drawing.Color.Navy
        Me.btnST_KartenImport.IlluminationAngle = 85
        Me.btnST_KartenImport.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.DK_Import
        Me.btnST_KartenImport.ImageChecked = Nothing
        Me.btnST_KartenImport.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_KartenImport.InverseColors = False
        Me.btnST_KartenImport.MenuElement = False
        Me.btnST_KartenImport.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_KartenImport.Name = "btnST_KartenImport"
        Me.btnST_KartenImport.Opacity = 100
        Me.btnST_KartenImport.OpacityOnChecked = 100
        Me.btnST_KartenImport.OpacityOnMouseMove = 100
        Me.btnST_KartenImport.PressButton = False
        Me.btnST_KartenImport.PressButtonDelayFirstEvent = True
        Me.btnST_KartenImport.PressButtonIntervall = 100
        Me.btnST_KartenImport.RadioButton = False
        Me.btnST_KartenImport.RadioButtonKennung = ""
        Me.btnST_KartenImport.StandardBlendMode = True
        Me.btnST_KartenImport.StandardBorderSize = True
        Me.btnST_KartenImport.StandardBorderWidth3D = True
        Me.btnST_KartenImport.StandardCornerRoundness = True
        Me.btnST_KartenImport.StandardForeColor = True
        Me.btnST_KartenImport.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_KartenImport, resources.GetString("btnST_KartenImport.ToolTip"))
        Me.btnST_KartenImport.UseVisualStyleBackColor = True
        '
        'btnST_Systemeinst
        '
        Me.btnST_Systemeinst.AccessibleDescription = Nothing
        Me.btnST_Systemeinst.AccessibleName = Nothing
        Me.btnST_Systemeinst.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_Systemeinst, "btnST_Systemeinst")
        Me.btnST_Systemeinst.BackgroundImage = Nothing
        Me.btnST_Systemeinst.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Systemeinst.CheckButton = False
        Me.btnST_Systemeinst.Checked = False
        Me.btnST_Systemeinst.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Systemeinst.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Systemeinst.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Systemeinst.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Systemeinst.CornerRoundness = 100
        Me.btnST_Systemeinst.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Systemeinst.IlluminationAngle = 85
        Me.btnST_Systemeinst.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.System
        Me.btnST_Systemeinst.ImageChecked = Nothing
        Me.btnST_Systemeinst.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Systemeinst.InverseColors = False
        Me.btnST_Systemeinst.MenuElement = False
        Me.btnST_Systemeinst.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Systemeinst.Name = "btnST_Systemeinst"
        Me.btnST_Systemeinst.Opacity = 100
        Me.btnST_Systemeinst.OpacityOnChecked = 100
        Me.btnST_Systemeinst.OpacityOnMouseMove = 100
        Me.btnST_Systemeinst.PressButton = False
        Me.btnST_Systemeinst.PressButtonDelayFirstEvent = True
        Me.btnST_Systemeinst.PressButtonIntervall = 100
        Me.btnST_Systemeinst.RadioButton = False
        Me.btnST_Systemeinst.RadioButtonKennung = ""
        Me.btnST_Systemeinst.StandardBlendMode = True
        Me.btnST_Systemeinst.StandardBorderSize = True
        Me.btnST_Systemeinst.StandardBorderWidth3D = True
        Me.btnST_Systemeinst.StandardCornerRoundness = True
        Me.btnST_Systemeinst.StandardForeColor = True
        Me.btnST_Systemeinst.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_Systemeinst, resources.GetString("btnST_Systemeinst.ToolTip"))
        Me.btnST_Systemeinst.UseVisualStyleBackColor = True
        '
        'btnST_SatInfo
        '
        Me.btnST_SatInfo.AccessibleDescription = Nothing
        Me.btnST_SatInfo.AccessibleName = Nothing
        Me.btnST_SatInfo.AlwaysDisabled = False
        resources.ApplyResources(Me.btnST_SatInfo, "btnST_SatInfo")
        Me.btnST_SatInfo.BackgroundImage = Nothing
        Me.btnST_SatInfo.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_SatInfo.CheckButton = False
        Me.btnST_SatInfo.Checked = False
        Me.btnST_SatInfo.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_SatInfo.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_SatInfo.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_SatInfo.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_SatInfo.CornerRoundness = 100
        Me.btnST_SatInfo.ForeColor = System.Drawing.Color.Navy
        Me.btnST_SatInfo.IlluminationAngle = 85
        Me.btnST_SatInfo.Image = Global.elvelix.vistanaut.Vistanaut.My.Resources.Resources.SAT_Info
        Me.btnST_SatInfo.ImageChecked = Nothing
        Me.btnST_SatInfo.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_SatInfo.InverseColors = False
        Me.btnST_SatInfo.MenuElement = False
        Me.btnST_SatInfo.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_SatInfo.Name = "btnST_SatInfo"
        Me.btnST_SatInfo.Opacity = 100
        Me.btnST_SatInfo.OpacityOnChecked = 100
        Me.btnST_SatInfo.OpacityOnMouseMove = 100
        Me.btnST_SatInfo.PressButton = False
        Me.btnST_SatInfo.PressButtonDelayFirstEvent = True
        Me.btnST_SatInfo.PressButtonIntervall = 100
        Me.btnST_SatInfo.RadioButton = False
        Me.btnST_SatInfo.RadioButtonKennung = ""
        Me.btnST_SatInfo.StandardBlendMode = True
        Me.btnST_SatInfo.StandardBorderSize = True
        Me.btnST_SatInfo.StandardBorderWidth3D = True
        Me.btnST_SatInfo.StandardCornerRoundness = True
        Me.btnST_SatInfo.StandardForeColor = True
        Me.btnST_SatInfo.StandardIlluminationAngle = True
        Me.ToolTip_DK1.SetToolTip(Me.btnST_SatInfo, resources.GetString("btnST_SatInfo.ToolTip"))
        Me.btnST_SatInfo.UseVisualStyleBackColor = True
        '
        'ToolTip_DK1
        '
        resources.ApplyResources(Me.ToolTip_DK1, "ToolTip_DK1")
        '
        'frmSchatztruhe
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.BorderWidth = 2
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.PanelMenu_DK1)
        Me.Controls.Add(Me.panSchatztruhe)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSchatztruhe"
        Me.ToolTip_DK1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.panSchatztruhe, 0)
        Me.Controls.SetChildIndex(Me.PanelMenu_DK1, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.panSchatztruhe.ResumeLayout(False)
        Me.panSchatztruhe.PerformLayout()
        Me.PanelMenu_DK1.ResumeLayout(False)
        Me.PanelMenu_DK1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panSchatztruhe As BelneNix.Panel_DK
    Friend WithEvents btnST_HafenPicto As BelneNix.Button_DK
    Friend WithEvents btnST_Yachtdaten As BelneNix.Button_DK
    Friend WithEvents btnST_Wind As BelneNix.Button_DK
    Friend WithEvents btnST_Wetterkarte As BelneNix.Button_DK
    Friend WithEvents btnST_Warn As BelneNix.Button_DK
    Friend WithEvents btnST_VTGebiete As BelneNix.Button_DK
    Friend WithEvents btnST_Wetterstation As BelneNix.Button_DK
    Friend WithEvents btnST_Segel As BelneNix.Button_DK
    Friend WithEvents btnST_Seegang As BelneNix.Button_DK
    Friend WithEvents btnST_MnuPicto As BelneNix.Button_DK
    Friend WithEvents btnST_Netz As BelneNix.Button_DK
    Friend WithEvents btnST_Flaggen As BelneNix.Button_DK
    Friend WithEvents btnST_CopyRight As BelneNix.Button_DK
    Friend WithEvents btnCancel As BelneNix.Button_DK
    Friend WithEvents lblInformationen As BelneNix.Label_DK
    Friend WithEvents lblSchiff As BelneNix.Label_DK
    Friend WithEvents lblVistanaut As BelneNix.Label_DK
    Friend WithEvents PanelMenu_DK1 As BelneNix.Panel_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents lblSprache As BelneNix.Label_DK
    Friend WithEvents btnSprache_DK As BelneNix.Button_DK
    Friend WithEvents btnSprache_E As BelneNix.Button_DK
    Friend WithEvents btnSprache_DE As BelneNix.Button_DK
    Friend WithEvents btnLayout As BelneNix.Button_DK
    Friend WithEvents btnST_KartenImport As BelneNix.Button_DK
    Friend WithEvents btnST_Systemeinst As BelneNix.Button_DK
    Friend WithEvents btnST_SatInfo As BelneNix.Button_DK
    Friend WithEvents ToolTip_DK1 As BelneNix.ToolTip_DK
    Friend WithEvents btnST_Wetterlegende As BelneNix.Button_DK
End Class
