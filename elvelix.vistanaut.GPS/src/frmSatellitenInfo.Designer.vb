<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSatellitenInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSatellitenInfo))
        Me.txtGueltig = New BelneNix.Label_DK
        Me.txt3D = New BelneNix.Label_DK
        Me.lblUhrzeit = New BelneNix.Label_DK
        Me.lblDatum = New BelneNix.Label_DK
        Me.lblHDOP = New BelneNix.Label_DK
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.lblBreite2 = New BelneNix.Label_DK
        Me.lblLaenge2 = New BelneNix.Label_DK
        Me.lblHohe = New BelneNix.Label_DK
        Me.lblVueG = New BelneNix.Label_DK
        Me.panSat2 = New BelneNix.Panel_DK
        Me.lblVueGTitiel = New BelneNix.Label_DK
        Me.lblVueGEinh = New BelneNix.Label_DK
        Me.lblHoheEinh = New BelneNix.Label_DK
        Me.lblHoheTitel = New BelneNix.Label_DK
        Me.lblLaenge1 = New BelneNix.Label_DK
        Me.lblBreite1 = New BelneNix.Label_DK
        Me.panSat1 = New BelneNix.Panel_DK
        Me.lblAllgemeines = New BelneNix.Label_DK
        Me.lblKoordinaten = New BelneNix.Label_DK
        Me.lblLaengeTitel = New BelneNix.Label_DK
        Me.lblBreiteTitel = New BelneNix.Label_DK
        Me.lblGueltigTitel = New BelneNix.Label_DK
        Me.lblUhrzeitTitel = New BelneNix.Label_DK
        Me.lblDatumTitel = New BelneNix.Label_DK
        Me.lblHDOPTitel = New BelneNix.Label_DK
        Me.lblRMC = New BelneNix.Label_DK
        Me.lblGGA = New BelneNix.Label_DK
        Me.lblVTG = New BelneNix.Label_DK
        Me.lblGLL = New BelneNix.Label_DK
        Me.lblDPT = New BelneNix.Label_DK
        Me.lblVHW = New BelneNix.Label_DK
        Me.lblMWV = New BelneNix.Label_DK
        Me.lblGSA = New BelneNix.Label_DK
        Me.lblGSV = New BelneNix.Label_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.Label_DK7 = New BelneNix.Label_DK
        Me.Label_DK8 = New BelneNix.Label_DK
        Me.Label_DK9 = New BelneNix.Label_DK
        Me.lblStatus = New BelneNix.Label_DK
        Me.txtGPSInput = New BelneNix.TextBox_DK
        Me.btnStoppInput = New BelneNix.StandardButton_dk
        Me.rbGPS = New BelneNix.RadioButton_DK
        Me.rbAIS = New BelneNix.RadioButton_DK
        Me.lblAIS_VDM = New BelneNix.Label_DK
        Me.Label_DK10 = New BelneNix.Label_DK
        Me.SuspendLayout()
        '
        'txtGueltig
        '
        Me.txtGueltig.AccessibleDescription = Nothing
        Me.txtGueltig.AccessibleName = Nothing
        resources.ApplyResources(Me.txtGueltig, "txtGueltig")
        Me.txtGueltig.BackColor = System.Drawing.Color.Transparent
        Me.txtGueltig.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtGueltig.ForeColor = System.Drawing.Color.Navy
        Me.txtGueltig.Name = "txtGueltig"
        Me.txtGueltig.StandardBackColor = false
        Me.txtGueltig.StandardFont = true
        Me.txtGueltig.StandardForeColor = true
        '
        'txt3D
        '
        Me.txt3D.AccessibleDescription = Nothing
        Me.txt3D.AccessibleName = Nothing
        resources.ApplyResources(Me.txt3D, "txt3D")
        Me.txt3D.BackColor = System.Drawing.Color.Transparent
        Me.txt3D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txt3D.ForeColor = System.Drawing.Color.Navy
        Me.txt3D.Name = "txt3D"
        Me.txt3D.StandardBackColor = true
        Me.txt3D.StandardFont = true
        Me.txt3D.StandardForeColor = true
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
        Me.lblUhrzeit.StandardBackColor = true
        Me.lblUhrzeit.StandardFont = true
        Me.lblUhrzeit.StandardForeColor = true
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
        Me.lblDatum.StandardBackColor = true
        Me.lblDatum.StandardFont = true
        Me.lblDatum.StandardForeColor = true
        '
        'lblHDOP
        '
        Me.lblHDOP.AccessibleDescription = Nothing
        Me.lblHDOP.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHDOP, "lblHDOP")
        Me.lblHDOP.BackColor = System.Drawing.Color.Transparent
        Me.lblHDOP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHDOP.ForeColor = System.Drawing.Color.Navy
        Me.lblHDOP.Name = "lblHDOP"
        Me.lblHDOP.StandardBackColor = true
        Me.lblHDOP.StandardFont = true
        Me.lblHDOP.StandardForeColor = true
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        Me.btnCancel.AlwaysDisabled = false
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.BorderColor = System.Drawing.Color.LightGray
        Me.btnCancel.CheckButton = false
        Me.btnCancel.Checked = false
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
        Me.btnCancel.InverseColors = false
        Me.btnCancel.MenuElement = false
        Me.btnCancel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Opacity = 100
        Me.btnCancel.OpacityOnChecked = 100
        Me.btnCancel.OpacityOnMouseMove = 100
        Me.btnCancel.PressButton = false
        Me.btnCancel.PressButtonDelayFirstEvent = true
        Me.btnCancel.PressButtonIntervall = 100
        Me.btnCancel.RadioButton = false
        Me.btnCancel.RadioButtonKennung = ""
        Me.btnCancel.StandardBlendMode = true
        Me.btnCancel.StandardBorderSize = true
        Me.btnCancel.StandardBorderWidth3D = true
        Me.btnCancel.StandardCornerRoundness = true
        Me.btnCancel.StandardForeColor = true
        Me.btnCancel.StandardHeight = true
        Me.btnCancel.StandardIlluminationAngle = true
        Me.btnCancel.StandardWidth = true
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Exit_Click
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'lblBreite2
        '
        Me.lblBreite2.AccessibleDescription = Nothing
        Me.lblBreite2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblBreite2, "lblBreite2")
        Me.lblBreite2.BackColor = System.Drawing.Color.Transparent
        Me.lblBreite2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBreite2.ForeColor = System.Drawing.Color.Navy
        Me.lblBreite2.Name = "lblBreite2"
        Me.lblBreite2.StandardBackColor = true
        Me.lblBreite2.StandardFont = true
        Me.lblBreite2.StandardForeColor = true
        '
        'lblLaenge2
        '
        Me.lblLaenge2.AccessibleDescription = Nothing
        Me.lblLaenge2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLaenge2, "lblLaenge2")
        Me.lblLaenge2.BackColor = System.Drawing.Color.Transparent
        Me.lblLaenge2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLaenge2.ForeColor = System.Drawing.Color.Navy
        Me.lblLaenge2.Name = "lblLaenge2"
        Me.lblLaenge2.StandardBackColor = true
        Me.lblLaenge2.StandardFont = true
        Me.lblLaenge2.StandardForeColor = true
        '
        'lblHohe
        '
        Me.lblHohe.AccessibleDescription = Nothing
        Me.lblHohe.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHohe, "lblHohe")
        Me.lblHohe.BackColor = System.Drawing.Color.Transparent
        Me.lblHohe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHohe.ForeColor = System.Drawing.Color.Navy
        Me.lblHohe.Name = "lblHohe"
        Me.lblHohe.StandardBackColor = true
        Me.lblHohe.StandardFont = true
        Me.lblHohe.StandardForeColor = true
        '
        'lblVueG
        '
        Me.lblVueG.AccessibleDescription = Nothing
        Me.lblVueG.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVueG, "lblVueG")
        Me.lblVueG.BackColor = System.Drawing.Color.Transparent
        Me.lblVueG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVueG.ForeColor = System.Drawing.Color.Navy
        Me.lblVueG.Name = "lblVueG"
        Me.lblVueG.StandardBackColor = true
        Me.lblVueG.StandardFont = true
        Me.lblVueG.StandardForeColor = true
        '
        'panSat2
        '
        Me.panSat2.AccessibleDescription = Nothing
        Me.panSat2.AccessibleName = Nothing
        resources.ApplyResources(Me.panSat2, "panSat2")
        Me.panSat2.BackColor = System.Drawing.Color.Ivory
        Me.panSat2.BackgroundImage = Nothing
        Me.panSat2.BorderColor = System.Drawing.Color.Navy
        Me.panSat2.BorderWidth = 2
        Me.panSat2.ForeColor = System.Drawing.Color.Navy
        Me.panSat2.Image = My.Resources.Resources.KREIS
        Me.panSat2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panSat2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.panSat2.Name = "panSat2"
        Me.panSat2.Typ = BelneNix.Panel_DK.enumTyp.Normal
        '
        'lblVueGTitiel
        '
        Me.lblVueGTitiel.AccessibleDescription = Nothing
        Me.lblVueGTitiel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVueGTitiel, "lblVueGTitiel")
        Me.lblVueGTitiel.BackColor = System.Drawing.Color.Transparent
        Me.lblVueGTitiel.ForeColor = System.Drawing.Color.Navy
        Me.lblVueGTitiel.Name = "lblVueGTitiel"
        Me.lblVueGTitiel.StandardBackColor = true
        Me.lblVueGTitiel.StandardFont = true
        Me.lblVueGTitiel.StandardForeColor = true
        '
        'lblVueGEinh
        '
        Me.lblVueGEinh.AccessibleDescription = Nothing
        Me.lblVueGEinh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVueGEinh, "lblVueGEinh")
        Me.lblVueGEinh.BackColor = System.Drawing.Color.Transparent
        Me.lblVueGEinh.ForeColor = System.Drawing.Color.Navy
        Me.lblVueGEinh.Name = "lblVueGEinh"
        Me.lblVueGEinh.StandardBackColor = true
        Me.lblVueGEinh.StandardFont = true
        Me.lblVueGEinh.StandardForeColor = true
        '
        'lblHoheEinh
        '
        Me.lblHoheEinh.AccessibleDescription = Nothing
        Me.lblHoheEinh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHoheEinh, "lblHoheEinh")
        Me.lblHoheEinh.BackColor = System.Drawing.Color.Transparent
        Me.lblHoheEinh.ForeColor = System.Drawing.Color.Navy
        Me.lblHoheEinh.Name = "lblHoheEinh"
        Me.lblHoheEinh.StandardBackColor = true
        Me.lblHoheEinh.StandardFont = true
        Me.lblHoheEinh.StandardForeColor = true
        '
        'lblHoheTitel
        '
        Me.lblHoheTitel.AccessibleDescription = Nothing
        Me.lblHoheTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHoheTitel, "lblHoheTitel")
        Me.lblHoheTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblHoheTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblHoheTitel.Name = "lblHoheTitel"
        Me.lblHoheTitel.StandardBackColor = true
        Me.lblHoheTitel.StandardFont = true
        Me.lblHoheTitel.StandardForeColor = true
        '
        'lblLaenge1
        '
        Me.lblLaenge1.AccessibleDescription = Nothing
        Me.lblLaenge1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLaenge1, "lblLaenge1")
        Me.lblLaenge1.BackColor = System.Drawing.Color.Transparent
        Me.lblLaenge1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLaenge1.ForeColor = System.Drawing.Color.Navy
        Me.lblLaenge1.Name = "lblLaenge1"
        Me.lblLaenge1.StandardBackColor = true
        Me.lblLaenge1.StandardFont = true
        Me.lblLaenge1.StandardForeColor = true
        '
        'lblBreite1
        '
        Me.lblBreite1.AccessibleDescription = Nothing
        Me.lblBreite1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblBreite1, "lblBreite1")
        Me.lblBreite1.BackColor = System.Drawing.Color.Transparent
        Me.lblBreite1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBreite1.ForeColor = System.Drawing.Color.Navy
        Me.lblBreite1.Name = "lblBreite1"
        Me.lblBreite1.StandardBackColor = true
        Me.lblBreite1.StandardFont = true
        Me.lblBreite1.StandardForeColor = true
        '
        'panSat1
        '
        Me.panSat1.AccessibleDescription = Nothing
        Me.panSat1.AccessibleName = Nothing
        resources.ApplyResources(Me.panSat1, "panSat1")
        Me.panSat1.BackColor = System.Drawing.Color.Ivory
        Me.panSat1.BackgroundImage = Nothing
        Me.panSat1.BorderColor = System.Drawing.Color.Navy
        Me.panSat1.BorderWidth = 2
        Me.panSat1.ForeColor = System.Drawing.Color.Navy
        Me.panSat1.Image = My.Resources.Resources.HKREIS
        Me.panSat1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.panSat1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.panSat1.Name = "panSat1"
        Me.panSat1.Typ = BelneNix.Panel_DK.enumTyp.Normal
        '
        'lblAllgemeines
        '
        Me.lblAllgemeines.AccessibleDescription = Nothing
        Me.lblAllgemeines.AccessibleName = Nothing
        resources.ApplyResources(Me.lblAllgemeines, "lblAllgemeines")
        Me.lblAllgemeines.BackColor = System.Drawing.Color.Transparent
        Me.lblAllgemeines.ForeColor = System.Drawing.Color.Navy
        Me.lblAllgemeines.Name = "lblAllgemeines"
        Me.lblAllgemeines.StandardBackColor = true
        Me.lblAllgemeines.StandardFont = true
        Me.lblAllgemeines.StandardForeColor = true
        '
        'lblKoordinaten
        '
        Me.lblKoordinaten.AccessibleDescription = Nothing
        Me.lblKoordinaten.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKoordinaten, "lblKoordinaten")
        Me.lblKoordinaten.BackColor = System.Drawing.Color.Transparent
        Me.lblKoordinaten.ForeColor = System.Drawing.Color.Navy
        Me.lblKoordinaten.Name = "lblKoordinaten"
        Me.lblKoordinaten.StandardBackColor = true
        Me.lblKoordinaten.StandardFont = true
        Me.lblKoordinaten.StandardForeColor = true
        '
        'lblLaengeTitel
        '
        Me.lblLaengeTitel.AccessibleDescription = Nothing
        Me.lblLaengeTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLaengeTitel, "lblLaengeTitel")
        Me.lblLaengeTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblLaengeTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblLaengeTitel.Name = "lblLaengeTitel"
        Me.lblLaengeTitel.StandardBackColor = true
        Me.lblLaengeTitel.StandardFont = true
        Me.lblLaengeTitel.StandardForeColor = true
        '
        'lblBreiteTitel
        '
        Me.lblBreiteTitel.AccessibleDescription = Nothing
        Me.lblBreiteTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblBreiteTitel, "lblBreiteTitel")
        Me.lblBreiteTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblBreiteTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblBreiteTitel.Name = "lblBreiteTitel"
        Me.lblBreiteTitel.StandardBackColor = true
        Me.lblBreiteTitel.StandardFont = true
        Me.lblBreiteTitel.StandardForeColor = true
        '
        'lblGueltigTitel
        '
        Me.lblGueltigTitel.AccessibleDescription = Nothing
        Me.lblGueltigTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblGueltigTitel, "lblGueltigTitel")
        Me.lblGueltigTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblGueltigTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblGueltigTitel.Name = "lblGueltigTitel"
        Me.lblGueltigTitel.StandardBackColor = true
        Me.lblGueltigTitel.StandardFont = true
        Me.lblGueltigTitel.StandardForeColor = true
        '
        'lblUhrzeitTitel
        '
        Me.lblUhrzeitTitel.AccessibleDescription = Nothing
        Me.lblUhrzeitTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUhrzeitTitel, "lblUhrzeitTitel")
        Me.lblUhrzeitTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblUhrzeitTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblUhrzeitTitel.Name = "lblUhrzeitTitel"
        Me.lblUhrzeitTitel.StandardBackColor = true
        Me.lblUhrzeitTitel.StandardFont = true
        Me.lblUhrzeitTitel.StandardForeColor = true
        '
        'lblDatumTitel
        '
        Me.lblDatumTitel.AccessibleDescription = Nothing
        Me.lblDatumTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDatumTitel, "lblDatumTitel")
        Me.lblDatumTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblDatumTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblDatumTitel.Name = "lblDatumTitel"
        Me.lblDatumTitel.StandardBackColor = true
        Me.lblDatumTitel.StandardFont = true
        Me.lblDatumTitel.StandardForeColor = true
        '
        'lblHDOPTitel
        '
        Me.lblHDOPTitel.AccessibleDescription = Nothing
        Me.lblHDOPTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHDOPTitel, "lblHDOPTitel")
        Me.lblHDOPTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblHDOPTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblHDOPTitel.Name = "lblHDOPTitel"
        Me.lblHDOPTitel.StandardBackColor = true
        Me.lblHDOPTitel.StandardFont = true
        Me.lblHDOPTitel.StandardForeColor = true
        '
        'lblRMC
        '
        Me.lblRMC.AccessibleDescription = Nothing
        Me.lblRMC.AccessibleName = Nothing
        resources.ApplyResources(Me.lblRMC, "lblRMC")
        Me.lblRMC.BackColor = System.Drawing.Color.Transparent
        Me.lblRMC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRMC.ForeColor = System.Drawing.Color.Navy
        Me.lblRMC.Name = "lblRMC"
        Me.lblRMC.StandardBackColor = false
        Me.lblRMC.StandardFont = true
        Me.lblRMC.StandardForeColor = true
        '
        'lblGGA
        '
        Me.lblGGA.AccessibleDescription = Nothing
        Me.lblGGA.AccessibleName = Nothing
        resources.ApplyResources(Me.lblGGA, "lblGGA")
        Me.lblGGA.BackColor = System.Drawing.Color.Transparent
        Me.lblGGA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGGA.ForeColor = System.Drawing.Color.Navy
        Me.lblGGA.Name = "lblGGA"
        Me.lblGGA.StandardBackColor = false
        Me.lblGGA.StandardFont = true
        Me.lblGGA.StandardForeColor = true
        '
        'lblVTG
        '
        Me.lblVTG.AccessibleDescription = Nothing
        Me.lblVTG.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVTG, "lblVTG")
        Me.lblVTG.BackColor = System.Drawing.Color.Transparent
        Me.lblVTG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVTG.ForeColor = System.Drawing.Color.Navy
        Me.lblVTG.Name = "lblVTG"
        Me.lblVTG.StandardBackColor = false
        Me.lblVTG.StandardFont = true
        Me.lblVTG.StandardForeColor = true
        '
        'lblGLL
        '
        Me.lblGLL.AccessibleDescription = Nothing
        Me.lblGLL.AccessibleName = Nothing
        resources.ApplyResources(Me.lblGLL, "lblGLL")
        Me.lblGLL.BackColor = System.Drawing.Color.Transparent
        Me.lblGLL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGLL.ForeColor = System.Drawing.Color.Navy
        Me.lblGLL.Name = "lblGLL"
        Me.lblGLL.StandardBackColor = false
        Me.lblGLL.StandardFont = true
        Me.lblGLL.StandardForeColor = true
        '
        'lblDPT
        '
        Me.lblDPT.AccessibleDescription = Nothing
        Me.lblDPT.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDPT, "lblDPT")
        Me.lblDPT.BackColor = System.Drawing.Color.Transparent
        Me.lblDPT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDPT.ForeColor = System.Drawing.Color.Navy
        Me.lblDPT.Name = "lblDPT"
        Me.lblDPT.StandardBackColor = false
        Me.lblDPT.StandardFont = true
        Me.lblDPT.StandardForeColor = true
        '
        'lblVHW
        '
        Me.lblVHW.AccessibleDescription = Nothing
        Me.lblVHW.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVHW, "lblVHW")
        Me.lblVHW.BackColor = System.Drawing.Color.Transparent
        Me.lblVHW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVHW.ForeColor = System.Drawing.Color.Navy
        Me.lblVHW.Name = "lblVHW"
        Me.lblVHW.StandardBackColor = false
        Me.lblVHW.StandardFont = true
        Me.lblVHW.StandardForeColor = true
        '
        'lblMWV
        '
        Me.lblMWV.AccessibleDescription = Nothing
        Me.lblMWV.AccessibleName = Nothing
        resources.ApplyResources(Me.lblMWV, "lblMWV")
        Me.lblMWV.BackColor = System.Drawing.Color.Transparent
        Me.lblMWV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMWV.ForeColor = System.Drawing.Color.Navy
        Me.lblMWV.Name = "lblMWV"
        Me.lblMWV.StandardBackColor = false
        Me.lblMWV.StandardFont = true
        Me.lblMWV.StandardForeColor = true
        '
        'lblGSA
        '
        Me.lblGSA.AccessibleDescription = Nothing
        Me.lblGSA.AccessibleName = Nothing
        resources.ApplyResources(Me.lblGSA, "lblGSA")
        Me.lblGSA.BackColor = System.Drawing.Color.Transparent
        Me.lblGSA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGSA.ForeColor = System.Drawing.Color.Navy
        Me.lblGSA.Name = "lblGSA"
        Me.lblGSA.StandardBackColor = false
        Me.lblGSA.StandardFont = true
        Me.lblGSA.StandardForeColor = true
        '
        'lblGSV
        '
        Me.lblGSV.AccessibleDescription = Nothing
        Me.lblGSV.AccessibleName = Nothing
        resources.ApplyResources(Me.lblGSV, "lblGSV")
        Me.lblGSV.BackColor = System.Drawing.Color.Transparent
        Me.lblGSV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGSV.ForeColor = System.Drawing.Color.Navy
        Me.lblGSV.Name = "lblGSV"
        Me.lblGSV.StandardBackColor = false
        Me.lblGSV.StandardFont = true
        Me.lblGSV.StandardForeColor = true
        '
        'Label_DK1
        '
        Me.Label_DK1.AccessibleDescription = Nothing
        Me.Label_DK1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK1, "Label_DK1")
        Me.Label_DK1.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK1.Name = "Label_DK1"
        Me.Label_DK1.StandardBackColor = true
        Me.Label_DK1.StandardFont = true
        Me.Label_DK1.StandardForeColor = true
        '
        'Label_DK2
        '
        Me.Label_DK2.AccessibleDescription = Nothing
        Me.Label_DK2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK2, "Label_DK2")
        Me.Label_DK2.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK2.Name = "Label_DK2"
        Me.Label_DK2.StandardBackColor = true
        Me.Label_DK2.StandardFont = true
        Me.Label_DK2.StandardForeColor = true
        '
        'Label_DK3
        '
        Me.Label_DK3.AccessibleDescription = Nothing
        Me.Label_DK3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK3, "Label_DK3")
        Me.Label_DK3.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK3.Name = "Label_DK3"
        Me.Label_DK3.StandardBackColor = true
        Me.Label_DK3.StandardFont = true
        Me.Label_DK3.StandardForeColor = true
        '
        'Label_DK4
        '
        Me.Label_DK4.AccessibleDescription = Nothing
        Me.Label_DK4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK4, "Label_DK4")
        Me.Label_DK4.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK4.Name = "Label_DK4"
        Me.Label_DK4.StandardBackColor = true
        Me.Label_DK4.StandardFont = true
        Me.Label_DK4.StandardForeColor = true
        '
        'Label_DK5
        '
        Me.Label_DK5.AccessibleDescription = Nothing
        Me.Label_DK5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK5, "Label_DK5")
        Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK5.Name = "Label_DK5"
        Me.Label_DK5.StandardBackColor = true
        Me.Label_DK5.StandardFont = true
        Me.Label_DK5.StandardForeColor = true
        '
        'Label_DK6
        '
        Me.Label_DK6.AccessibleDescription = Nothing
        Me.Label_DK6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = true
        Me.Label_DK6.StandardFont = true
        Me.Label_DK6.StandardForeColor = true
        '
        'Label_DK7
        '
        Me.Label_DK7.AccessibleDescription = Nothing
        Me.Label_DK7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK7, "Label_DK7")
        Me.Label_DK7.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK7.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK7.Name = "Label_DK7"
        Me.Label_DK7.StandardBackColor = true
        Me.Label_DK7.StandardFont = true
        Me.Label_DK7.StandardForeColor = true
        '
        'Label_DK8
        '
        Me.Label_DK8.AccessibleDescription = Nothing
        Me.Label_DK8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK8, "Label_DK8")
        Me.Label_DK8.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK8.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK8.Name = "Label_DK8"
        Me.Label_DK8.StandardBackColor = true
        Me.Label_DK8.StandardFont = true
        Me.Label_DK8.StandardForeColor = true
        '
        'Label_DK9
        '
        Me.Label_DK9.AccessibleDescription = Nothing
        Me.Label_DK9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK9, "Label_DK9")
        Me.Label_DK9.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK9.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK9.Name = "Label_DK9"
        Me.Label_DK9.StandardBackColor = true
        Me.Label_DK9.StandardFont = true
        Me.Label_DK9.StandardForeColor = true
        '
        'lblStatus
        '
        Me.lblStatus.AccessibleDescription = Nothing
        Me.lblStatus.AccessibleName = Nothing
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.StandardBackColor = true
        Me.lblStatus.StandardFont = true
        Me.lblStatus.StandardForeColor = true
        '
        'txtGPSInput
        '
        Me.txtGPSInput.AccessibleDescription = Nothing
        Me.txtGPSInput.AccessibleName = Nothing
        resources.ApplyResources(Me.txtGPSInput, "txtGPSInput")
        Me.txtGPSInput.BackColor = System.Drawing.Color.Ivory
        Me.txtGPSInput.BackgroundImage = Nothing
        Me.txtGPSInput.ForeColor = System.Drawing.Color.Navy
        Me.txtGPSInput.Name = "txtGPSInput"
        Me.txtGPSInput.ReadOnly = true
        '
        'btnStoppInput
        '
        Me.btnStoppInput.AccessibleDescription = Nothing
        Me.btnStoppInput.AccessibleName = Nothing
        Me.btnStoppInput.AlwaysDisabled = false
        resources.ApplyResources(Me.btnStoppInput, "btnStoppInput")
        Me.btnStoppInput.BackgroundImage = Nothing
        Me.btnStoppInput.BorderColor = System.Drawing.Color.LightGray
        Me.btnStoppInput.CheckButton = true
        Me.btnStoppInput.Checked = false
        Me.btnStoppInput.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnStoppInput.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStoppInput.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStoppInput.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnStoppInput.CornerRoundness = 100
        Me.btnStoppInput.ForeColor = System.Drawing.Color.Navy
        Me.btnStoppInput.IlluminationAngle = 85
        Me.btnStoppInput.Image = Nothing
        Me.btnStoppInput.ImageChecked = Nothing
        Me.btnStoppInput.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnStoppInput.InverseColors = false
        Me.btnStoppInput.MenuElement = false
        Me.btnStoppInput.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnStoppInput.Name = "btnStoppInput"
        Me.btnStoppInput.Opacity = 100
        Me.btnStoppInput.OpacityOnChecked = 100
        Me.btnStoppInput.OpacityOnMouseMove = 100
        Me.btnStoppInput.PressButton = false
        Me.btnStoppInput.PressButtonDelayFirstEvent = true
        Me.btnStoppInput.PressButtonIntervall = 100
        Me.btnStoppInput.RadioButton = false
        Me.btnStoppInput.RadioButtonKennung = ""
        Me.btnStoppInput.StandardBlendMode = true
        Me.btnStoppInput.StandardBorderSize = true
        Me.btnStoppInput.StandardBorderWidth3D = true
        Me.btnStoppInput.StandardCornerRoundness = true
        Me.btnStoppInput.StandardForeColor = true
        Me.btnStoppInput.StandardHeight = false
        Me.btnStoppInput.StandardIlluminationAngle = true
        Me.btnStoppInput.StandardWidth = false
        Me.btnStoppInput.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Stopp_Bestaetigung_Abbruch_CheckButton
        Me.btnStoppInput.UseVisualStyleBackColor = true
        '
        'rbGPS
        '
        Me.rbGPS.AccessibleDescription = Nothing
        Me.rbGPS.AccessibleName = Nothing
        resources.ApplyResources(Me.rbGPS, "rbGPS")
        Me.rbGPS.BackColor = System.Drawing.Color.Transparent
        Me.rbGPS.BackgroundImage = Nothing
        Me.rbGPS.Checked = true
        Me.rbGPS.ForeColor = System.Drawing.Color.Navy
        Me.rbGPS.Name = "rbGPS"
        Me.rbGPS.TabStop = true
        Me.rbGPS.UseVisualStyleBackColor = false
        '
        'rbAIS
        '
        Me.rbAIS.AccessibleDescription = Nothing
        Me.rbAIS.AccessibleName = Nothing
        resources.ApplyResources(Me.rbAIS, "rbAIS")
        Me.rbAIS.BackColor = System.Drawing.Color.Transparent
        Me.rbAIS.BackgroundImage = Nothing
        Me.rbAIS.ForeColor = System.Drawing.Color.Navy
        Me.rbAIS.Name = "rbAIS"
        Me.rbAIS.UseVisualStyleBackColor = false
        '
        'lblAIS_VDM
        '
        Me.lblAIS_VDM.AccessibleDescription = Nothing
        Me.lblAIS_VDM.AccessibleName = Nothing
        resources.ApplyResources(Me.lblAIS_VDM, "lblAIS_VDM")
        Me.lblAIS_VDM.BackColor = System.Drawing.Color.Transparent
        Me.lblAIS_VDM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAIS_VDM.ForeColor = System.Drawing.Color.Navy
        Me.lblAIS_VDM.Name = "lblAIS_VDM"
        Me.lblAIS_VDM.StandardBackColor = false
        Me.lblAIS_VDM.StandardFont = true
        Me.lblAIS_VDM.StandardForeColor = true
        '
        'Label_DK10
        '
        Me.Label_DK10.AccessibleDescription = Nothing
        Me.Label_DK10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK10, "Label_DK10")
        Me.Label_DK10.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK10.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK10.Name = "Label_DK10"
        Me.Label_DK10.StandardBackColor = true
        Me.Label_DK10.StandardFont = true
        Me.Label_DK10.StandardForeColor = true
        '
        'frmSatellitenInfo
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.lblAIS_VDM)
        Me.Controls.Add(Me.Label_DK10)
        Me.Controls.Add(Me.rbGPS)
        Me.Controls.Add(Me.btnStoppInput)
        Me.Controls.Add(Me.lblKoordinaten)
        Me.Controls.Add(Me.Label_DK5)
        Me.Controls.Add(Me.rbAIS)
        Me.Controls.Add(Me.lblLaengeTitel)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblAllgemeines)
        Me.Controls.Add(Me.txtGPSInput)
        Me.Controls.Add(Me.Label_DK9)
        Me.Controls.Add(Me.lblUhrzeitTitel)
        Me.Controls.Add(Me.Label_DK8)
        Me.Controls.Add(Me.lblHDOP)
        Me.Controls.Add(Me.Label_DK7)
        Me.Controls.Add(Me.Label_DK6)
        Me.Controls.Add(Me.lblGueltigTitel)
        Me.Controls.Add(Me.Label_DK4)
        Me.Controls.Add(Me.Label_DK3)
        Me.Controls.Add(Me.lblGSV)
        Me.Controls.Add(Me.Label_DK2)
        Me.Controls.Add(Me.lblGSA)
        Me.Controls.Add(Me.Label_DK1)
        Me.Controls.Add(Me.lblDatumTitel)
        Me.Controls.Add(Me.lblBreite1)
        Me.Controls.Add(Me.lblBreiteTitel)
        Me.Controls.Add(Me.lblMWV)
        Me.Controls.Add(Me.lblVHW)
        Me.Controls.Add(Me.lblDPT)
        Me.Controls.Add(Me.lblGLL)
        Me.Controls.Add(Me.lblHDOPTitel)
        Me.Controls.Add(Me.txtGueltig)
        Me.Controls.Add(Me.lblVTG)
        Me.Controls.Add(Me.lblDatum)
        Me.Controls.Add(Me.lblGGA)
        Me.Controls.Add(Me.lblRMC)
        Me.Controls.Add(Me.lblHoheEinh)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblLaenge1)
        Me.Controls.Add(Me.lblVueG)
        Me.Controls.Add(Me.lblHoheTitel)
        Me.Controls.Add(Me.lblVueGEinh)
        Me.Controls.Add(Me.lblUhrzeit)
        Me.Controls.Add(Me.lblHohe)
        Me.Controls.Add(Me.txt3D)
        Me.Controls.Add(Me.lblVueGTitiel)
        Me.Controls.Add(Me.panSat2)
        Me.Controls.Add(Me.lblLaenge2)
        Me.Controls.Add(Me.lblBreite2)
        Me.Controls.Add(Me.panSat1)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmSatellitenInfo"
        Me.Visible_HG = false
        Me.Visible_Logo = false
        Me.Controls.SetChildIndex(Me.panSat1, 0)
        Me.Controls.SetChildIndex(Me.lblBreite2, 0)
        Me.Controls.SetChildIndex(Me.lblLaenge2, 0)
        Me.Controls.SetChildIndex(Me.panSat2, 0)
        Me.Controls.SetChildIndex(Me.lblVueGTitiel, 0)
        Me.Controls.SetChildIndex(Me.txt3D, 0)
        Me.Controls.SetChildIndex(Me.lblHohe, 0)
        Me.Controls.SetChildIndex(Me.lblUhrzeit, 0)
        Me.Controls.SetChildIndex(Me.lblVueGEinh, 0)
        Me.Controls.SetChildIndex(Me.lblHoheTitel, 0)
        Me.Controls.SetChildIndex(Me.lblVueG, 0)
        Me.Controls.SetChildIndex(Me.lblLaenge1, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.lblHoheEinh, 0)
        Me.Controls.SetChildIndex(Me.lblRMC, 0)
        Me.Controls.SetChildIndex(Me.lblGGA, 0)
        Me.Controls.SetChildIndex(Me.lblDatum, 0)
        Me.Controls.SetChildIndex(Me.lblVTG, 0)
        Me.Controls.SetChildIndex(Me.txtGueltig, 0)
        Me.Controls.SetChildIndex(Me.lblHDOPTitel, 0)
        Me.Controls.SetChildIndex(Me.lblGLL, 0)
        Me.Controls.SetChildIndex(Me.lblDPT, 0)
        Me.Controls.SetChildIndex(Me.lblVHW, 0)
        Me.Controls.SetChildIndex(Me.lblMWV, 0)
        Me.Controls.SetChildIndex(Me.lblBreiteTitel, 0)
        Me.Controls.SetChildIndex(Me.lblBreite1, 0)
        Me.Controls.SetChildIndex(Me.lblDatumTitel, 0)
        Me.Controls.SetChildIndex(Me.Label_DK1, 0)
        Me.Controls.SetChildIndex(Me.lblGSA, 0)
        Me.Controls.SetChildIndex(Me.Label_DK2, 0)
        Me.Controls.SetChildIndex(Me.lblGSV, 0)
        Me.Controls.SetChildIndex(Me.Label_DK3, 0)
        Me.Controls.SetChildIndex(Me.Label_DK4, 0)
        Me.Controls.SetChildIndex(Me.lblGueltigTitel, 0)
        Me.Controls.SetChildIndex(Me.Label_DK6, 0)
        Me.Controls.SetChildIndex(Me.Label_DK7, 0)
        Me.Controls.SetChildIndex(Me.lblHDOP, 0)
        Me.Controls.SetChildIndex(Me.Label_DK8, 0)
        Me.Controls.SetChildIndex(Me.lblUhrzeitTitel, 0)
        Me.Controls.SetChildIndex(Me.Label_DK9, 0)
        Me.Controls.SetChildIndex(Me.txtGPSInput, 0)
        Me.Controls.SetChildIndex(Me.lblAllgemeines, 0)
        Me.Controls.SetChildIndex(Me.lblStatus, 0)
        Me.Controls.SetChildIndex(Me.lblLaengeTitel, 0)
        Me.Controls.SetChildIndex(Me.rbAIS, 0)
        Me.Controls.SetChildIndex(Me.Label_DK5, 0)
        Me.Controls.SetChildIndex(Me.lblKoordinaten, 0)
        Me.Controls.SetChildIndex(Me.btnStoppInput, 0)
        Me.Controls.SetChildIndex(Me.rbGPS, 0)
        Me.Controls.SetChildIndex(Me.Label_DK10, 0)
        Me.Controls.SetChildIndex(Me.lblAIS_VDM, 0)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents txtGueltig As BelneNix.Label_DK
    Friend WithEvents txt3D As BelneNix.Label_DK
    Friend WithEvents lblUhrzeit As BelneNix.Label_DK
    Friend WithEvents lblDatum As BelneNix.Label_DK
    Friend WithEvents lblHDOP As BelneNix.Label_DK
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents lblBreite2 As BelneNix.Label_DK
    Friend WithEvents lblLaenge2 As BelneNix.Label_DK
    Friend WithEvents lblHohe As BelneNix.Label_DK
    Friend WithEvents lblVueG As BelneNix.Label_DK
    Friend WithEvents panSat2 As BelneNix.Panel_DK
    Friend WithEvents lblVueGTitiel As BelneNix.Label_DK
    Friend WithEvents lblVueGEinh As BelneNix.Label_DK
    Friend WithEvents lblHoheEinh As BelneNix.Label_DK
    Friend WithEvents lblHoheTitel As BelneNix.Label_DK
    Friend WithEvents lblLaenge1 As BelneNix.Label_DK
    Friend WithEvents lblBreite1 As BelneNix.Label_DK
    Friend WithEvents panSat1 As BelneNix.Panel_DK
    Friend WithEvents lblAllgemeines As BelneNix.Label_DK
    Friend WithEvents lblKoordinaten As BelneNix.Label_DK
    Friend WithEvents lblLaengeTitel As BelneNix.Label_DK
    Friend WithEvents lblBreiteTitel As BelneNix.Label_DK
    Friend WithEvents lblGueltigTitel As BelneNix.Label_DK
    Friend WithEvents lblUhrzeitTitel As BelneNix.Label_DK
    Friend WithEvents lblDatumTitel As BelneNix.Label_DK
    Friend WithEvents lblHDOPTitel As BelneNix.Label_DK
    Friend WithEvents lblRMC As BelneNix.Label_DK
    Friend WithEvents lblGGA As BelneNix.Label_DK
    Friend WithEvents lblVTG As BelneNix.Label_DK
    Friend WithEvents lblGLL As BelneNix.Label_DK
    Friend WithEvents lblDPT As BelneNix.Label_DK
    Friend WithEvents lblVHW As BelneNix.Label_DK
    Friend WithEvents lblMWV As BelneNix.Label_DK
    Friend WithEvents lblGSA As BelneNix.Label_DK
    Friend WithEvents lblGSV As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents Label_DK7 As BelneNix.Label_DK
    Friend WithEvents Label_DK8 As BelneNix.Label_DK
    Friend WithEvents Label_DK9 As BelneNix.Label_DK
    Friend WithEvents lblStatus As BelneNix.Label_DK
    Friend WithEvents txtGPSInput As BelneNix.TextBox_DK
    Friend WithEvents btnStoppInput As BelneNix.StandardButton_dk
    Friend WithEvents rbGPS As BelneNix.RadioButton_DK
    Friend WithEvents rbAIS As BelneNix.RadioButton_DK
    Friend WithEvents lblAIS_VDM As BelneNix.Label_DK
    Friend WithEvents Label_DK10 As BelneNix.Label_DK

End Class
