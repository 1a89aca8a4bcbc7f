<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogWetter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogWetter))
        Me.btnCancel = New BelneNix.StandardButton_dk()
        Me.btnSave = New BelneNix.StandardButton_dk()
        Me.tbWindStaerke = New System.Windows.Forms.TrackBar()
        Me.lblWindrichtung = New BelneNix.Label_DK()
        Me.btnWindrichtungMinus = New BelneNix.Button_DK()
        Me.btnWindrichtungPlus = New BelneNix.Button_DK()
        Me.lblWR_Bft = New BelneNix.Label_DK()
        Me.lblWR_Kn = New BelneNix.Label_DK()
        Me.lblWR_ms = New BelneNix.Label_DK()
        Me.lblWRMax_ms = New BelneNix.Label_DK()
        Me.Label_DK3 = New BelneNix.Label_DK()
        Me.Label_DK23 = New BelneNix.Label_DK()
        Me.txtBemerkung = New BelneNix.TextBox_DK()
        Me.Label_DK22 = New BelneNix.Label_DK()
        Me.Label_DK18 = New BelneNix.Label_DK()
        Me.Label_DK17 = New BelneNix.Label_DK()
        Me.Label_DK16 = New BelneNix.Label_DK()
        Me.Label_DK15 = New BelneNix.Label_DK()
        Me.Label_DK14 = New BelneNix.Label_DK()
        Me.Label_DK13 = New BelneNix.Label_DK()
        Me.Label_DK12 = New BelneNix.Label_DK()
        Me.lblUhrzeit = New BelneNix.Label_DK()
        Me.lblDatum = New BelneNix.Label_DK()
        Me.Label_DK25 = New BelneNix.Label_DK()
        Me.Label_DK21 = New BelneNix.Label_DK()
        Me.Label_DK20 = New BelneNix.Label_DK()
        Me.Label_DK19 = New BelneNix.Label_DK()
        Me.Panel_DK1 = New BelneNix.Panel_DK()
        Me.panWindrichtung = New BelneNix.Panel_DK()
        Me.Label_DK24 = New BelneNix.Label_DK()
        Me.Panel_DK2 = New BelneNix.Panel_DK()
        Me.Panel_DK3 = New BelneNix.Panel_DK()
        Me.numTemperatur = New BelneNix.NummericEdit_DK()
        Me.numLuftfeuchtigkeit = New BelneNix.NummericEdit_DK()
        Me.numLuftdruck = New BelneNix.NummericEdit_DK()
        Me.txtSicht = New BelneNix.TextBox_DK()
        Me.txtSeegang = New BelneNix.TextBox_DK()
        Me.txtBewoelkung = New BelneNix.TextBox_DK()
        CType(Me.tbWindStaerke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DK1.SuspendLayout()
        Me.Panel_DK2.SuspendLayout()
        Me.Panel_DK3.SuspendLayout()
        CType(Me.numTemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLuftfeuchtigkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLuftdruck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Beenden
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = Nothing
        Me.btnSave.AccessibleName = Nothing
        Me.btnSave.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.BackgroundImage = Nothing
        Me.btnSave.BorderColor = System.Drawing.Color.LightGray
        Me.btnSave.CheckButton = False
        Me.btnSave.Checked = False
        Me.btnSave.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSave.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSave.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSave.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSave.CornerRoundness = 100
        Me.btnSave.ForeColor = System.Drawing.Color.Navy
        Me.btnSave.IlluminationAngle = 85
        Me.btnSave.ImageChecked = Nothing
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.InverseColors = False
        Me.btnSave.MenuElement = False
        Me.btnSave.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Opacity = 100
        Me.btnSave.OpacityOnChecked = 100
        Me.btnSave.OpacityOnMouseMove = 100
        Me.btnSave.PressButton = False
        Me.btnSave.PressButtonDelayFirstEvent = True
        Me.btnSave.PressButtonIntervall = 100
        Me.btnSave.RadioButton = False
        Me.btnSave.RadioButtonKennung = ""
        Me.btnSave.StandardBlendMode = True
        Me.btnSave.StandardBorderSize = True
        Me.btnSave.StandardBorderWidth3D = True
        Me.btnSave.StandardCornerRoundness = True
        Me.btnSave.StandardForeColor = True
        Me.btnSave.StandardHeight = True
        Me.btnSave.StandardIlluminationAngle = True
        Me.btnSave.StandardWidth = True
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Sichern
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tbWindStaerke
        '
        Me.tbWindStaerke.AccessibleDescription = Nothing
        Me.tbWindStaerke.AccessibleName = Nothing
        resources.ApplyResources(Me.tbWindStaerke, "tbWindStaerke")
        Me.tbWindStaerke.BackgroundImage = Nothing
        Me.tbWindStaerke.Font = Nothing
        Me.tbWindStaerke.LargeChange = 50
        Me.tbWindStaerke.Maximum = 400
        Me.tbWindStaerke.Name = "tbWindStaerke"
        Me.tbWindStaerke.SmallChange = 10
        Me.tbWindStaerke.TickFrequency = 10
        Me.tbWindStaerke.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbWindStaerke.Value = 200
        '
        'lblWindrichtung
        '
        Me.lblWindrichtung.AccessibleDescription = Nothing
        Me.lblWindrichtung.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWindrichtung, "lblWindrichtung")
        Me.lblWindrichtung.BackColor = System.Drawing.Color.Transparent
        Me.lblWindrichtung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWindrichtung.ForeColor = System.Drawing.Color.Navy
        Me.lblWindrichtung.Name = "lblWindrichtung"
        Me.lblWindrichtung.StandardBackColor = True
        Me.lblWindrichtung.StandardFont = True
        Me.lblWindrichtung.StandardForeColor = True
        '
        'btnWindrichtungMinus
        '
        Me.btnWindrichtungMinus.AccessibleDescription = Nothing
        Me.btnWindrichtungMinus.AccessibleName = Nothing
        Me.btnWindrichtungMinus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWindrichtungMinus, "btnWindrichtungMinus")
        Me.btnWindrichtungMinus.BackgroundImage = Nothing
        Me.btnWindrichtungMinus.BorderColor = System.Drawing.Color.LightGray
        Me.btnWindrichtungMinus.CheckButton = False
        Me.btnWindrichtungMinus.Checked = False
        Me.btnWindrichtungMinus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWindrichtungMinus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWindrichtungMinus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWindrichtungMinus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWindrichtungMinus.CornerRoundness = 100
        Me.btnWindrichtungMinus.ForeColor = System.Drawing.Color.Navy
        Me.btnWindrichtungMinus.IlluminationAngle = 85
        Me.btnWindrichtungMinus.Image = Nothing
        Me.btnWindrichtungMinus.ImageChecked = Nothing
        Me.btnWindrichtungMinus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnWindrichtungMinus.InverseColors = False
        Me.btnWindrichtungMinus.MenuElement = False
        Me.btnWindrichtungMinus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWindrichtungMinus.Name = "btnWindrichtungMinus"
        Me.btnWindrichtungMinus.Opacity = 100
        Me.btnWindrichtungMinus.OpacityOnChecked = 100
        Me.btnWindrichtungMinus.OpacityOnMouseMove = 100
        Me.btnWindrichtungMinus.PressButton = True
        Me.btnWindrichtungMinus.PressButtonDelayFirstEvent = True
        Me.btnWindrichtungMinus.PressButtonIntervall = 300
        Me.btnWindrichtungMinus.RadioButton = False
        Me.btnWindrichtungMinus.RadioButtonKennung = ""
        Me.btnWindrichtungMinus.StandardBlendMode = True
        Me.btnWindrichtungMinus.StandardBorderSize = True
        Me.btnWindrichtungMinus.StandardBorderWidth3D = True
        Me.btnWindrichtungMinus.StandardCornerRoundness = True
        Me.btnWindrichtungMinus.StandardForeColor = True
        Me.btnWindrichtungMinus.StandardIlluminationAngle = True
        Me.btnWindrichtungMinus.UseVisualStyleBackColor = True
        '
        'btnWindrichtungPlus
        '
        Me.btnWindrichtungPlus.AccessibleDescription = Nothing
        Me.btnWindrichtungPlus.AccessibleName = Nothing
        Me.btnWindrichtungPlus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnWindrichtungPlus, "btnWindrichtungPlus")
        Me.btnWindrichtungPlus.BackgroundImage = Nothing
        Me.btnWindrichtungPlus.BorderColor = System.Drawing.Color.LightGray
        Me.btnWindrichtungPlus.CheckButton = False
        Me.btnWindrichtungPlus.Checked = False
        Me.btnWindrichtungPlus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnWindrichtungPlus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWindrichtungPlus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnWindrichtungPlus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnWindrichtungPlus.CornerRoundness = 100
        Me.btnWindrichtungPlus.ForeColor = System.Drawing.Color.Navy
        Me.btnWindrichtungPlus.IlluminationAngle = 85
        Me.btnWindrichtungPlus.Image = Nothing
        Me.btnWindrichtungPlus.ImageChecked = Nothing
        Me.btnWindrichtungPlus.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnWindrichtungPlus.InverseColors = False
        Me.btnWindrichtungPlus.MenuElement = False
        Me.btnWindrichtungPlus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnWindrichtungPlus.Name = "btnWindrichtungPlus"
        Me.btnWindrichtungPlus.Opacity = 100
        Me.btnWindrichtungPlus.OpacityOnChecked = 100
        Me.btnWindrichtungPlus.OpacityOnMouseMove = 100
        Me.btnWindrichtungPlus.PressButton = True
        Me.btnWindrichtungPlus.PressButtonDelayFirstEvent = True
        Me.btnWindrichtungPlus.PressButtonIntervall = 300
        Me.btnWindrichtungPlus.RadioButton = False
        Me.btnWindrichtungPlus.RadioButtonKennung = ""
        Me.btnWindrichtungPlus.StandardBlendMode = True
        Me.btnWindrichtungPlus.StandardBorderSize = True
        Me.btnWindrichtungPlus.StandardBorderWidth3D = True
        Me.btnWindrichtungPlus.StandardCornerRoundness = True
        Me.btnWindrichtungPlus.StandardForeColor = True
        Me.btnWindrichtungPlus.StandardIlluminationAngle = True
        Me.btnWindrichtungPlus.UseVisualStyleBackColor = True
        '
        'lblWR_Bft
        '
        Me.lblWR_Bft.AccessibleDescription = Nothing
        Me.lblWR_Bft.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWR_Bft, "lblWR_Bft")
        Me.lblWR_Bft.BackColor = System.Drawing.Color.Transparent
        Me.lblWR_Bft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWR_Bft.ForeColor = System.Drawing.Color.Navy
        Me.lblWR_Bft.Name = "lblWR_Bft"
        Me.lblWR_Bft.StandardBackColor = True
        Me.lblWR_Bft.StandardFont = True
        Me.lblWR_Bft.StandardForeColor = True
        '
        'lblWR_Kn
        '
        Me.lblWR_Kn.AccessibleDescription = Nothing
        Me.lblWR_Kn.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWR_Kn, "lblWR_Kn")
        Me.lblWR_Kn.BackColor = System.Drawing.Color.Transparent
        Me.lblWR_Kn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWR_Kn.ForeColor = System.Drawing.Color.Navy
        Me.lblWR_Kn.Name = "lblWR_Kn"
        Me.lblWR_Kn.StandardBackColor = True
        Me.lblWR_Kn.StandardFont = True
        Me.lblWR_Kn.StandardForeColor = True
        '
        'lblWR_ms
        '
        Me.lblWR_ms.AccessibleDescription = Nothing
        Me.lblWR_ms.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWR_ms, "lblWR_ms")
        Me.lblWR_ms.BackColor = System.Drawing.Color.Transparent
        Me.lblWR_ms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWR_ms.ForeColor = System.Drawing.Color.Navy
        Me.lblWR_ms.Name = "lblWR_ms"
        Me.lblWR_ms.StandardBackColor = True
        Me.lblWR_ms.StandardFont = True
        Me.lblWR_ms.StandardForeColor = True
        '
        'lblWRMax_ms
        '
        Me.lblWRMax_ms.AccessibleDescription = Nothing
        Me.lblWRMax_ms.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWRMax_ms, "lblWRMax_ms")
        Me.lblWRMax_ms.BackColor = System.Drawing.Color.Transparent
        Me.lblWRMax_ms.ForeColor = System.Drawing.Color.Navy
        Me.lblWRMax_ms.Name = "lblWRMax_ms"
        Me.lblWRMax_ms.StandardBackColor = True
        Me.lblWRMax_ms.StandardFont = True
        Me.lblWRMax_ms.StandardForeColor = True
        '
        'Label_DK3
        '
        Me.Label_DK3.AccessibleDescription = Nothing
        Me.Label_DK3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK3, "Label_DK3")
        Me.Label_DK3.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK3.Name = "Label_DK3"
        Me.Label_DK3.StandardBackColor = True
        Me.Label_DK3.StandardFont = True
        Me.Label_DK3.StandardForeColor = True
        '
        'Label_DK23
        '
        Me.Label_DK23.AccessibleDescription = Nothing
        Me.Label_DK23.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK23, "Label_DK23")
        Me.Label_DK23.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK23.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK23.Name = "Label_DK23"
        Me.Label_DK23.StandardBackColor = True
        Me.Label_DK23.StandardFont = True
        Me.Label_DK23.StandardForeColor = True
        '
        'txtBemerkung
        '
        Me.txtBemerkung.AccessibleDescription = Nothing
        Me.txtBemerkung.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBemerkung, "txtBemerkung")
        Me.txtBemerkung.BackColor = System.Drawing.Color.Ivory
        Me.txtBemerkung.BackgroundImage = Nothing
        Me.txtBemerkung.ForeColor = System.Drawing.Color.Navy
        Me.txtBemerkung.Name = "txtBemerkung"
        '
        'Label_DK22
        '
        Me.Label_DK22.AccessibleDescription = Nothing
        Me.Label_DK22.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK22, "Label_DK22")
        Me.Label_DK22.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK22.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK22.Name = "Label_DK22"
        Me.Label_DK22.StandardBackColor = True
        Me.Label_DK22.StandardFont = True
        Me.Label_DK22.StandardForeColor = True
        '
        'Label_DK18
        '
        Me.Label_DK18.AccessibleDescription = Nothing
        Me.Label_DK18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK18, "Label_DK18")
        Me.Label_DK18.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK18.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK18.Name = "Label_DK18"
        Me.Label_DK18.StandardBackColor = True
        Me.Label_DK18.StandardFont = True
        Me.Label_DK18.StandardForeColor = True
        '
        'Label_DK17
        '
        Me.Label_DK17.AccessibleDescription = Nothing
        Me.Label_DK17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK17, "Label_DK17")
        Me.Label_DK17.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK17.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK17.Name = "Label_DK17"
        Me.Label_DK17.StandardBackColor = True
        Me.Label_DK17.StandardFont = True
        Me.Label_DK17.StandardForeColor = True
        '
        'Label_DK16
        '
        Me.Label_DK16.AccessibleDescription = Nothing
        Me.Label_DK16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK16, "Label_DK16")
        Me.Label_DK16.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK16.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK16.Name = "Label_DK16"
        Me.Label_DK16.StandardBackColor = True
        Me.Label_DK16.StandardFont = True
        Me.Label_DK16.StandardForeColor = True
        '
        'Label_DK15
        '
        Me.Label_DK15.AccessibleDescription = Nothing
        Me.Label_DK15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK15, "Label_DK15")
        Me.Label_DK15.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK15.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK15.Name = "Label_DK15"
        Me.Label_DK15.StandardBackColor = True
        Me.Label_DK15.StandardFont = True
        Me.Label_DK15.StandardForeColor = True
        '
        'Label_DK14
        '
        Me.Label_DK14.AccessibleDescription = Nothing
        Me.Label_DK14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK14, "Label_DK14")
        Me.Label_DK14.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK14.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK14.Name = "Label_DK14"
        Me.Label_DK14.StandardBackColor = True
        Me.Label_DK14.StandardFont = True
        Me.Label_DK14.StandardForeColor = True
        '
        'Label_DK13
        '
        Me.Label_DK13.AccessibleDescription = Nothing
        Me.Label_DK13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK13, "Label_DK13")
        Me.Label_DK13.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK13.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK13.Name = "Label_DK13"
        Me.Label_DK13.StandardBackColor = True
        Me.Label_DK13.StandardFont = True
        Me.Label_DK13.StandardForeColor = True
        '
        'Label_DK12
        '
        Me.Label_DK12.AccessibleDescription = Nothing
        Me.Label_DK12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK12, "Label_DK12")
        Me.Label_DK12.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK12.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK12.Name = "Label_DK12"
        Me.Label_DK12.StandardBackColor = True
        Me.Label_DK12.StandardFont = True
        Me.Label_DK12.StandardForeColor = True
        '
        'lblUhrzeit
        '
        Me.lblUhrzeit.AccessibleDescription = Nothing
        Me.lblUhrzeit.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUhrzeit, "lblUhrzeit")
        Me.lblUhrzeit.BackColor = System.Drawing.Color.Transparent
        Me.lblUhrzeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUhrzeit.ForeColor = System.Drawing.Color.Navy
        Me.lblUhrzeit.Name = "lblUhrzeit"
        Me.lblUhrzeit.StandardBackColor = True
        Me.lblUhrzeit.StandardFont = True
        Me.lblUhrzeit.StandardForeColor = True
        '
        'lblDatum
        '
        Me.lblDatum.AccessibleDescription = Nothing
        Me.lblDatum.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDatum, "lblDatum")
        Me.lblDatum.BackColor = System.Drawing.Color.Transparent
        Me.lblDatum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDatum.ForeColor = System.Drawing.Color.Navy
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.StandardBackColor = True
        Me.lblDatum.StandardFont = True
        Me.lblDatum.StandardForeColor = True
        '
        'Label_DK25
        '
        Me.Label_DK25.AccessibleDescription = Nothing
        Me.Label_DK25.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK25, "Label_DK25")
        Me.Label_DK25.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK25.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK25.Name = "Label_DK25"
        Me.Label_DK25.StandardBackColor = True
        Me.Label_DK25.StandardFont = True
        Me.Label_DK25.StandardForeColor = True
        '
        'Label_DK21
        '
        Me.Label_DK21.AccessibleDescription = Nothing
        Me.Label_DK21.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK21, "Label_DK21")
        Me.Label_DK21.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK21.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK21.Name = "Label_DK21"
        Me.Label_DK21.StandardBackColor = True
        Me.Label_DK21.StandardFont = True
        Me.Label_DK21.StandardForeColor = True
        '
        'Label_DK20
        '
        Me.Label_DK20.AccessibleDescription = Nothing
        Me.Label_DK20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK20, "Label_DK20")
        Me.Label_DK20.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK20.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK20.Name = "Label_DK20"
        Me.Label_DK20.StandardBackColor = True
        Me.Label_DK20.StandardFont = True
        Me.Label_DK20.StandardForeColor = True
        '
        'Label_DK19
        '
        Me.Label_DK19.AccessibleDescription = Nothing
        Me.Label_DK19.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK19, "Label_DK19")
        Me.Label_DK19.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK19.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK19.Name = "Label_DK19"
        Me.Label_DK19.StandardBackColor = True
        Me.Label_DK19.StandardFont = True
        Me.Label_DK19.StandardForeColor = True
        '
        'Panel_DK1
        '
        Me.Panel_DK1.AccessibleDescription = Nothing
        Me.Panel_DK1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel_DK1, "Panel_DK1")
        Me.Panel_DK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK1.BackgroundImage = Nothing
        Me.Panel_DK1.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK1.BorderWidth = 2
        Me.Panel_DK1.Controls.Add(Me.btnWindrichtungMinus)
        Me.Panel_DK1.Controls.Add(Me.panWindrichtung)
        Me.Panel_DK1.Controls.Add(Me.lblWindrichtung)
        Me.Panel_DK1.Controls.Add(Me.btnWindrichtungPlus)
        Me.Panel_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK1.Image = Nothing
        Me.Panel_DK1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK1.Name = "Panel_DK1"
        Me.Panel_DK1.Typ = BelneNix.Panel_DK.enumTyp.Rahmen_Kopfdaten
        '
        'panWindrichtung
        '
        Me.panWindrichtung.AccessibleDescription = Nothing
        Me.panWindrichtung.AccessibleName = Nothing
        resources.ApplyResources(Me.panWindrichtung, "panWindrichtung")
        Me.panWindrichtung.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panWindrichtung.BackgroundImage = Nothing
        Me.panWindrichtung.BorderColor = System.Drawing.Color.Navy
        Me.panWindrichtung.BorderWidth = 2
        Me.panWindrichtung.ForeColor = System.Drawing.Color.Navy
        Me.panWindrichtung.Image = My.Resources.Resources.Kompass
        Me.panWindrichtung.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWindrichtung.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.panWindrichtung.Name = "panWindrichtung"
        Me.panWindrichtung.Typ = BelneNix.Panel_DK.enumTyp.Rahmen_Kopfdaten
        '
        'Label_DK24
        '
        Me.Label_DK24.AccessibleDescription = Nothing
        Me.Label_DK24.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK24, "Label_DK24")
        Me.Label_DK24.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK24.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK24.Name = "Label_DK24"
        Me.Label_DK24.StandardBackColor = True
        Me.Label_DK24.StandardFont = True
        Me.Label_DK24.StandardForeColor = True
        '
        'Panel_DK2
        '
        Me.Panel_DK2.AccessibleDescription = Nothing
        Me.Panel_DK2.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel_DK2, "Panel_DK2")
        Me.Panel_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK2.BackgroundImage = Nothing
        Me.Panel_DK2.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK2.BorderWidth = 2
        Me.Panel_DK2.Controls.Add(Me.lblWR_Bft)
        Me.Panel_DK2.Controls.Add(Me.lblWR_Kn)
        Me.Panel_DK2.Controls.Add(Me.lblWR_ms)
        Me.Panel_DK2.Controls.Add(Me.lblWRMax_ms)
        Me.Panel_DK2.Controls.Add(Me.Label_DK3)
        Me.Panel_DK2.Controls.Add(Me.tbWindStaerke)
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.Rahmen_Kopfdaten
        '
        'Panel_DK3
        '
        Me.Panel_DK3.AccessibleDescription = Nothing
        Me.Panel_DK3.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel_DK3, "Panel_DK3")
        Me.Panel_DK3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK3.BackgroundImage = Nothing
        Me.Panel_DK3.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK3.BorderWidth = 2
        Me.Panel_DK3.Controls.Add(Me.numTemperatur)
        Me.Panel_DK3.Controls.Add(Me.numLuftfeuchtigkeit)
        Me.Panel_DK3.Controls.Add(Me.numLuftdruck)
        Me.Panel_DK3.Controls.Add(Me.lblDatum)
        Me.Panel_DK3.Controls.Add(Me.txtSicht)
        Me.Panel_DK3.Controls.Add(Me.Label_DK12)
        Me.Panel_DK3.Controls.Add(Me.txtSeegang)
        Me.Panel_DK3.Controls.Add(Me.lblUhrzeit)
        Me.Panel_DK3.Controls.Add(Me.txtBewoelkung)
        Me.Panel_DK3.Controls.Add(Me.Label_DK14)
        Me.Panel_DK3.Controls.Add(Me.Label_DK22)
        Me.Panel_DK3.Controls.Add(Me.Label_DK16)
        Me.Panel_DK3.Controls.Add(Me.Label_DK19)
        Me.Panel_DK3.Controls.Add(Me.Label_DK13)
        Me.Panel_DK3.Controls.Add(Me.Label_DK20)
        Me.Panel_DK3.Controls.Add(Me.Label_DK21)
        Me.Panel_DK3.Controls.Add(Me.Label_DK18)
        Me.Panel_DK3.Controls.Add(Me.Label_DK15)
        Me.Panel_DK3.Controls.Add(Me.Label_DK17)
        Me.Panel_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK3.Image = Nothing
        Me.Panel_DK3.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK3.Name = "Panel_DK3"
        Me.Panel_DK3.Typ = BelneNix.Panel_DK.enumTyp.Rahmen_Kopfdaten
        '
        'numTemperatur
        '
        resources.ApplyResources(Me.numTemperatur, "numTemperatur")
        Me.numTemperatur.AccessibleDescription = Nothing
        Me.numTemperatur.AccessibleName = Nothing
        Me.numTemperatur.BackColor = System.Drawing.Color.Ivory
        Me.numTemperatur.BackgroundImage = Nothing
        Me.numTemperatur.Calculator.AccessibleDescription = Nothing
        Me.numTemperatur.Calculator.AccessibleName = Nothing
        Me.numTemperatur.Calculator.BackgroundImage = Nothing
        Me.numTemperatur.Calculator.BackgroundImageLayout = CType(resources.GetObject("numTemperatur.Calculator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.numTemperatur.Calculator.ButtonFlatStyle = CType(resources.GetObject("numTemperatur.Calculator.ButtonFlatStyle"), System.Windows.Forms.FlatStyle)
        Me.numTemperatur.Calculator.DisplayFormat = resources.GetString("numTemperatur.Calculator.DisplayFormat")
        Me.numTemperatur.Calculator.Font = Nothing
        Me.numTemperatur.Calculator.FormatOnClose = CType(resources.GetObject("numTemperatur.Calculator.FormatOnClose"), Boolean)
        Me.numTemperatur.Calculator.RightToLeft = CType(resources.GetObject("numTemperatur.Calculator.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.numTemperatur.Calculator.StoredFormat = resources.GetString("numTemperatur.Calculator.StoredFormat")
        Me.numTemperatur.Calculator.UIStrings.Content = CType(resources.GetObject("numTemperatur.Calculator.UIStrings.Content"), String())
        Me.numTemperatur.DisplayFormat.Inherit = CType(resources.GetObject("numTemperatur.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.numTemperatur.EditFormat.Inherit = CType(resources.GetObject("numTemperatur.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.numTemperatur.EditMask = Nothing
        Me.numTemperatur.ErrorInfo.BeepOnError = CType(resources.GetObject("numTemperatur.ErrorInfo.BeepOnError"), Boolean)
        Me.numTemperatur.ErrorInfo.ErrorMessage = resources.GetString("numTemperatur.ErrorInfo.ErrorMessage")
        Me.numTemperatur.ErrorInfo.ErrorMessageCaption = resources.GetString("numTemperatur.ErrorInfo.ErrorMessageCaption")
        Me.numTemperatur.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("numTemperatur.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.numTemperatur.ForeColor = System.Drawing.Color.Navy
        Me.numTemperatur.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("numTemperatur.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.numTemperatur.MaskInfo.CopyWithLiterals = CType(resources.GetObject("numTemperatur.MaskInfo.CopyWithLiterals"), Boolean)
        Me.numTemperatur.MaskInfo.Inherit = CType(resources.GetObject("numTemperatur.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.numTemperatur.MaskInfo.PromptChar = CType(CType(resources.GetObject("numTemperatur.MaskInfo.PromptChar"), Char), Char)
        Me.numTemperatur.MaskInfo.ShowLiterals = CType(resources.GetObject("numTemperatur.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.numTemperatur.MaskInfo.StoredEmptyChar = CType(CType(resources.GetObject("numTemperatur.MaskInfo.StoredEmptyChar"), Char), Char)
        Me.numTemperatur.Name = "numTemperatur"
        Me.numTemperatur.ParseInfo.Inherit = CType(resources.GetObject("numTemperatur.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.numTemperatur.ParseInfo.NumberStyle = CType(resources.GetObject("numTemperatur.ParseInfo.NumberStyle"), C1.Win.C1Input.NumberStyleFlags)
        Me.numTemperatur.PostValidation.Inherit = CType(resources.GetObject("numTemperatur.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.numTemperatur.PostValidation.Validation = CType(resources.GetObject("numTemperatur.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.numTemperatur.PreValidation.Inherit = CType(resources.GetObject("numTemperatur.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.numTemperatur.PreValidation.ItemSeparator = resources.GetString("numTemperatur.PreValidation.ItemSeparator")
        Me.numTemperatur.PreValidation.PatternString = resources.GetString("numTemperatur.PreValidation.PatternString")
        Me.numTemperatur.PreValidation.RegexOptions = CType(resources.GetObject("numTemperatur.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.numTemperatur.PreValidation.Validation = CType(resources.GetObject("numTemperatur.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.numTemperatur.Tag = Nothing
        '
        'numLuftfeuchtigkeit
        '
        resources.ApplyResources(Me.numLuftfeuchtigkeit, "numLuftfeuchtigkeit")
        Me.numLuftfeuchtigkeit.AccessibleDescription = Nothing
        Me.numLuftfeuchtigkeit.AccessibleName = Nothing
        Me.numLuftfeuchtigkeit.BackColor = System.Drawing.Color.Ivory
        Me.numLuftfeuchtigkeit.BackgroundImage = Nothing
        Me.numLuftfeuchtigkeit.Calculator.AccessibleDescription = Nothing
        Me.numLuftfeuchtigkeit.Calculator.AccessibleName = Nothing
        Me.numLuftfeuchtigkeit.Calculator.BackgroundImage = Nothing
        Me.numLuftfeuchtigkeit.Calculator.BackgroundImageLayout = CType(resources.GetObject("numLuftfeuchtigkeit.Calculator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.numLuftfeuchtigkeit.Calculator.ButtonFlatStyle = CType(resources.GetObject("numLuftfeuchtigkeit.Calculator.ButtonFlatStyle"), System.Windows.Forms.FlatStyle)
        Me.numLuftfeuchtigkeit.Calculator.DisplayFormat = resources.GetString("numLuftfeuchtigkeit.Calculator.DisplayFormat")
        Me.numLuftfeuchtigkeit.Calculator.Font = Nothing
        Me.numLuftfeuchtigkeit.Calculator.FormatOnClose = CType(resources.GetObject("numLuftfeuchtigkeit.Calculator.FormatOnClose"), Boolean)
        Me.numLuftfeuchtigkeit.Calculator.RightToLeft = CType(resources.GetObject("numLuftfeuchtigkeit.Calculator.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.numLuftfeuchtigkeit.Calculator.StoredFormat = resources.GetString("numLuftfeuchtigkeit.Calculator.StoredFormat")
        Me.numLuftfeuchtigkeit.Calculator.UIStrings.Content = CType(resources.GetObject("numLuftfeuchtigkeit.Calculator.UIStrings.Content"), String())
        Me.numLuftfeuchtigkeit.DisplayFormat.Inherit = CType(resources.GetObject("numLuftfeuchtigkeit.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.numLuftfeuchtigkeit.EditFormat.Inherit = CType(resources.GetObject("numLuftfeuchtigkeit.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.numLuftfeuchtigkeit.EditMask = Nothing
        Me.numLuftfeuchtigkeit.ErrorInfo.BeepOnError = CType(resources.GetObject("numLuftfeuchtigkeit.ErrorInfo.BeepOnError"), Boolean)
        Me.numLuftfeuchtigkeit.ErrorInfo.ErrorMessage = resources.GetString("numLuftfeuchtigkeit.ErrorInfo.ErrorMessage")
        Me.numLuftfeuchtigkeit.ErrorInfo.ErrorMessageCaption = resources.GetString("numLuftfeuchtigkeit.ErrorInfo.ErrorMessageCaption")
        Me.numLuftfeuchtigkeit.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("numLuftfeuchtigkeit.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.numLuftfeuchtigkeit.ForeColor = System.Drawing.Color.Navy
        Me.numLuftfeuchtigkeit.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("numLuftfeuchtigkeit.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.numLuftfeuchtigkeit.MaskInfo.CopyWithLiterals = CType(resources.GetObject("numLuftfeuchtigkeit.MaskInfo.CopyWithLiterals"), Boolean)
        Me.numLuftfeuchtigkeit.MaskInfo.Inherit = CType(resources.GetObject("numLuftfeuchtigkeit.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.numLuftfeuchtigkeit.MaskInfo.PromptChar = CType(CType(resources.GetObject("numLuftfeuchtigkeit.MaskInfo.PromptChar"), Char), Char)
        Me.numLuftfeuchtigkeit.MaskInfo.ShowLiterals = CType(resources.GetObject("numLuftfeuchtigkeit.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.numLuftfeuchtigkeit.MaskInfo.StoredEmptyChar = CType(CType(resources.GetObject("numLuftfeuchtigkeit.MaskInfo.StoredEmptyChar"), Char), Char)
        Me.numLuftfeuchtigkeit.Name = "numLuftfeuchtigkeit"
        Me.numLuftfeuchtigkeit.ParseInfo.Inherit = CType(resources.GetObject("numLuftfeuchtigkeit.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.numLuftfeuchtigkeit.ParseInfo.NumberStyle = CType(resources.GetObject("numLuftfeuchtigkeit.ParseInfo.NumberStyle"), C1.Win.C1Input.NumberStyleFlags)
        Me.numLuftfeuchtigkeit.PostValidation.Inherit = CType(resources.GetObject("numLuftfeuchtigkeit.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.numLuftfeuchtigkeit.PostValidation.Validation = CType(resources.GetObject("numLuftfeuchtigkeit.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.numLuftfeuchtigkeit.PreValidation.Inherit = CType(resources.GetObject("numLuftfeuchtigkeit.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.numLuftfeuchtigkeit.PreValidation.ItemSeparator = resources.GetString("numLuftfeuchtigkeit.PreValidation.ItemSeparator")
        Me.numLuftfeuchtigkeit.PreValidation.PatternString = resources.GetString("numLuftfeuchtigkeit.PreValidation.PatternString")
        Me.numLuftfeuchtigkeit.PreValidation.RegexOptions = CType(resources.GetObject("numLuftfeuchtigkeit.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.numLuftfeuchtigkeit.PreValidation.Validation = CType(resources.GetObject("numLuftfeuchtigkeit.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.numLuftfeuchtigkeit.Tag = Nothing
        '
        'numLuftdruck
        '
        resources.ApplyResources(Me.numLuftdruck, "numLuftdruck")
        Me.numLuftdruck.AccessibleDescription = Nothing
        Me.numLuftdruck.AccessibleName = Nothing
        Me.numLuftdruck.BackColor = System.Drawing.Color.Ivory
        Me.numLuftdruck.BackgroundImage = Nothing
        Me.numLuftdruck.Calculator.AccessibleDescription = Nothing
        Me.numLuftdruck.Calculator.AccessibleName = Nothing
        Me.numLuftdruck.Calculator.BackgroundImage = Nothing
        Me.numLuftdruck.Calculator.BackgroundImageLayout = CType(resources.GetObject("numLuftdruck.Calculator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.numLuftdruck.Calculator.ButtonFlatStyle = CType(resources.GetObject("numLuftdruck.Calculator.ButtonFlatStyle"), System.Windows.Forms.FlatStyle)
        Me.numLuftdruck.Calculator.DisplayFormat = resources.GetString("numLuftdruck.Calculator.DisplayFormat")
        Me.numLuftdruck.Calculator.Font = Nothing
        Me.numLuftdruck.Calculator.FormatOnClose = CType(resources.GetObject("numLuftdruck.Calculator.FormatOnClose"), Boolean)
        Me.numLuftdruck.Calculator.RightToLeft = CType(resources.GetObject("numLuftdruck.Calculator.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.numLuftdruck.Calculator.StoredFormat = resources.GetString("numLuftdruck.Calculator.StoredFormat")
        Me.numLuftdruck.Calculator.UIStrings.Content = CType(resources.GetObject("numLuftdruck.Calculator.UIStrings.Content"), String())
        Me.numLuftdruck.DisplayFormat.Inherit = CType(resources.GetObject("numLuftdruck.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.numLuftdruck.EditFormat.Inherit = CType(resources.GetObject("numLuftdruck.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.numLuftdruck.EditMask = Nothing
        Me.numLuftdruck.ErrorInfo.BeepOnError = CType(resources.GetObject("numLuftdruck.ErrorInfo.BeepOnError"), Boolean)
        Me.numLuftdruck.ErrorInfo.ErrorMessage = resources.GetString("numLuftdruck.ErrorInfo.ErrorMessage")
        Me.numLuftdruck.ErrorInfo.ErrorMessageCaption = resources.GetString("numLuftdruck.ErrorInfo.ErrorMessageCaption")
        Me.numLuftdruck.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("numLuftdruck.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.numLuftdruck.ForeColor = System.Drawing.Color.Navy
        Me.numLuftdruck.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("numLuftdruck.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.numLuftdruck.MaskInfo.CopyWithLiterals = CType(resources.GetObject("numLuftdruck.MaskInfo.CopyWithLiterals"), Boolean)
        Me.numLuftdruck.MaskInfo.Inherit = CType(resources.GetObject("numLuftdruck.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.numLuftdruck.MaskInfo.PromptChar = CType(CType(resources.GetObject("numLuftdruck.MaskInfo.PromptChar"), Char), Char)
        Me.numLuftdruck.MaskInfo.ShowLiterals = CType(resources.GetObject("numLuftdruck.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.numLuftdruck.MaskInfo.StoredEmptyChar = CType(CType(resources.GetObject("numLuftdruck.MaskInfo.StoredEmptyChar"), Char), Char)
        Me.numLuftdruck.Name = "numLuftdruck"
        Me.numLuftdruck.ParseInfo.Inherit = CType(resources.GetObject("numLuftdruck.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.numLuftdruck.ParseInfo.NumberStyle = CType(resources.GetObject("numLuftdruck.ParseInfo.NumberStyle"), C1.Win.C1Input.NumberStyleFlags)
        Me.numLuftdruck.PostValidation.Inherit = CType(resources.GetObject("numLuftdruck.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.numLuftdruck.PostValidation.Validation = CType(resources.GetObject("numLuftdruck.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.numLuftdruck.PreValidation.Inherit = CType(resources.GetObject("numLuftdruck.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.numLuftdruck.PreValidation.ItemSeparator = resources.GetString("numLuftdruck.PreValidation.ItemSeparator")
        Me.numLuftdruck.PreValidation.PatternString = resources.GetString("numLuftdruck.PreValidation.PatternString")
        Me.numLuftdruck.PreValidation.RegexOptions = CType(resources.GetObject("numLuftdruck.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.numLuftdruck.PreValidation.Validation = CType(resources.GetObject("numLuftdruck.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.numLuftdruck.Tag = Nothing
        '
        'txtSicht
        '
        Me.txtSicht.AccessibleDescription = Nothing
        Me.txtSicht.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSicht, "txtSicht")
        Me.txtSicht.BackColor = System.Drawing.Color.Ivory
        Me.txtSicht.BackgroundImage = Nothing
        Me.txtSicht.ForeColor = System.Drawing.Color.Navy
        Me.txtSicht.Name = "txtSicht"
        '
        'txtSeegang
        '
        Me.txtSeegang.AccessibleDescription = Nothing
        Me.txtSeegang.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSeegang, "txtSeegang")
        Me.txtSeegang.BackColor = System.Drawing.Color.Ivory
        Me.txtSeegang.BackgroundImage = Nothing
        Me.txtSeegang.ForeColor = System.Drawing.Color.Navy
        Me.txtSeegang.Name = "txtSeegang"
        '
        'txtBewoelkung
        '
        Me.txtBewoelkung.AccessibleDescription = Nothing
        Me.txtBewoelkung.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBewoelkung, "txtBewoelkung")
        Me.txtBewoelkung.BackColor = System.Drawing.Color.Ivory
        Me.txtBewoelkung.BackgroundImage = Nothing
        Me.txtBewoelkung.ForeColor = System.Drawing.Color.Navy
        Me.txtBewoelkung.Name = "txtBewoelkung"
        '
        'frmLogWetter
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel_DK3)
        Me.Controls.Add(Me.Label_DK23)
        Me.Controls.Add(Me.txtBemerkung)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel_DK2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel_DK1)
        Me.Controls.Add(Me.Label_DK25)
        Me.Controls.Add(Me.Label_DK24)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogWetter"
        Me.NumericalKeyb = True
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.Label_DK24, 0)
        Me.Controls.SetChildIndex(Me.Label_DK25, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK1, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK2, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.txtBemerkung, 0)
        Me.Controls.SetChildIndex(Me.Label_DK23, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK3, 0)
        CType(Me.tbWindStaerke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DK1.ResumeLayout(False)
        Me.Panel_DK2.ResumeLayout(False)
        Me.Panel_DK2.PerformLayout()
        Me.Panel_DK3.ResumeLayout(False)
        Me.Panel_DK3.PerformLayout()
        CType(Me.numTemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLuftfeuchtigkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLuftdruck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents tbWindStaerke As System.Windows.Forms.TrackBar
    Friend WithEvents lblWindrichtung As BelneNix.Label_DK
    Friend WithEvents btnWindrichtungMinus As BelneNix.Button_DK
    Friend WithEvents btnWindrichtungPlus As BelneNix.Button_DK
    Friend WithEvents lblWRMax_ms As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents lblWR_Bft As BelneNix.Label_DK
    Friend WithEvents lblWR_Kn As BelneNix.Label_DK
    Friend WithEvents lblWR_ms As BelneNix.Label_DK
    Friend WithEvents Label_DK23 As BelneNix.Label_DK
    Friend WithEvents txtBemerkung As BelneNix.TextBox_DK
    Friend WithEvents Label_DK22 As BelneNix.Label_DK
    Friend WithEvents Label_DK18 As BelneNix.Label_DK
    Friend WithEvents Label_DK17 As BelneNix.Label_DK
    Friend WithEvents Label_DK16 As BelneNix.Label_DK
    Friend WithEvents Label_DK15 As BelneNix.Label_DK
    Friend WithEvents Label_DK14 As BelneNix.Label_DK
    Friend WithEvents Label_DK13 As BelneNix.Label_DK
    Friend WithEvents Label_DK12 As BelneNix.Label_DK
    Friend WithEvents lblUhrzeit As BelneNix.Label_DK
    Friend WithEvents lblDatum As BelneNix.Label_DK
    Friend WithEvents Label_DK25 As BelneNix.Label_DK
    Friend WithEvents Label_DK21 As BelneNix.Label_DK
    Friend WithEvents Label_DK20 As BelneNix.Label_DK
    Friend WithEvents Label_DK19 As BelneNix.Label_DK
    Friend WithEvents Panel_DK1 As BelneNix.Panel_DK
    Friend WithEvents Label_DK24 As BelneNix.Label_DK
    Friend WithEvents Panel_DK2 As BelneNix.Panel_DK
    Friend WithEvents Panel_DK3 As BelneNix.Panel_DK
    Friend WithEvents panWindrichtung As BelneNix.Panel_DK
    Friend WithEvents numTemperatur As BelneNix.NummericEdit_DK
    Friend WithEvents numLuftfeuchtigkeit As BelneNix.NummericEdit_DK
    Friend WithEvents numLuftdruck As BelneNix.NummericEdit_DK
    Friend WithEvents txtSicht As BelneNix.TextBox_DK
    Friend WithEvents txtSeegang As BelneNix.TextBox_DK
    Friend WithEvents txtBewoelkung As BelneNix.TextBox_DK
End Class
