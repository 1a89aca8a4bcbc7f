<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetPlan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetPlan))
        Me.pan = New BelneNix.Panel_DK()
        Me.rbSortEntf = New BelneNix.RadioButton_DK()
        Me.btnSonderzeichen = New BelneNix.StandardButton_dk()
        Me.rbSortAlph = New BelneNix.RadioButton_DK()
        Me.grd = New BelneNix.Grid_DK()
        Me.txtSuche = New BelneNix.TextBox_DK()
        Me.btnShow = New BelneNix.StandardButton_dk()
        Me.btnCancel = New BelneNix.StandardButton_dk()
        Me.btnZurKarte = New BelneNix.StandardButton_dk()
        Me.btnFoto1 = New BelneNix.StandardButton_dk()
        Me.btnFoto2 = New BelneNix.StandardButton_dk()
        Me.panButtons = New BelneNix.Panel_DK()
        Me.btnFotoText = New BelneNix.StandardButton_dk()
        Me.btnFoto3 = New BelneNix.StandardButton_dk()
        Me.pan2 = New BelneNix.Panel_DK()
        Me.panInfoText = New BelneNix.Panel_DK()
        Me.lblInformationTitel = New BelneNix.Label_DK()
        Me.txtInfo = New BelneNix.TextBox_DK()
        Me.lblKeineDaten = New BelneNix.Label_DK()
        Me.lblBreiteDir = New BelneNix.Label_DK()
        Me.panInfo = New BelneNix.Panel_DK()
        Me.pbInfos = New System.Windows.Forms.PictureBox()
        Me.lblLaengeDir = New BelneNix.Label_DK()
        Me.lblBreite = New BelneNix.Label_DK()
        Me.lblLaenge = New BelneNix.Label_DK()
        Me.pan.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panButtons.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.panInfoText.SuspendLayout()
        Me.panInfo.SuspendLayout()
        CType(Me.pbInfos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pan
        '
        Me.pan.AccessibleDescription = Nothing
        Me.pan.AccessibleName = Nothing
        resources.ApplyResources(Me.pan, "pan")
        Me.pan.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan.BackgroundImage = Nothing
        Me.pan.BorderColor = System.Drawing.Color.Navy
        Me.pan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan.BorderWidth = 2
        Me.pan.Controls.Add(Me.rbSortEntf)
        Me.pan.Controls.Add(Me.btnSonderzeichen)
        Me.pan.Controls.Add(Me.rbSortAlph)
        Me.pan.Controls.Add(Me.grd)
        Me.pan.Controls.Add(Me.txtSuche)
        Me.pan.ForeColor = System.Drawing.Color.Navy
        Me.pan.Image = Nothing
        Me.pan.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan.Name = "pan"
        Me.pan.Typ = BelneNix.Panel_DK.enumTyp.typStandard
        '
        'rbSortEntf
        '
        Me.rbSortEntf.AccessibleDescription = Nothing
        Me.rbSortEntf.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSortEntf, "rbSortEntf")
        Me.rbSortEntf.BackColor = System.Drawing.Color.Transparent
        Me.rbSortEntf.BackgroundImage = Nothing
        Me.rbSortEntf.ForeColor = System.Drawing.Color.Navy
        Me.rbSortEntf.Name = "rbSortEntf"
        Me.rbSortEntf.TabStop = True
        Me.rbSortEntf.UseVisualStyleBackColor = False
        '
        'btnSonderzeichen
        '
        Me.btnSonderzeichen.AccessibleDescription = Nothing
        Me.btnSonderzeichen.AccessibleName = Nothing
        Me.btnSonderzeichen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSonderzeichen, "btnSonderzeichen")
        Me.btnSonderzeichen.BackgroundImage = Nothing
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
        Me.btnSonderzeichen.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typSmall
        Me.btnSonderzeichen.UseVisualStyleBackColor = True
        '
        'rbSortAlph
        '
        Me.rbSortAlph.AccessibleDescription = Nothing
        Me.rbSortAlph.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSortAlph, "rbSortAlph")
        Me.rbSortAlph.BackColor = System.Drawing.Color.Transparent
        Me.rbSortAlph.BackgroundImage = Nothing
        Me.rbSortAlph.ForeColor = System.Drawing.Color.Navy
        Me.rbSortAlph.Name = "rbSortAlph"
        Me.rbSortAlph.TabStop = True
        Me.rbSortAlph.UseVisualStyleBackColor = False
        '
        'grd
        '
        Me.grd.AccessibleDescription = Nothing
        Me.grd.AccessibleName = Nothing
        Me.grd.AllowEditing = False
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.BackColor = System.Drawing.Color.Ivory
        Me.grd.BackgroundImage = Nothing
        Me.grd.ForeColor = System.Drawing.Color.Navy
        Me.grd.Name = "grd"
        Me.grd.Rows.DefaultSize = 23
        Me.grd.StyleInfo = resources.GetString("grd.StyleInfo")
        '
        'txtSuche
        '
        Me.txtSuche.AccessibleDescription = Nothing
        Me.txtSuche.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSuche, "txtSuche")
        Me.txtSuche.BackColor = System.Drawing.Color.Ivory
        Me.txtSuche.BackgroundImage = Nothing
        Me.txtSuche.ForeColor = System.Drawing.Color.Navy
        Me.txtSuche.Name = "txtSuche"
        '
        'btnShow
        '
        Me.btnShow.AccessibleDescription = Nothing
        Me.btnShow.AccessibleName = Nothing
        Me.btnShow.AlwaysDisabled = False
        resources.ApplyResources(Me.btnShow, "btnShow")
        Me.btnShow.BackgroundImage = Nothing
        Me.btnShow.BorderColor = System.Drawing.Color.LightGray
        Me.btnShow.CheckButton = False
        Me.btnShow.Checked = False
        Me.btnShow.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnShow.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnShow.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnShow.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnShow.CornerRoundness = 100
        Me.btnShow.ForeColor = System.Drawing.Color.Navy
        Me.btnShow.IlluminationAngle = 85
        Me.btnShow.Image = Nothing
        Me.btnShow.ImageChecked = Nothing
        Me.btnShow.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnShow.InverseColors = False
        Me.btnShow.MenuElement = False
        Me.btnShow.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Opacity = 100
        Me.btnShow.OpacityOnChecked = 100
        Me.btnShow.OpacityOnMouseMove = 100
        Me.btnShow.PressButton = False
        Me.btnShow.PressButtonDelayFirstEvent = True
        Me.btnShow.PressButtonIntervall = 100
        Me.btnShow.RadioButton = False
        Me.btnShow.RadioButtonKennung = ""
        Me.btnShow.StandardBlendMode = True
        Me.btnShow.StandardBorderSize = True
        Me.btnShow.StandardBorderWidth3D = True
        Me.btnShow.StandardCornerRoundness = True
        Me.btnShow.StandardForeColor = True
        Me.btnShow.StandardHeight = False
        Me.btnShow.StandardIlluminationAngle = True
        Me.btnShow.StandardWidth = False
        Me.btnShow.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typSmall
        Me.btnShow.UseVisualStyleBackColor = True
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typBreiteHoeheStandard
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnZurKarte
        '
        Me.btnZurKarte.AccessibleDescription = Nothing
        Me.btnZurKarte.AccessibleName = Nothing
        Me.btnZurKarte.AlwaysDisabled = False
        resources.ApplyResources(Me.btnZurKarte, "btnZurKarte")
        Me.btnZurKarte.BackgroundImage = Nothing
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
        Me.btnZurKarte.Image = Global.elvelix.vistanaut.Detailplaene.My.Resources.Resources.PositionAlsRef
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
        Me.btnZurKarte.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typSmall
        Me.btnZurKarte.UseVisualStyleBackColor = True
        '
        'btnFoto1
        '
        Me.btnFoto1.AccessibleDescription = Nothing
        Me.btnFoto1.AccessibleName = Nothing
        Me.btnFoto1.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFoto1, "btnFoto1")
        Me.btnFoto1.BackgroundImage = Nothing
        Me.btnFoto1.BorderColor = System.Drawing.Color.LightGray
        Me.btnFoto1.CheckButton = False
        Me.btnFoto1.Checked = False
        Me.btnFoto1.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFoto1.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFoto1.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFoto1.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFoto1.CornerRoundness = 100
        Me.btnFoto1.ForeColor = System.Drawing.Color.Navy
        Me.btnFoto1.IlluminationAngle = 85
        Me.btnFoto1.Image = Global.elvelix.vistanaut.Detailplaene.My.Resources.Resources.Foto1
        Me.btnFoto1.ImageChecked = Nothing
        Me.btnFoto1.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnFoto1.InverseColors = False
        Me.btnFoto1.MenuElement = False
        Me.btnFoto1.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFoto1.Name = "btnFoto1"
        Me.btnFoto1.Opacity = 100
        Me.btnFoto1.OpacityOnChecked = 100
        Me.btnFoto1.OpacityOnMouseMove = 100
        Me.btnFoto1.PressButton = False
        Me.btnFoto1.PressButtonDelayFirstEvent = True
        Me.btnFoto1.PressButtonIntervall = 100
        Me.btnFoto1.RadioButton = False
        Me.btnFoto1.RadioButtonKennung = ""
        Me.btnFoto1.StandardBlendMode = True
        Me.btnFoto1.StandardBorderSize = True
        Me.btnFoto1.StandardBorderWidth3D = True
        Me.btnFoto1.StandardCornerRoundness = True
        Me.btnFoto1.StandardForeColor = True
        Me.btnFoto1.StandardHeight = False
        Me.btnFoto1.StandardIlluminationAngle = True
        Me.btnFoto1.StandardWidth = False
        Me.btnFoto1.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typSmall
        Me.btnFoto1.UseVisualStyleBackColor = True
        '
        'btnFoto2
        '
        Me.btnFoto2.AccessibleDescription = Nothing
        Me.btnFoto2.AccessibleName = Nothing
        Me.btnFoto2.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFoto2, "btnFoto2")
        Me.btnFoto2.BackgroundImage = Nothing
        Me.btnFoto2.BorderColor = System.Drawing.Color.LightGray
        Me.btnFoto2.CheckButton = False
        Me.btnFoto2.Checked = False
        Me.btnFoto2.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFoto2.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFoto2.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFoto2.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFoto2.CornerRoundness = 100
        Me.btnFoto2.ForeColor = System.Drawing.Color.Navy
        Me.btnFoto2.IlluminationAngle = 85
        Me.btnFoto2.Image = Global.elvelix.vistanaut.Detailplaene.My.Resources.Resources.Foto2
        Me.btnFoto2.ImageChecked = Nothing
        Me.btnFoto2.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnFoto2.InverseColors = False
        Me.btnFoto2.MenuElement = False
        Me.btnFoto2.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFoto2.Name = "btnFoto2"
        Me.btnFoto2.Opacity = 100
        Me.btnFoto2.OpacityOnChecked = 100
        Me.btnFoto2.OpacityOnMouseMove = 100
        Me.btnFoto2.PressButton = False
        Me.btnFoto2.PressButtonDelayFirstEvent = True
        Me.btnFoto2.PressButtonIntervall = 100
        Me.btnFoto2.RadioButton = False
        Me.btnFoto2.RadioButtonKennung = ""
        Me.btnFoto2.StandardBlendMode = True
        Me.btnFoto2.StandardBorderSize = True
        Me.btnFoto2.StandardBorderWidth3D = True
        Me.btnFoto2.StandardCornerRoundness = True
        Me.btnFoto2.StandardForeColor = True
        Me.btnFoto2.StandardHeight = False
        Me.btnFoto2.StandardIlluminationAngle = True
        Me.btnFoto2.StandardWidth = False
        Me.btnFoto2.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typSmall
        Me.btnFoto2.UseVisualStyleBackColor = True
        '
        'panButtons
        '
        Me.panButtons.AccessibleDescription = Nothing
        Me.panButtons.AccessibleName = Nothing
        resources.ApplyResources(Me.panButtons, "panButtons")
        Me.panButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panButtons.BackgroundImage = Nothing
        Me.panButtons.BorderColor = System.Drawing.Color.Navy
        Me.panButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panButtons.BorderWidth = 2
        Me.panButtons.Controls.Add(Me.btnFotoText)
        Me.panButtons.Controls.Add(Me.btnShow)
        Me.panButtons.Controls.Add(Me.btnFoto3)
        Me.panButtons.Controls.Add(Me.btnFoto2)
        Me.panButtons.Controls.Add(Me.btnFoto1)
        Me.panButtons.ForeColor = System.Drawing.Color.Navy
        Me.panButtons.Image = Nothing
        Me.panButtons.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panButtons.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panButtons.Name = "panButtons"
        Me.panButtons.Typ = BelneNix.Panel_DK.enumTyp.typStandard
        '
        'btnFotoText
        '
        Me.btnFotoText.AccessibleDescription = Nothing
        Me.btnFotoText.AccessibleName = Nothing
        Me.btnFotoText.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFotoText, "btnFotoText")
        Me.btnFotoText.BackgroundImage = Nothing
        Me.btnFotoText.BorderColor = System.Drawing.Color.LightGray
        Me.btnFotoText.CheckButton = False
        Me.btnFotoText.Checked = False
        Me.btnFotoText.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFotoText.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFotoText.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFotoText.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFotoText.CornerRoundness = 100
        Me.btnFotoText.ForeColor = System.Drawing.Color.Navy
        Me.btnFotoText.IlluminationAngle = 85
        Me.btnFotoText.Image = Global.elvelix.vistanaut.Detailplaene.My.Resources.Resources.FotoI
        Me.btnFotoText.ImageChecked = Nothing
        Me.btnFotoText.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnFotoText.InverseColors = False
        Me.btnFotoText.MenuElement = False
        Me.btnFotoText.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFotoText.Name = "btnFotoText"
        Me.btnFotoText.Opacity = 100
        Me.btnFotoText.OpacityOnChecked = 100
        Me.btnFotoText.OpacityOnMouseMove = 100
        Me.btnFotoText.PressButton = False
        Me.btnFotoText.PressButtonDelayFirstEvent = True
        Me.btnFotoText.PressButtonIntervall = 100
        Me.btnFotoText.RadioButton = False
        Me.btnFotoText.RadioButtonKennung = ""
        Me.btnFotoText.StandardBlendMode = True
        Me.btnFotoText.StandardBorderSize = True
        Me.btnFotoText.StandardBorderWidth3D = True
        Me.btnFotoText.StandardCornerRoundness = True
        Me.btnFotoText.StandardForeColor = True
        Me.btnFotoText.StandardHeight = False
        Me.btnFotoText.StandardIlluminationAngle = True
        Me.btnFotoText.StandardWidth = False
        Me.btnFotoText.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typSmall
        Me.btnFotoText.UseVisualStyleBackColor = True
        '
        'btnFoto3
        '
        Me.btnFoto3.AccessibleDescription = Nothing
        Me.btnFoto3.AccessibleName = Nothing
        Me.btnFoto3.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFoto3, "btnFoto3")
        Me.btnFoto3.BackgroundImage = Nothing
        Me.btnFoto3.BorderColor = System.Drawing.Color.LightGray
        Me.btnFoto3.CheckButton = False
        Me.btnFoto3.Checked = False
        Me.btnFoto3.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFoto3.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFoto3.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnFoto3.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnFoto3.CornerRoundness = 100
        Me.btnFoto3.ForeColor = System.Drawing.Color.Navy
        Me.btnFoto3.IlluminationAngle = 85
        Me.btnFoto3.Image = Global.elvelix.vistanaut.Detailplaene.My.Resources.Resources.Foto3
        Me.btnFoto3.ImageChecked = Nothing
        Me.btnFoto3.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnFoto3.InverseColors = False
        Me.btnFoto3.MenuElement = False
        Me.btnFoto3.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFoto3.Name = "btnFoto3"
        Me.btnFoto3.Opacity = 100
        Me.btnFoto3.OpacityOnChecked = 100
        Me.btnFoto3.OpacityOnMouseMove = 100
        Me.btnFoto3.PressButton = False
        Me.btnFoto3.PressButtonDelayFirstEvent = True
        Me.btnFoto3.PressButtonIntervall = 100
        Me.btnFoto3.RadioButton = False
        Me.btnFoto3.RadioButtonKennung = ""
        Me.btnFoto3.StandardBlendMode = True
        Me.btnFoto3.StandardBorderSize = True
        Me.btnFoto3.StandardBorderWidth3D = True
        Me.btnFoto3.StandardCornerRoundness = True
        Me.btnFoto3.StandardForeColor = True
        Me.btnFoto3.StandardHeight = False
        Me.btnFoto3.StandardIlluminationAngle = True
        Me.btnFoto3.StandardWidth = False
        Me.btnFoto3.Typ = BelneNix.StandardButton_dk.enumButtonTyp.typSmall
        Me.btnFoto3.UseVisualStyleBackColor = True
        '
        'pan2
        '
        Me.pan2.AccessibleDescription = Nothing
        Me.pan2.AccessibleName = Nothing
        resources.ApplyResources(Me.pan2, "pan2")
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan2.BackgroundImage = Nothing
        Me.pan2.BorderColor = System.Drawing.Color.Navy
        Me.pan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan2.BorderWidth = 2
        Me.pan2.Controls.Add(Me.panInfoText)
        Me.pan2.Controls.Add(Me.lblKeineDaten)
        Me.pan2.Controls.Add(Me.lblBreiteDir)
        Me.pan2.Controls.Add(Me.panButtons)
        Me.pan2.Controls.Add(Me.panInfo)
        Me.pan2.Controls.Add(Me.lblLaengeDir)
        Me.pan2.Controls.Add(Me.lblBreite)
        Me.pan2.Controls.Add(Me.lblLaenge)
        Me.pan2.ForeColor = System.Drawing.Color.Navy
        Me.pan2.Image = Nothing
        Me.pan2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan2.Name = "pan2"
        Me.pan2.Typ = BelneNix.Panel_DK.enumTyp.typStandard
        '
        'panInfoText
        '
        Me.panInfoText.AccessibleDescription = Nothing
        Me.panInfoText.AccessibleName = Nothing
        resources.ApplyResources(Me.panInfoText, "panInfoText")
        Me.panInfoText.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panInfoText.BackgroundImage = Nothing
        Me.panInfoText.BorderColor = System.Drawing.Color.Navy
        Me.panInfoText.BorderWidth = 2
        Me.panInfoText.Controls.Add(Me.lblInformationTitel)
        Me.panInfoText.Controls.Add(Me.txtInfo)
        Me.panInfoText.ForeColor = System.Drawing.Color.Navy
        Me.panInfoText.Image = Nothing
        Me.panInfoText.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panInfoText.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panInfoText.Name = "panInfoText"
        Me.panInfoText.Typ = BelneNix.Panel_DK.enumTyp.typStandard
        '
        'lblInformationTitel
        '
        Me.lblInformationTitel.AccessibleDescription = Nothing
        Me.lblInformationTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblInformationTitel, "lblInformationTitel")
        Me.lblInformationTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblInformationTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblInformationTitel.Name = "lblInformationTitel"
        Me.lblInformationTitel.StandardBackColor = True
        Me.lblInformationTitel.StandardFont = True
        Me.lblInformationTitel.StandardForeColor = True
        '
        'txtInfo
        '
        Me.txtInfo.AccessibleDescription = Nothing
        Me.txtInfo.AccessibleName = Nothing
        resources.ApplyResources(Me.txtInfo, "txtInfo")
        Me.txtInfo.BackColor = System.Drawing.Color.Ivory
        Me.txtInfo.BackgroundImage = Nothing
        Me.txtInfo.ForeColor = System.Drawing.Color.Navy
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        '
        'lblKeineDaten
        '
        Me.lblKeineDaten.AccessibleDescription = Nothing
        Me.lblKeineDaten.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKeineDaten, "lblKeineDaten")
        Me.lblKeineDaten.BackColor = System.Drawing.Color.Transparent
        Me.lblKeineDaten.ForeColor = System.Drawing.Color.Navy
        Me.lblKeineDaten.Name = "lblKeineDaten"
        Me.lblKeineDaten.StandardBackColor = True
        Me.lblKeineDaten.StandardFont = True
        Me.lblKeineDaten.StandardForeColor = True
        '
        'lblBreiteDir
        '
        Me.lblBreiteDir.AccessibleDescription = Nothing
        Me.lblBreiteDir.AccessibleName = Nothing
        resources.ApplyResources(Me.lblBreiteDir, "lblBreiteDir")
        Me.lblBreiteDir.BackColor = System.Drawing.Color.Transparent
        Me.lblBreiteDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBreiteDir.ForeColor = System.Drawing.Color.Navy
        Me.lblBreiteDir.Name = "lblBreiteDir"
        Me.lblBreiteDir.StandardBackColor = True
        Me.lblBreiteDir.StandardFont = True
        Me.lblBreiteDir.StandardForeColor = True
        '
        'panInfo
        '
        Me.panInfo.AccessibleDescription = Nothing
        Me.panInfo.AccessibleName = Nothing
        resources.ApplyResources(Me.panInfo, "panInfo")
        Me.panInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panInfo.BackgroundImage = Nothing
        Me.panInfo.BorderColor = System.Drawing.Color.Navy
        Me.panInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panInfo.BorderWidth = 2
        Me.panInfo.Controls.Add(Me.pbInfos)
        Me.panInfo.ForeColor = System.Drawing.Color.Navy
        Me.panInfo.Image = Nothing
        Me.panInfo.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panInfo.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Typ = BelneNix.Panel_DK.enumTyp.typStandard
        '
        'pbInfos
        '
        Me.pbInfos.AccessibleDescription = Nothing
        Me.pbInfos.AccessibleName = Nothing
        resources.ApplyResources(Me.pbInfos, "pbInfos")
        Me.pbInfos.BackgroundImage = Nothing
        Me.pbInfos.Font = Nothing
        Me.pbInfos.ImageLocation = Nothing
        Me.pbInfos.Name = "pbInfos"
        Me.pbInfos.TabStop = False
        '
        'lblLaengeDir
        '
        Me.lblLaengeDir.AccessibleDescription = Nothing
        Me.lblLaengeDir.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLaengeDir, "lblLaengeDir")
        Me.lblLaengeDir.BackColor = System.Drawing.Color.Transparent
        Me.lblLaengeDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLaengeDir.ForeColor = System.Drawing.Color.Navy
        Me.lblLaengeDir.Name = "lblLaengeDir"
        Me.lblLaengeDir.StandardBackColor = True
        Me.lblLaengeDir.StandardFont = True
        Me.lblLaengeDir.StandardForeColor = True
        '
        'lblBreite
        '
        Me.lblBreite.AccessibleDescription = Nothing
        Me.lblBreite.AccessibleName = Nothing
        resources.ApplyResources(Me.lblBreite, "lblBreite")
        Me.lblBreite.BackColor = System.Drawing.Color.Transparent
        Me.lblBreite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBreite.ForeColor = System.Drawing.Color.Navy
        Me.lblBreite.Name = "lblBreite"
        Me.lblBreite.StandardBackColor = True
        Me.lblBreite.StandardFont = True
        Me.lblBreite.StandardForeColor = True
        '
        'lblLaenge
        '
        Me.lblLaenge.AccessibleDescription = Nothing
        Me.lblLaenge.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLaenge, "lblLaenge")
        Me.lblLaenge.BackColor = System.Drawing.Color.Transparent
        Me.lblLaenge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLaenge.ForeColor = System.Drawing.Color.Navy
        Me.lblLaenge.Name = "lblLaenge"
        Me.lblLaenge.StandardBackColor = True
        Me.lblLaenge.StandardFont = True
        Me.lblLaenge.StandardForeColor = True
        '
        'frmDetPlan
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pan)
        Me.Controls.Add(Me.btnZurKarte)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetPlan"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnZurKarte, 0)
        Me.Controls.SetChildIndex(Me.pan, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.pan2, 0)
        Me.pan.ResumeLayout(False)
        Me.pan.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panButtons.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.pan2.PerformLayout()
        Me.panInfoText.ResumeLayout(False)
        Me.panInfoText.PerformLayout()
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        CType(Me.pbInfos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pan As BelneNix.Panel_DK
    Friend WithEvents btnShow As BelneNix.StandardButton_dk
    Friend WithEvents grd As BelneNix.Grid_DK
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnZurKarte As BelneNix.StandardButton_dk
    Friend WithEvents btnFoto1 As BelneNix.StandardButton_dk
    Friend WithEvents btnFoto2 As BelneNix.StandardButton_dk
    Friend WithEvents txtSuche As BelneNix.TextBox_DK
    Friend WithEvents pan2 As BelneNix.Panel_DK
    Friend WithEvents panButtons As BelneNix.Panel_DK
    Friend WithEvents rbSortEntf As BelneNix.RadioButton_DK
    Friend WithEvents rbSortAlph As BelneNix.RadioButton_DK
    Friend WithEvents lblKeineDaten As BelneNix.Label_DK
    Friend WithEvents btnSonderzeichen As BelneNix.StandardButton_dk
    Friend WithEvents btnFotoText As BelneNix.StandardButton_dk
    Friend WithEvents btnFoto3 As BelneNix.StandardButton_dk
    Friend WithEvents lblInformationTitel As BelneNix.Label_DK
    Friend WithEvents txtInfo As BelneNix.TextBox_DK
    Friend WithEvents panInfo As BelneNix.Panel_DK
    Friend WithEvents pbInfos As System.Windows.Forms.PictureBox
    Friend WithEvents panInfoText As BelneNix.Panel_DK
    Friend WithEvents lblBreiteDir As BelneNix.Label_DK
    Friend WithEvents lblLaengeDir As BelneNix.Label_DK
    Friend WithEvents lblBreite As BelneNix.Label_DK
    Friend WithEvents lblLaenge As BelneNix.Label_DK
End Class
