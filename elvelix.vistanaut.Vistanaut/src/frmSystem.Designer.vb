<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystem))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.PanelMenu_DK1 = New BelneNix.Panel_DK
        Me.lblSprache = New BelneNix.Label_DK
        Me.btnSprache_DK = New BelneNix.Button_DK
        Me.btnSprache_E = New BelneNix.Button_DK
        Me.btnSprache_DE = New BelneNix.Button_DK
        Me.btnLayout = New BelneNix.Button_DK
        Me.btnST_KartenImport = New BelneNix.Button_DK
        Me.btnST_Systemeinst = New BelneNix.Button_DK
        Me.btnST_SatInfo = New BelneNix.Button_DK
        Me.ToolTip_DK1 = New BelneNix.ToolTip_DK
        Me.PanelMenu_DK1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnCancel, "btnCancel")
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
        Me.btnCancel.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCancel.InverseColors = False
        Me.btnCancel.MenuElement = False
        Me.btnCancel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Opacity = CType(100, Byte)
        Me.btnCancel.OpacityOnChecked = CType(100, Byte)
        Me.btnCancel.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnCancel.StandardHeight = True
        Me.btnCancel.StandardIlluminationAngle = True
        Me.btnCancel.StandardWidth = True
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.OK_Abbruch
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PanelMenu_DK1
        '
        resources.ApplyResources(Me.PanelMenu_DK1, "PanelMenu_DK1")
        Me.PanelMenu_DK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.PanelMenu_DK1.BorderColor = System.Drawing.Color.Navy
        Me.PanelMenu_DK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMenu_DK1.BorderWidth = 2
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
        Me.PanelMenu_DK1.Typ = BelneNix.Panel_DK.enumTyp.Normal
        '
        'lblSprache
        '
        resources.ApplyResources(Me.lblSprache, "lblSprache")
        Me.lblSprache.BackColor = System.Drawing.Color.Transparent
        Me.lblSprache.ForeColor = System.Drawing.Color.Navy
        Me.lblSprache.Name = "lblSprache"
        Me.lblSprache.StandardBackColor = True
        Me.lblSprache.StandardFont = True
        Me.lblSprache.StandardForeColor = True
        '
        'btnSprache_DK
        '
        Me.btnSprache_DK.AlwaysDisabled = True
        Me.btnSprache_DK.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_DK.CheckButton = True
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
        Me.btnSprache_DK.Opacity = CType(100, Byte)
        Me.btnSprache_DK.OpacityOnChecked = CType(100, Byte)
        Me.btnSprache_DK.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnSprache_E.AlwaysDisabled = True
        Me.btnSprache_E.BorderColor = System.Drawing.Color.LightGray
        Me.btnSprache_E.CheckButton = True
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
        Me.btnSprache_E.Opacity = CType(100, Byte)
        Me.btnSprache_E.OpacityOnChecked = CType(100, Byte)
        Me.btnSprache_E.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnSprache_DE.CheckButton = True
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
        Me.btnSprache_DE.Opacity = CType(100, Byte)
        Me.btnSprache_DE.OpacityOnChecked = CType(100, Byte)
        Me.btnSprache_DE.OpacityOnMouseMove = CType(100, Byte)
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
        'btnLayout
        '
        Me.btnLayout.AlwaysDisabled = False
        Me.btnLayout.BorderColor = System.Drawing.Color.LightGray
        Me.btnLayout.CheckButton = False
        Me.btnLayout.Checked = False
        Me.btnLayout.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLayout.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLayout.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLayout.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLayout.CornerRoundness = 100
        resources.ApplyResources(Me.btnLayout, "btnLayout")
        Me.btnLayout.ForeColor = System.Drawing.Color.Navy
        Me.btnLayout.IlluminationAngle = 85
        Me.btnLayout.Image = My.Resources.Resources.Layout_Einstelllung
        Me.btnLayout.ImageChecked = Nothing
        Me.btnLayout.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnLayout.InverseColors = False
        Me.btnLayout.MenuElement = False
        Me.btnLayout.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Opacity = CType(100, Byte)
        Me.btnLayout.OpacityOnChecked = CType(100, Byte)
        Me.btnLayout.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnST_KartenImport.AlwaysDisabled = False
        Me.btnST_KartenImport.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_KartenImport.CheckButton = False
        Me.btnST_KartenImport.Checked = False
        Me.btnST_KartenImport.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_KartenImport.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_KartenImport.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_KartenImport.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_KartenImport.CornerRoundness = 100
        resources.ApplyResources(Me.btnST_KartenImport, "btnST_KartenImport")
        Me.btnST_KartenImport.ForeColor = System.Drawing.Color.Navy
        Me.btnST_KartenImport.IlluminationAngle = 85
        Me.btnST_KartenImport.Image = My.Resources.Resources.DK_Import
        Me.btnST_KartenImport.ImageChecked = Nothing
        Me.btnST_KartenImport.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_KartenImport.InverseColors = False
        Me.btnST_KartenImport.MenuElement = False
        Me.btnST_KartenImport.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_KartenImport.Name = "btnST_KartenImport"
        Me.btnST_KartenImport.Opacity = CType(100, Byte)
        Me.btnST_KartenImport.OpacityOnChecked = CType(100, Byte)
        Me.btnST_KartenImport.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnST_Systemeinst.AlwaysDisabled = False
        Me.btnST_Systemeinst.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_Systemeinst.CheckButton = False
        Me.btnST_Systemeinst.Checked = False
        Me.btnST_Systemeinst.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_Systemeinst.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Systemeinst.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_Systemeinst.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_Systemeinst.CornerRoundness = 100
        resources.ApplyResources(Me.btnST_Systemeinst, "btnST_Systemeinst")
        Me.btnST_Systemeinst.ForeColor = System.Drawing.Color.Navy
        Me.btnST_Systemeinst.IlluminationAngle = 85
        Me.btnST_Systemeinst.Image = My.Resources.Resources.System
        Me.btnST_Systemeinst.ImageChecked = Nothing
        Me.btnST_Systemeinst.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_Systemeinst.InverseColors = False
        Me.btnST_Systemeinst.MenuElement = False
        Me.btnST_Systemeinst.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_Systemeinst.Name = "btnST_Systemeinst"
        Me.btnST_Systemeinst.Opacity = CType(100, Byte)
        Me.btnST_Systemeinst.OpacityOnChecked = CType(100, Byte)
        Me.btnST_Systemeinst.OpacityOnMouseMove = CType(100, Byte)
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
        Me.btnST_SatInfo.AlwaysDisabled = False
        Me.btnST_SatInfo.BorderColor = System.Drawing.Color.LightGray
        Me.btnST_SatInfo.CheckButton = False
        Me.btnST_SatInfo.Checked = False
        Me.btnST_SatInfo.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnST_SatInfo.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_SatInfo.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnST_SatInfo.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnST_SatInfo.CornerRoundness = 100
        resources.ApplyResources(Me.btnST_SatInfo, "btnST_SatInfo")
        Me.btnST_SatInfo.ForeColor = System.Drawing.Color.Navy
        Me.btnST_SatInfo.IlluminationAngle = 85
        Me.btnST_SatInfo.Image = My.Resources.Resources.SAT_Info
        Me.btnST_SatInfo.ImageChecked = Nothing
        Me.btnST_SatInfo.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnST_SatInfo.InverseColors = False
        Me.btnST_SatInfo.MenuElement = False
        Me.btnST_SatInfo.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnST_SatInfo.Name = "btnST_SatInfo"
        Me.btnST_SatInfo.Opacity = CType(100, Byte)
        Me.btnST_SatInfo.OpacityOnChecked = CType(100, Byte)
        Me.btnST_SatInfo.OpacityOnMouseMove = CType(100, Byte)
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
        'frmSystem
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.PanelMenu_DK1)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystem"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.PanelMenu_DK1, 0)
        Me.PanelMenu_DK1.ResumeLayout(False)
        Me.PanelMenu_DK1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents PanelMenu_DK1 As BelneNix.Panel_DK
    Friend WithEvents btnST_KartenImport As BelneNix.Button_DK
    Friend WithEvents btnST_Systemeinst As BelneNix.Button_DK
    Friend WithEvents btnST_SatInfo As BelneNix.Button_DK
    Friend WithEvents btnLayout As BelneNix.Button_DK
    Friend WithEvents btnSprache_DK As BelneNix.Button_DK
    Friend WithEvents btnSprache_E As BelneNix.Button_DK
    Friend WithEvents btnSprache_DE As BelneNix.Button_DK
    Friend WithEvents lblSprache As BelneNix.Label_DK
    Friend WithEvents ToolTip_DK1 As BelneNix.ToolTip_DK
End Class
