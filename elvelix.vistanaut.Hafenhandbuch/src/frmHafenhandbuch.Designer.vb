<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHafenhandbuch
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHafenhandbuch))
    Me.pan = New BelneNix.Panel_DK
    Me.Panel_DK6 = New BelneNix.Panel_DK
    Me.rbAlle = New BelneNix.RadioButton_DK
    Me.rb30sm = New BelneNix.RadioButton_DK
    Me.Panel_DK5 = New BelneNix.Panel_DK
    Me.rbSortAlph = New BelneNix.RadioButton_DK
    Me.rbSortEntf = New BelneNix.RadioButton_DK
    Me.Label_DK6 = New BelneNix.Label_DK
    Me.Label_DK5 = New BelneNix.Label_DK
    Me.btnSonderzeichen = New BelneNix.StandardButton_dk
    Me.grd = New BelneNix.Grid_DK
    Me.txtSuche = New BelneNix.TextBox_DK
    Me.btnBeschreibung = New BelneNix.StandardButton_dk
    Me.btnCancel = New BelneNix.StandardButton_dk
    Me.btnZurKarte = New BelneNix.StandardButton_dk
    Me.btnFoto = New BelneNix.StandardButton_dk
    Me.btnAnsteuerung = New BelneNix.StandardButton_dk
    Me.panButtons = New BelneNix.Panel_DK
    Me.btnKarte = New BelneNix.StandardButton_dk
    Me.btnNotiz = New BelneNix.StandardButton_dk
    Me.btnHafenmeister = New BelneNix.StandardButton_dk
    Me.btnInfo = New BelneNix.StandardButton_dk
    Me.pan2 = New BelneNix.Panel_DK
    Me.lblBreite = New BelneNix.Label_DK
    Me.panIH = New BelneNix.Panel_DK
    Me.panIH_Werft = New BelneNix.Panel_DK
    Me.panIH_Fahrrad = New BelneNix.Panel_DK
    Me.panIH_Werkstatt = New BelneNix.Panel_DK
    Me.panIH_Slip = New BelneNix.Panel_DK
    Me.panIH_Kran = New BelneNix.Panel_DK
    Me.panIH_Dusche = New BelneNix.Panel_DK
    Me.panIH_Wasch = New BelneNix.Panel_DK
    Me.panIH_Tank = New BelneNix.Panel_DK
    Me.panIH_Telefon = New BelneNix.Panel_DK
    Me.panIH_Liege = New BelneNix.Panel_DK
    Me.lblLaenge = New BelneNix.Label_DK
    Me.Label_DK2 = New BelneNix.Label_DK
    Me.lblLaengeDir = New BelneNix.Label_DK
    Me.panHN = New BelneNix.Panel_DK
    Me.panHN_Krankenhaus = New BelneNix.Panel_DK
    Me.panHN_Tankstelle = New BelneNix.Panel_DK
    Me.panHN_Segelmacher = New BelneNix.Panel_DK
    Me.panHN_Kaufmann = New BelneNix.Panel_DK
    Me.panHN_Apoteke = New BelneNix.Panel_DK
    Me.panHN_Post = New BelneNix.Panel_DK
    Me.panHN_Restaurant = New BelneNix.Panel_DK
    Me.panHN_Bank = New BelneNix.Panel_DK
    Me.panAS = New BelneNix.Panel_DK
    Me.panAS_Wasser = New BelneNix.Panel_DK
    Me.panAS_Strom = New BelneNix.Panel_DK
    Me.lblBreiteDir = New BelneNix.Label_DK
    Me.panInfo = New BelneNix.Panel_DK
    Me.Label_DK3 = New BelneNix.Label_DK
    Me.Label_DK4 = New BelneNix.Label_DK
    Me.pan.SuspendLayout()
    Me.Panel_DK6.SuspendLayout()
    Me.Panel_DK5.SuspendLayout()
    CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.panButtons.SuspendLayout()
    Me.pan2.SuspendLayout()
    Me.panIH.SuspendLayout()
    Me.panHN.SuspendLayout()
    Me.panAS.SuspendLayout()
    Me.panInfo.SuspendLayout()
    Me.SuspendLayout()
    '
    'pan
    '
    resources.ApplyResources(Me.pan, "pan")
    Me.pan.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.pan.BorderColor = System.Drawing.Color.Navy
    Me.pan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pan.BorderWidth = 2
    Me.pan.Controls.Add(Me.Panel_DK6)
    Me.pan.Controls.Add(Me.Panel_DK5)
    Me.pan.Controls.Add(Me.Label_DK6)
    Me.pan.Controls.Add(Me.Label_DK5)
    Me.pan.Controls.Add(Me.btnSonderzeichen)
    Me.pan.Controls.Add(Me.grd)
    Me.pan.Controls.Add(Me.txtSuche)
    Me.pan.ForeColor = System.Drawing.Color.Navy
    Me.pan.Image = Nothing
    Me.pan.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.pan.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.pan.Name = "pan"
    Me.pan.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'Panel_DK6
    '
    resources.ApplyResources(Me.Panel_DK6, "Panel_DK6")
    Me.Panel_DK6.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.Panel_DK6.BorderColor = System.Drawing.Color.Navy
    Me.Panel_DK6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel_DK6.BorderWidth = 2
    Me.Panel_DK6.Controls.Add(Me.rbAlle)
    Me.Panel_DK6.Controls.Add(Me.rb30sm)
    Me.Panel_DK6.ForeColor = System.Drawing.Color.Navy
    Me.Panel_DK6.Image = Nothing
    Me.Panel_DK6.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.Panel_DK6.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.Panel_DK6.Name = "Panel_DK6"
    Me.Panel_DK6.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'rbAlle
    '
    resources.ApplyResources(Me.rbAlle, "rbAlle")
    Me.rbAlle.BackColor = System.Drawing.Color.Transparent
    Me.rbAlle.ForeColor = System.Drawing.Color.Navy
    Me.rbAlle.Name = "rbAlle"
    Me.rbAlle.TabStop = True
    Me.rbAlle.UseVisualStyleBackColor = False
    '
    'rb30sm
    '
    resources.ApplyResources(Me.rb30sm, "rb30sm")
    Me.rb30sm.BackColor = System.Drawing.Color.Transparent
    Me.rb30sm.ForeColor = System.Drawing.Color.Navy
    Me.rb30sm.Name = "rb30sm"
    Me.rb30sm.TabStop = True
    Me.rb30sm.UseVisualStyleBackColor = False
    '
    'Panel_DK5
    '
    Me.Panel_DK5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.Panel_DK5.BorderColor = System.Drawing.Color.Navy
    Me.Panel_DK5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel_DK5.BorderWidth = 2
    Me.Panel_DK5.Controls.Add(Me.rbSortAlph)
    Me.Panel_DK5.Controls.Add(Me.rbSortEntf)
    resources.ApplyResources(Me.Panel_DK5, "Panel_DK5")
    Me.Panel_DK5.ForeColor = System.Drawing.Color.Navy
    Me.Panel_DK5.Image = Nothing
    Me.Panel_DK5.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.Panel_DK5.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.Panel_DK5.Name = "Panel_DK5"
    Me.Panel_DK5.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'rbSortAlph
    '
    resources.ApplyResources(Me.rbSortAlph, "rbSortAlph")
    Me.rbSortAlph.BackColor = System.Drawing.Color.Transparent
    Me.rbSortAlph.ForeColor = System.Drawing.Color.Navy
    Me.rbSortAlph.Name = "rbSortAlph"
    Me.rbSortAlph.TabStop = True
    Me.rbSortAlph.UseVisualStyleBackColor = False
    '
    'rbSortEntf
    '
    resources.ApplyResources(Me.rbSortEntf, "rbSortEntf")
    Me.rbSortEntf.BackColor = System.Drawing.Color.Transparent
    Me.rbSortEntf.ForeColor = System.Drawing.Color.Navy
    Me.rbSortEntf.Name = "rbSortEntf"
    Me.rbSortEntf.TabStop = True
    Me.rbSortEntf.UseVisualStyleBackColor = False
    '
    'Label_DK6
    '
    resources.ApplyResources(Me.Label_DK6, "Label_DK6")
    Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
    Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
    Me.Label_DK6.Name = "Label_DK6"
    Me.Label_DK6.StandardBackColor = True
    Me.Label_DK6.StandardFont = True
    Me.Label_DK6.StandardForeColor = True
    '
    'Label_DK5
    '
    resources.ApplyResources(Me.Label_DK5, "Label_DK5")
    Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
    Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
    Me.Label_DK5.Name = "Label_DK5"
    Me.Label_DK5.StandardBackColor = True
    Me.Label_DK5.StandardFont = True
    Me.Label_DK5.StandardForeColor = True
    '
    'btnSonderzeichen
    '
    Me.btnSonderzeichen.AlwaysDisabled = False
    resources.ApplyResources(Me.btnSonderzeichen, "btnSonderzeichen")
    Me.btnSonderzeichen.BorderColor = System.Drawing.Color.LightGray
    Me.btnSonderzeichen.CheckButton = False
    Me.btnSonderzeichen.Checked = False
    Me.btnSonderzeichen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnSonderzeichen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnSonderzeichen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnSonderzeichen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnSonderzeichen.CornerRoundness = 100
    Me.btnSonderzeichen.ForeColor = System.Drawing.Color.Navy
    Me.btnSonderzeichen.IlluminationAngle = 85
    Me.btnSonderzeichen.Image = Nothing
    Me.btnSonderzeichen.ImageChecked = Nothing
    Me.btnSonderzeichen.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnSonderzeichen.InverseColors = False
    Me.btnSonderzeichen.MenuElement = False
    Me.btnSonderzeichen.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnSonderzeichen.Name = "btnSonderzeichen"
    Me.btnSonderzeichen.Opacity = 100
    Me.btnSonderzeichen.OpacityOnChecked = 100
    Me.btnSonderzeichen.OpacityOnMouseMove = 100
    Me.btnSonderzeichen.PressButton = False
    Me.btnSonderzeichen.PressButtonDelayFirstEvent = True
    Me.btnSonderzeichen.PressButtonIntervall = 100
    Me.btnSonderzeichen.RadioButton = False
    Me.btnSonderzeichen.RadioButtonKennung = ""
    Me.btnSonderzeichen.StandardBlendMode = True
    Me.btnSonderzeichen.StandardBorderSize = True
    Me.btnSonderzeichen.StandardBorderWidth3D = True
    Me.btnSonderzeichen.StandardCornerRoundness = True
    Me.btnSonderzeichen.StandardForeColor = True
    Me.btnSonderzeichen.StandardHeight = False
    Me.btnSonderzeichen.StandardIlluminationAngle = True
    Me.btnSonderzeichen.StandardWidth = False
    Me.btnSonderzeichen.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnSonderzeichen.UseVisualStyleBackColor = True
    '
    'grd
    '
    Me.grd.AllowEditing = False
    resources.ApplyResources(Me.grd, "grd")
    Me.grd.BackColor = System.Drawing.Color.Ivory
    Me.grd.ForeColor = System.Drawing.Color.Navy
    Me.grd.Name = "grd"
    Me.grd.Rows.DefaultSize = 23
    Me.grd.StyleInfo = resources.GetString("grd.StyleInfo")
    '
    'txtSuche
    '
    resources.ApplyResources(Me.txtSuche, "txtSuche")
    Me.txtSuche.BackColor = System.Drawing.Color.Ivory
    Me.txtSuche.ForeColor = System.Drawing.Color.Navy
    Me.txtSuche.Name = "txtSuche"
    '
    'btnBeschreibung
    '
    Me.btnBeschreibung.AlwaysDisabled = False
    resources.ApplyResources(Me.btnBeschreibung, "btnBeschreibung")
    Me.btnBeschreibung.BorderColor = System.Drawing.Color.LightGray
    Me.btnBeschreibung.CheckButton = False
    Me.btnBeschreibung.Checked = False
    Me.btnBeschreibung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnBeschreibung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnBeschreibung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnBeschreibung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnBeschreibung.CornerRoundness = 100
    Me.btnBeschreibung.ForeColor = System.Drawing.Color.Navy
    Me.btnBeschreibung.IlluminationAngle = 85
    Me.btnBeschreibung.Image = Nothing
    Me.btnBeschreibung.ImageChecked = Nothing
    Me.btnBeschreibung.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnBeschreibung.InverseColors = False
    Me.btnBeschreibung.MenuElement = False
    Me.btnBeschreibung.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnBeschreibung.Name = "btnBeschreibung"
    Me.btnBeschreibung.Opacity = 100
    Me.btnBeschreibung.OpacityOnChecked = 100
    Me.btnBeschreibung.OpacityOnMouseMove = 100
    Me.btnBeschreibung.PressButton = False
    Me.btnBeschreibung.PressButtonDelayFirstEvent = True
    Me.btnBeschreibung.PressButtonIntervall = 100
    Me.btnBeschreibung.RadioButton = False
    Me.btnBeschreibung.RadioButtonKennung = ""
    Me.btnBeschreibung.StandardBlendMode = True
    Me.btnBeschreibung.StandardBorderSize = True
    Me.btnBeschreibung.StandardBorderWidth3D = True
    Me.btnBeschreibung.StandardCornerRoundness = True
    Me.btnBeschreibung.StandardForeColor = True
    Me.btnBeschreibung.StandardHeight = False
    Me.btnBeschreibung.StandardIlluminationAngle = True
    Me.btnBeschreibung.StandardWidth = False
    Me.btnBeschreibung.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnBeschreibung.UseVisualStyleBackColor = True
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
    Me.btnCancel.StandardHeight = True
    Me.btnCancel.StandardIlluminationAngle = True
    Me.btnCancel.StandardWidth = True
    Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Abbrechen
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnZurKarte
    '
    Me.btnZurKarte.AlwaysDisabled = False
    resources.ApplyResources(Me.btnZurKarte, "btnZurKarte")
    Me.btnZurKarte.BorderColor = System.Drawing.Color.LightGray
    Me.btnZurKarte.CheckButton = False
    Me.btnZurKarte.Checked = False
    Me.btnZurKarte.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnZurKarte.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnZurKarte.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnZurKarte.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnZurKarte.CornerRoundness = 100
    Me.btnZurKarte.ForeColor = System.Drawing.Color.Navy
    Me.btnZurKarte.IlluminationAngle = 85
    Me.btnZurKarte.Image = My.Resources.Resources.PositionAlsRef
    Me.btnZurKarte.ImageChecked = Nothing
    Me.btnZurKarte.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnZurKarte.InverseColors = False
    Me.btnZurKarte.MenuElement = False
    Me.btnZurKarte.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnZurKarte.Name = "btnZurKarte"
    Me.btnZurKarte.Opacity = 100
    Me.btnZurKarte.OpacityOnChecked = 100
    Me.btnZurKarte.OpacityOnMouseMove = 100
    Me.btnZurKarte.PressButton = False
    Me.btnZurKarte.PressButtonDelayFirstEvent = True
    Me.btnZurKarte.PressButtonIntervall = 100
    Me.btnZurKarte.RadioButton = False
    Me.btnZurKarte.RadioButtonKennung = ""
    Me.btnZurKarte.StandardBlendMode = True
    Me.btnZurKarte.StandardBorderSize = True
    Me.btnZurKarte.StandardBorderWidth3D = True
    Me.btnZurKarte.StandardCornerRoundness = True
    Me.btnZurKarte.StandardForeColor = True
    Me.btnZurKarte.StandardHeight = True
    Me.btnZurKarte.StandardIlluminationAngle = True
    Me.btnZurKarte.StandardWidth = False
    Me.btnZurKarte.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnZurKarte.UseVisualStyleBackColor = True
    '
    'btnFoto
    '
    Me.btnFoto.AlwaysDisabled = False
    resources.ApplyResources(Me.btnFoto, "btnFoto")
    Me.btnFoto.BorderColor = System.Drawing.Color.LightGray
    Me.btnFoto.CheckButton = False
    Me.btnFoto.Checked = False
    Me.btnFoto.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnFoto.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnFoto.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnFoto.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnFoto.CornerRoundness = 100
    Me.btnFoto.ForeColor = System.Drawing.Color.Navy
    Me.btnFoto.IlluminationAngle = 85
    Me.btnFoto.Image = My.Resources.Resources.Foto
    Me.btnFoto.ImageChecked = Nothing
    Me.btnFoto.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnFoto.InverseColors = False
    Me.btnFoto.MenuElement = False
    Me.btnFoto.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnFoto.Name = "btnFoto"
    Me.btnFoto.Opacity = 100
    Me.btnFoto.OpacityOnChecked = 100
    Me.btnFoto.OpacityOnMouseMove = 100
    Me.btnFoto.PressButton = False
    Me.btnFoto.PressButtonDelayFirstEvent = True
    Me.btnFoto.PressButtonIntervall = 100
    Me.btnFoto.RadioButton = False
    Me.btnFoto.RadioButtonKennung = ""
    Me.btnFoto.StandardBlendMode = True
    Me.btnFoto.StandardBorderSize = True
    Me.btnFoto.StandardBorderWidth3D = True
    Me.btnFoto.StandardCornerRoundness = True
    Me.btnFoto.StandardForeColor = True
    Me.btnFoto.StandardHeight = False
    Me.btnFoto.StandardIlluminationAngle = True
    Me.btnFoto.StandardWidth = False
    Me.btnFoto.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnFoto.UseVisualStyleBackColor = True
    '
    'btnAnsteuerung
    '
    Me.btnAnsteuerung.AlwaysDisabled = False
    resources.ApplyResources(Me.btnAnsteuerung, "btnAnsteuerung")
    Me.btnAnsteuerung.BorderColor = System.Drawing.Color.LightGray
    Me.btnAnsteuerung.CheckButton = False
    Me.btnAnsteuerung.Checked = False
    Me.btnAnsteuerung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnAnsteuerung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnAnsteuerung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnAnsteuerung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnAnsteuerung.CornerRoundness = 100
    Me.btnAnsteuerung.ForeColor = System.Drawing.Color.Navy
    Me.btnAnsteuerung.IlluminationAngle = 85
    Me.btnAnsteuerung.Image = My.Resources.Resources.STEUER
    Me.btnAnsteuerung.ImageChecked = Nothing
    Me.btnAnsteuerung.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnAnsteuerung.InverseColors = False
    Me.btnAnsteuerung.MenuElement = False
    Me.btnAnsteuerung.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnAnsteuerung.Name = "btnAnsteuerung"
    Me.btnAnsteuerung.Opacity = 100
    Me.btnAnsteuerung.OpacityOnChecked = 100
    Me.btnAnsteuerung.OpacityOnMouseMove = 100
    Me.btnAnsteuerung.PressButton = False
    Me.btnAnsteuerung.PressButtonDelayFirstEvent = True
    Me.btnAnsteuerung.PressButtonIntervall = 100
    Me.btnAnsteuerung.RadioButton = False
    Me.btnAnsteuerung.RadioButtonKennung = ""
    Me.btnAnsteuerung.StandardBlendMode = True
    Me.btnAnsteuerung.StandardBorderSize = True
    Me.btnAnsteuerung.StandardBorderWidth3D = True
    Me.btnAnsteuerung.StandardCornerRoundness = True
    Me.btnAnsteuerung.StandardForeColor = True
    Me.btnAnsteuerung.StandardHeight = False
    Me.btnAnsteuerung.StandardIlluminationAngle = True
    Me.btnAnsteuerung.StandardWidth = False
    Me.btnAnsteuerung.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnAnsteuerung.UseVisualStyleBackColor = True
    '
    'panButtons
    '
    resources.ApplyResources(Me.panButtons, "panButtons")
    Me.panButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panButtons.BorderColor = System.Drawing.Color.Navy
    Me.panButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panButtons.BorderWidth = 2
    Me.panButtons.Controls.Add(Me.btnKarte)
    Me.panButtons.Controls.Add(Me.btnNotiz)
    Me.panButtons.Controls.Add(Me.btnBeschreibung)
    Me.panButtons.ForeColor = System.Drawing.Color.Navy
    Me.panButtons.Image = Nothing
    Me.panButtons.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panButtons.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panButtons.Name = "panButtons"
    Me.panButtons.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'btnKarte
    '
    Me.btnKarte.AlwaysDisabled = False
    resources.ApplyResources(Me.btnKarte, "btnKarte")
    Me.btnKarte.BorderColor = System.Drawing.Color.LightGray
    Me.btnKarte.CheckButton = False
    Me.btnKarte.Checked = False
    Me.btnKarte.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnKarte.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnKarte.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnKarte.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnKarte.CornerRoundness = 100
    Me.btnKarte.ForeColor = System.Drawing.Color.Navy
    Me.btnKarte.IlluminationAngle = 85
    Me.btnKarte.Image = Nothing
    Me.btnKarte.ImageChecked = Nothing
    Me.btnKarte.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnKarte.InverseColors = False
    Me.btnKarte.MenuElement = False
    Me.btnKarte.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnKarte.Name = "btnKarte"
    Me.btnKarte.Opacity = 100
    Me.btnKarte.OpacityOnChecked = 100
    Me.btnKarte.OpacityOnMouseMove = 100
    Me.btnKarte.PressButton = False
    Me.btnKarte.PressButtonDelayFirstEvent = True
    Me.btnKarte.PressButtonIntervall = 100
    Me.btnKarte.RadioButton = False
    Me.btnKarte.RadioButtonKennung = ""
    Me.btnKarte.StandardBlendMode = True
    Me.btnKarte.StandardBorderSize = True
    Me.btnKarte.StandardBorderWidth3D = True
    Me.btnKarte.StandardCornerRoundness = True
    Me.btnKarte.StandardForeColor = True
    Me.btnKarte.StandardHeight = False
    Me.btnKarte.StandardIlluminationAngle = True
    Me.btnKarte.StandardWidth = False
    Me.btnKarte.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnKarte.UseVisualStyleBackColor = True
    '
    'btnNotiz
    '
    Me.btnNotiz.AlwaysDisabled = False
    resources.ApplyResources(Me.btnNotiz, "btnNotiz")
    Me.btnNotiz.BorderColor = System.Drawing.Color.LightGray
    Me.btnNotiz.CheckButton = False
    Me.btnNotiz.Checked = False
    Me.btnNotiz.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnNotiz.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnNotiz.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnNotiz.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnNotiz.CornerRoundness = 100
    Me.btnNotiz.ForeColor = System.Drawing.Color.Navy
    Me.btnNotiz.IlluminationAngle = 85
    Me.btnNotiz.Image = Nothing
    Me.btnNotiz.ImageChecked = Nothing
    Me.btnNotiz.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnNotiz.InverseColors = False
    Me.btnNotiz.MenuElement = False
    Me.btnNotiz.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnNotiz.Name = "btnNotiz"
    Me.btnNotiz.Opacity = 100
    Me.btnNotiz.OpacityOnChecked = 100
    Me.btnNotiz.OpacityOnMouseMove = 100
    Me.btnNotiz.PressButton = False
    Me.btnNotiz.PressButtonDelayFirstEvent = True
    Me.btnNotiz.PressButtonIntervall = 100
    Me.btnNotiz.RadioButton = False
    Me.btnNotiz.RadioButtonKennung = ""
    Me.btnNotiz.StandardBlendMode = True
    Me.btnNotiz.StandardBorderSize = True
    Me.btnNotiz.StandardBorderWidth3D = True
    Me.btnNotiz.StandardCornerRoundness = True
    Me.btnNotiz.StandardForeColor = True
    Me.btnNotiz.StandardHeight = False
    Me.btnNotiz.StandardIlluminationAngle = True
    Me.btnNotiz.StandardWidth = False
    Me.btnNotiz.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnNotiz.UseVisualStyleBackColor = True
    '
    'btnHafenmeister
    '
    Me.btnHafenmeister.AlwaysDisabled = False
    resources.ApplyResources(Me.btnHafenmeister, "btnHafenmeister")
    Me.btnHafenmeister.BorderColor = System.Drawing.Color.LightGray
    Me.btnHafenmeister.CheckButton = False
    Me.btnHafenmeister.Checked = False
    Me.btnHafenmeister.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnHafenmeister.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnHafenmeister.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnHafenmeister.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnHafenmeister.CornerRoundness = 100
    Me.btnHafenmeister.ForeColor = System.Drawing.Color.Navy
    Me.btnHafenmeister.IlluminationAngle = 85
    Me.btnHafenmeister.Image = My.Resources.Resources.HAFENMEI
    Me.btnHafenmeister.ImageChecked = Nothing
    Me.btnHafenmeister.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnHafenmeister.InverseColors = False
    Me.btnHafenmeister.MenuElement = False
    Me.btnHafenmeister.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnHafenmeister.Name = "btnHafenmeister"
    Me.btnHafenmeister.Opacity = 100
    Me.btnHafenmeister.OpacityOnChecked = 100
    Me.btnHafenmeister.OpacityOnMouseMove = 100
    Me.btnHafenmeister.PressButton = False
    Me.btnHafenmeister.PressButtonDelayFirstEvent = True
    Me.btnHafenmeister.PressButtonIntervall = 100
    Me.btnHafenmeister.RadioButton = False
    Me.btnHafenmeister.RadioButtonKennung = ""
    Me.btnHafenmeister.StandardBlendMode = True
    Me.btnHafenmeister.StandardBorderSize = True
    Me.btnHafenmeister.StandardBorderWidth3D = True
    Me.btnHafenmeister.StandardCornerRoundness = True
    Me.btnHafenmeister.StandardForeColor = True
    Me.btnHafenmeister.StandardHeight = False
    Me.btnHafenmeister.StandardIlluminationAngle = True
    Me.btnHafenmeister.StandardWidth = False
    Me.btnHafenmeister.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnHafenmeister.UseVisualStyleBackColor = True
    '
    'btnInfo
    '
    Me.btnInfo.AlwaysDisabled = False
    resources.ApplyResources(Me.btnInfo, "btnInfo")
    Me.btnInfo.BorderColor = System.Drawing.Color.LightGray
    Me.btnInfo.CheckButton = False
    Me.btnInfo.Checked = False
    Me.btnInfo.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
    Me.btnInfo.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnInfo.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
    Me.btnInfo.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.btnInfo.CornerRoundness = 100
    Me.btnInfo.ForeColor = System.Drawing.Color.Navy
    Me.btnInfo.IlluminationAngle = 85
    Me.btnInfo.Image = My.Resources.Resources.Info
    Me.btnInfo.ImageChecked = Nothing
    Me.btnInfo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnInfo.InverseColors = False
    Me.btnInfo.MenuElement = False
    Me.btnInfo.MouseOverColor = System.Drawing.Color.Yellow
    Me.btnInfo.Name = "btnInfo"
    Me.btnInfo.Opacity = 100
    Me.btnInfo.OpacityOnChecked = 100
    Me.btnInfo.OpacityOnMouseMove = 100
    Me.btnInfo.PressButton = False
    Me.btnInfo.PressButtonDelayFirstEvent = True
    Me.btnInfo.PressButtonIntervall = 100
    Me.btnInfo.RadioButton = False
    Me.btnInfo.RadioButtonKennung = ""
    Me.btnInfo.StandardBlendMode = True
    Me.btnInfo.StandardBorderSize = True
    Me.btnInfo.StandardBorderWidth3D = True
    Me.btnInfo.StandardCornerRoundness = True
    Me.btnInfo.StandardForeColor = True
    Me.btnInfo.StandardHeight = False
    Me.btnInfo.StandardIlluminationAngle = True
    Me.btnInfo.StandardWidth = False
    Me.btnInfo.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard_Standard
    Me.btnInfo.UseVisualStyleBackColor = True
    '
    'pan2
    '
    resources.ApplyResources(Me.pan2, "pan2")
    Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.pan2.BorderColor = System.Drawing.Color.Navy
    Me.pan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pan2.BorderWidth = 2
    Me.pan2.Controls.Add(Me.lblBreite)
    Me.pan2.Controls.Add(Me.panIH)
    Me.pan2.Controls.Add(Me.lblLaenge)
    Me.pan2.Controls.Add(Me.Label_DK2)
    Me.pan2.Controls.Add(Me.lblLaengeDir)
    Me.pan2.Controls.Add(Me.panHN)
    Me.pan2.Controls.Add(Me.panAS)
    Me.pan2.Controls.Add(Me.lblBreiteDir)
    Me.pan2.Controls.Add(Me.panInfo)
    Me.pan2.Controls.Add(Me.panButtons)
    Me.pan2.Controls.Add(Me.Label_DK3)
    Me.pan2.Controls.Add(Me.Label_DK4)
    Me.pan2.ForeColor = System.Drawing.Color.Navy
    Me.pan2.Image = Nothing
    Me.pan2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.pan2.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.pan2.Name = "pan2"
    Me.pan2.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'lblBreite
    '
    Me.lblBreite.BackColor = System.Drawing.Color.Transparent
    Me.lblBreite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    resources.ApplyResources(Me.lblBreite, "lblBreite")
    Me.lblBreite.ForeColor = System.Drawing.Color.Navy
    Me.lblBreite.Name = "lblBreite"
    Me.lblBreite.StandardBackColor = True
    Me.lblBreite.StandardFont = True
    Me.lblBreite.StandardForeColor = True
    '
    'panIH
    '
    resources.ApplyResources(Me.panIH, "panIH")
    Me.panIH.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH.BorderColor = System.Drawing.Color.Navy
    Me.panIH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH.BorderWidth = 2
    Me.panIH.Controls.Add(Me.panIH_Werft)
    Me.panIH.Controls.Add(Me.panIH_Fahrrad)
    Me.panIH.Controls.Add(Me.panIH_Werkstatt)
    Me.panIH.Controls.Add(Me.panIH_Slip)
    Me.panIH.Controls.Add(Me.panIH_Kran)
    Me.panIH.Controls.Add(Me.panIH_Dusche)
    Me.panIH.Controls.Add(Me.panIH_Wasch)
    Me.panIH.Controls.Add(Me.panIH_Tank)
    Me.panIH.Controls.Add(Me.panIH_Telefon)
    Me.panIH.Controls.Add(Me.panIH_Liege)
    Me.panIH.ForeColor = System.Drawing.Color.Navy
    Me.panIH.Image = Nothing
    Me.panIH.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH.Name = "panIH"
    Me.panIH.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Werft
    '
    resources.ApplyResources(Me.panIH_Werft, "panIH_Werft")
    Me.panIH_Werft.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Werft.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Werft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Werft.BorderWidth = 2
    Me.panIH_Werft.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Werft.Image = My.Resources.Resources.WERFT
    Me.panIH_Werft.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Werft.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Werft.Name = "panIH_Werft"
    Me.panIH_Werft.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Fahrrad
    '
    resources.ApplyResources(Me.panIH_Fahrrad, "panIH_Fahrrad")
    Me.panIH_Fahrrad.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Fahrrad.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Fahrrad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Fahrrad.BorderWidth = 2
    Me.panIH_Fahrrad.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Fahrrad.Image = My.Resources.Resources.FAHRRAD
    Me.panIH_Fahrrad.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Fahrrad.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Fahrrad.Name = "panIH_Fahrrad"
    Me.panIH_Fahrrad.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Werkstatt
    '
    resources.ApplyResources(Me.panIH_Werkstatt, "panIH_Werkstatt")
    Me.panIH_Werkstatt.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Werkstatt.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Werkstatt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Werkstatt.BorderWidth = 2
    Me.panIH_Werkstatt.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Werkstatt.Image = My.Resources.Resources.WERK
    Me.panIH_Werkstatt.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Werkstatt.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Werkstatt.Name = "panIH_Werkstatt"
    Me.panIH_Werkstatt.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Slip
    '
    resources.ApplyResources(Me.panIH_Slip, "panIH_Slip")
    Me.panIH_Slip.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Slip.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Slip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Slip.BorderWidth = 2
    Me.panIH_Slip.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Slip.Image = My.Resources.Resources.SLIP
    Me.panIH_Slip.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Slip.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Slip.Name = "panIH_Slip"
    Me.panIH_Slip.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Kran
    '
    resources.ApplyResources(Me.panIH_Kran, "panIH_Kran")
    Me.panIH_Kran.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Kran.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Kran.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Kran.BorderWidth = 2
    Me.panIH_Kran.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Kran.Image = My.Resources.Resources.KRAN
    Me.panIH_Kran.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Kran.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Kran.Name = "panIH_Kran"
    Me.panIH_Kran.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Dusche
    '
    resources.ApplyResources(Me.panIH_Dusche, "panIH_Dusche")
    Me.panIH_Dusche.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Dusche.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Dusche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Dusche.BorderWidth = 2
    Me.panIH_Dusche.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Dusche.Image = My.Resources.Resources.DUSCH
    Me.panIH_Dusche.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Dusche.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Dusche.Name = "panIH_Dusche"
    Me.panIH_Dusche.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Wasch
    '
    resources.ApplyResources(Me.panIH_Wasch, "panIH_Wasch")
    Me.panIH_Wasch.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Wasch.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Wasch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Wasch.BorderWidth = 2
    Me.panIH_Wasch.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Wasch.Image = My.Resources.Resources.WASCH
    Me.panIH_Wasch.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Wasch.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Wasch.Name = "panIH_Wasch"
    Me.panIH_Wasch.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Tank
    '
    resources.ApplyResources(Me.panIH_Tank, "panIH_Tank")
    Me.panIH_Tank.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Tank.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Tank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Tank.BorderWidth = 2
    Me.panIH_Tank.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Tank.Image = My.Resources.Resources.TANK
    Me.panIH_Tank.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Tank.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Tank.Name = "panIH_Tank"
    Me.panIH_Tank.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Telefon
    '
    resources.ApplyResources(Me.panIH_Telefon, "panIH_Telefon")
    Me.panIH_Telefon.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Telefon.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Telefon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Telefon.BorderWidth = 2
    Me.panIH_Telefon.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Telefon.Image = My.Resources.Resources.TELE
    Me.panIH_Telefon.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Telefon.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Telefon.Name = "panIH_Telefon"
    Me.panIH_Telefon.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panIH_Liege
    '
    resources.ApplyResources(Me.panIH_Liege, "panIH_Liege")
    Me.panIH_Liege.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panIH_Liege.BorderColor = System.Drawing.Color.Navy
    Me.panIH_Liege.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panIH_Liege.BorderWidth = 2
    Me.panIH_Liege.ForeColor = System.Drawing.Color.Navy
    Me.panIH_Liege.Image = My.Resources.Resources.LIEGE
    Me.panIH_Liege.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panIH_Liege.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panIH_Liege.Name = "panIH_Liege"
    Me.panIH_Liege.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'lblLaenge
    '
    Me.lblLaenge.BackColor = System.Drawing.Color.Transparent
    Me.lblLaenge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    resources.ApplyResources(Me.lblLaenge, "lblLaenge")
    Me.lblLaenge.ForeColor = System.Drawing.Color.Navy
    Me.lblLaenge.Name = "lblLaenge"
    Me.lblLaenge.StandardBackColor = True
    Me.lblLaenge.StandardFont = True
    Me.lblLaenge.StandardForeColor = True
    '
    'Label_DK2
    '
    resources.ApplyResources(Me.Label_DK2, "Label_DK2")
    Me.Label_DK2.BackColor = System.Drawing.Color.Transparent
    Me.Label_DK2.ForeColor = System.Drawing.Color.Navy
    Me.Label_DK2.Name = "Label_DK2"
    Me.Label_DK2.StandardBackColor = True
    Me.Label_DK2.StandardFont = True
    Me.Label_DK2.StandardForeColor = True
    '
    'lblLaengeDir
    '
    Me.lblLaengeDir.BackColor = System.Drawing.Color.Transparent
    Me.lblLaengeDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    resources.ApplyResources(Me.lblLaengeDir, "lblLaengeDir")
    Me.lblLaengeDir.ForeColor = System.Drawing.Color.Navy
    Me.lblLaengeDir.Name = "lblLaengeDir"
    Me.lblLaengeDir.StandardBackColor = True
    Me.lblLaengeDir.StandardFont = True
    Me.lblLaengeDir.StandardForeColor = True
    '
    'panHN
    '
    resources.ApplyResources(Me.panHN, "panHN")
    Me.panHN.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN.BorderColor = System.Drawing.Color.Navy
    Me.panHN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN.BorderWidth = 2
    Me.panHN.Controls.Add(Me.panHN_Krankenhaus)
    Me.panHN.Controls.Add(Me.panHN_Tankstelle)
    Me.panHN.Controls.Add(Me.panHN_Segelmacher)
    Me.panHN.Controls.Add(Me.panHN_Kaufmann)
    Me.panHN.Controls.Add(Me.panHN_Apoteke)
    Me.panHN.Controls.Add(Me.panHN_Post)
    Me.panHN.Controls.Add(Me.panHN_Restaurant)
    Me.panHN.Controls.Add(Me.panHN_Bank)
    Me.panHN.ForeColor = System.Drawing.Color.Navy
    Me.panHN.Image = Nothing
    Me.panHN.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN.Name = "panHN"
    Me.panHN.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Krankenhaus
    '
    resources.ApplyResources(Me.panHN_Krankenhaus, "panHN_Krankenhaus")
    Me.panHN_Krankenhaus.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Krankenhaus.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Krankenhaus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Krankenhaus.BorderWidth = 2
    Me.panHN_Krankenhaus.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Krankenhaus.Image = My.Resources.Resources.KRANK
    Me.panHN_Krankenhaus.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Krankenhaus.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Krankenhaus.Name = "panHN_Krankenhaus"
    Me.panHN_Krankenhaus.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Tankstelle
    '
    resources.ApplyResources(Me.panHN_Tankstelle, "panHN_Tankstelle")
    Me.panHN_Tankstelle.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Tankstelle.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Tankstelle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Tankstelle.BorderWidth = 2
    Me.panHN_Tankstelle.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Tankstelle.Image = My.Resources.Resources.TANK
    Me.panHN_Tankstelle.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Tankstelle.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Tankstelle.Name = "panHN_Tankstelle"
    Me.panHN_Tankstelle.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Segelmacher
    '
    resources.ApplyResources(Me.panHN_Segelmacher, "panHN_Segelmacher")
    Me.panHN_Segelmacher.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Segelmacher.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Segelmacher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Segelmacher.BorderWidth = 2
    Me.panHN_Segelmacher.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Segelmacher.Image = My.Resources.Resources.SEGEL
    Me.panHN_Segelmacher.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Segelmacher.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Segelmacher.Name = "panHN_Segelmacher"
    Me.panHN_Segelmacher.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Kaufmann
    '
    resources.ApplyResources(Me.panHN_Kaufmann, "panHN_Kaufmann")
    Me.panHN_Kaufmann.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Kaufmann.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Kaufmann.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Kaufmann.BorderWidth = 2
    Me.panHN_Kaufmann.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Kaufmann.Image = My.Resources.Resources.KAUF
    Me.panHN_Kaufmann.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Kaufmann.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Kaufmann.Name = "panHN_Kaufmann"
    Me.panHN_Kaufmann.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Apoteke
    '
    resources.ApplyResources(Me.panHN_Apoteke, "panHN_Apoteke")
    Me.panHN_Apoteke.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Apoteke.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Apoteke.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Apoteke.BorderWidth = 2
    Me.panHN_Apoteke.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Apoteke.Image = My.Resources.Resources.APOTH
    Me.panHN_Apoteke.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Apoteke.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Apoteke.Name = "panHN_Apoteke"
    Me.panHN_Apoteke.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Post
    '
    resources.ApplyResources(Me.panHN_Post, "panHN_Post")
    Me.panHN_Post.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Post.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Post.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Post.BorderWidth = 2
    Me.panHN_Post.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Post.Image = My.Resources.Resources.POST
    Me.panHN_Post.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Post.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Post.Name = "panHN_Post"
    Me.panHN_Post.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Restaurant
    '
    resources.ApplyResources(Me.panHN_Restaurant, "panHN_Restaurant")
    Me.panHN_Restaurant.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Restaurant.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Restaurant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Restaurant.BorderWidth = 2
    Me.panHN_Restaurant.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Restaurant.Image = My.Resources.Resources.RESTAU
    Me.panHN_Restaurant.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Restaurant.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Restaurant.Name = "panHN_Restaurant"
    Me.panHN_Restaurant.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panHN_Bank
    '
    resources.ApplyResources(Me.panHN_Bank, "panHN_Bank")
    Me.panHN_Bank.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panHN_Bank.BorderColor = System.Drawing.Color.Navy
    Me.panHN_Bank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panHN_Bank.BorderWidth = 2
    Me.panHN_Bank.ForeColor = System.Drawing.Color.Navy
    Me.panHN_Bank.Image = My.Resources.Resources.BANK
    Me.panHN_Bank.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panHN_Bank.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panHN_Bank.Name = "panHN_Bank"
    Me.panHN_Bank.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panAS
    '
    resources.ApplyResources(Me.panAS, "panAS")
    Me.panAS.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panAS.BorderColor = System.Drawing.Color.Navy
    Me.panAS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panAS.BorderWidth = 2
    Me.panAS.Controls.Add(Me.panAS_Wasser)
    Me.panAS.Controls.Add(Me.panAS_Strom)
    Me.panAS.ForeColor = System.Drawing.Color.Navy
    Me.panAS.Image = Nothing
    Me.panAS.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panAS.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panAS.Name = "panAS"
    Me.panAS.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panAS_Wasser
    '
    resources.ApplyResources(Me.panAS_Wasser, "panAS_Wasser")
    Me.panAS_Wasser.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panAS_Wasser.BorderColor = System.Drawing.Color.Navy
    Me.panAS_Wasser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panAS_Wasser.BorderWidth = 2
    Me.panAS_Wasser.ForeColor = System.Drawing.Color.Navy
    Me.panAS_Wasser.Image = My.Resources.Resources.WASSER
    Me.panAS_Wasser.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panAS_Wasser.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panAS_Wasser.Name = "panAS_Wasser"
    Me.panAS_Wasser.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'panAS_Strom
    '
    resources.ApplyResources(Me.panAS_Strom, "panAS_Strom")
    Me.panAS_Strom.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panAS_Strom.BorderColor = System.Drawing.Color.Navy
    Me.panAS_Strom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panAS_Strom.BorderWidth = 2
    Me.panAS_Strom.ForeColor = System.Drawing.Color.Navy
    Me.panAS_Strom.Image = My.Resources.Resources.STROM
    Me.panAS_Strom.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panAS_Strom.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panAS_Strom.Name = "panAS_Strom"
    Me.panAS_Strom.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'lblBreiteDir
    '
    Me.lblBreiteDir.BackColor = System.Drawing.Color.Transparent
    Me.lblBreiteDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    resources.ApplyResources(Me.lblBreiteDir, "lblBreiteDir")
    Me.lblBreiteDir.ForeColor = System.Drawing.Color.Navy
    Me.lblBreiteDir.Name = "lblBreiteDir"
    Me.lblBreiteDir.StandardBackColor = True
    Me.lblBreiteDir.StandardFont = True
    Me.lblBreiteDir.StandardForeColor = True
    '
    'panInfo
    '
    resources.ApplyResources(Me.panInfo, "panInfo")
    Me.panInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.panInfo.BorderColor = System.Drawing.Color.Navy
    Me.panInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.panInfo.BorderWidth = 2
    Me.panInfo.Controls.Add(Me.btnHafenmeister)
    Me.panInfo.Controls.Add(Me.btnInfo)
    Me.panInfo.Controls.Add(Me.btnAnsteuerung)
    Me.panInfo.Controls.Add(Me.btnFoto)
    Me.panInfo.ForeColor = System.Drawing.Color.Navy
    Me.panInfo.Image = Nothing
    Me.panInfo.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
    Me.panInfo.ImageTransparentColor = System.Drawing.Color.Transparent
    Me.panInfo.Name = "panInfo"
    Me.panInfo.Typ = BelneNix.Panel_DK.enumTyp.Standard
    '
    'Label_DK3
    '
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
    resources.ApplyResources(Me.Label_DK4, "Label_DK4")
    Me.Label_DK4.BackColor = System.Drawing.Color.Transparent
    Me.Label_DK4.ForeColor = System.Drawing.Color.Navy
    Me.Label_DK4.Name = "Label_DK4"
    Me.Label_DK4.StandardBackColor = True
    Me.Label_DK4.StandardFont = True
    Me.Label_DK4.StandardForeColor = True
    '
    'frmHafenhandbuch
    '
    resources.ApplyResources(Me, "$this")
    Me.Controls.Add(Me.pan2)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.pan)
    Me.Controls.Add(Me.btnZurKarte)
    Me.MinimizeBox = False
    Me.Name = "frmHafenhandbuch"
    Me.Visible_HG = False
    Me.Visible_Logo = False
    Me.Controls.SetChildIndex(Me.btnZurKarte, 0)
    Me.Controls.SetChildIndex(Me.pan, 0)
    Me.Controls.SetChildIndex(Me.btnCancel, 0)
    Me.Controls.SetChildIndex(Me.pan2, 0)
    Me.pan.ResumeLayout(False)
    Me.pan.PerformLayout()
    Me.Panel_DK6.ResumeLayout(False)
    Me.Panel_DK6.PerformLayout()
    Me.Panel_DK5.ResumeLayout(False)
    Me.Panel_DK5.PerformLayout()
    CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
    Me.panButtons.ResumeLayout(False)
    Me.pan2.ResumeLayout(False)
    Me.pan2.PerformLayout()
    Me.panIH.ResumeLayout(False)
    Me.panHN.ResumeLayout(False)
    Me.panAS.ResumeLayout(False)
    Me.panInfo.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents pan As BelneNix.Panel_DK
  Friend WithEvents btnBeschreibung As BelneNix.StandardButton_dk
  Friend WithEvents grd As BelneNix.Grid_DK
  Friend WithEvents btnCancel As BelneNix.StandardButton_dk
  Friend WithEvents btnZurKarte As BelneNix.StandardButton_dk
  Friend WithEvents btnFoto As BelneNix.StandardButton_dk
  Friend WithEvents btnAnsteuerung As BelneNix.StandardButton_dk
  Friend WithEvents txtSuche As BelneNix.TextBox_DK
  Friend WithEvents pan2 As BelneNix.Panel_DK
  Friend WithEvents panButtons As BelneNix.Panel_DK
  Friend WithEvents rbSortEntf As BelneNix.RadioButton_DK
  Friend WithEvents rbSortAlph As BelneNix.RadioButton_DK
  Friend WithEvents btnSonderzeichen As BelneNix.StandardButton_dk
  Friend WithEvents btnHafenmeister As BelneNix.StandardButton_dk
  Friend WithEvents btnInfo As BelneNix.StandardButton_dk
  Friend WithEvents lblBreiteDir As BelneNix.Label_DK
  Friend WithEvents lblLaengeDir As BelneNix.Label_DK
  Friend WithEvents lblBreite As BelneNix.Label_DK
  Friend WithEvents lblLaenge As BelneNix.Label_DK
  Friend WithEvents panInfo As BelneNix.Panel_DK
  Friend WithEvents btnKarte As BelneNix.StandardButton_dk
  Friend WithEvents panIH As BelneNix.Panel_DK
  Friend WithEvents Label_DK4 As BelneNix.Label_DK
  Friend WithEvents panHN As BelneNix.Panel_DK
  Friend WithEvents Label_DK3 As BelneNix.Label_DK
  Friend WithEvents panAS As BelneNix.Panel_DK
  Friend WithEvents Label_DK2 As BelneNix.Label_DK
  Friend WithEvents Label_DK6 As BelneNix.Label_DK
  Friend WithEvents Label_DK5 As BelneNix.Label_DK
  Friend WithEvents rb30sm As BelneNix.RadioButton_DK
  Friend WithEvents rbAlle As BelneNix.RadioButton_DK
  Friend WithEvents Panel_DK6 As BelneNix.Panel_DK
  Friend WithEvents Panel_DK5 As BelneNix.Panel_DK
  Friend WithEvents panAS_Wasser As BelneNix.Panel_DK
  Friend WithEvents panAS_Strom As BelneNix.Panel_DK
  Friend WithEvents panIH_Werft As BelneNix.Panel_DK
  Friend WithEvents panIH_Fahrrad As BelneNix.Panel_DK
  Friend WithEvents panIH_Werkstatt As BelneNix.Panel_DK
  Friend WithEvents panIH_Slip As BelneNix.Panel_DK
  Friend WithEvents panIH_Kran As BelneNix.Panel_DK
  Friend WithEvents panIH_Dusche As BelneNix.Panel_DK
  Friend WithEvents panIH_Wasch As BelneNix.Panel_DK
  Friend WithEvents panIH_Tank As BelneNix.Panel_DK
  Friend WithEvents panIH_Telefon As BelneNix.Panel_DK
  Friend WithEvents panIH_Liege As BelneNix.Panel_DK
  Friend WithEvents panHN_Krankenhaus As BelneNix.Panel_DK
  Friend WithEvents panHN_Tankstelle As BelneNix.Panel_DK
  Friend WithEvents panHN_Segelmacher As BelneNix.Panel_DK
  Friend WithEvents panHN_Kaufmann As BelneNix.Panel_DK
  Friend WithEvents panHN_Apoteke As BelneNix.Panel_DK
  Friend WithEvents panHN_Post As BelneNix.Panel_DK
  Friend WithEvents panHN_Restaurant As BelneNix.Panel_DK
  Friend WithEvents panHN_Bank As BelneNix.Panel_DK
  Friend WithEvents btnNotiz As BelneNix.StandardButton_dk
End Class
