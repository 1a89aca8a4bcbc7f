<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogNautik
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogNautik))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.Panel_DK3 = New BelneNix.Panel_DK
        Me.lblDatum = New BelneNix.Label_DK
        Me.Label_DK12 = New BelneNix.Label_DK
        Me.lblUhrzeit = New BelneNix.Label_DK
        Me.Label_DK13 = New BelneNix.Label_DK
        Me.lblVueG = New BelneNix.Label_DK
        Me.lblKueG = New BelneNix.Label_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.Label7 = New BelneNix.Label_DK
        Me.rbSegel = New BelneNix.RadioButton_DK
        Me.rbMotor = New BelneNix.RadioButton_DK
        Me.Label_DK19 = New BelneNix.Label_DK
        Me.Panel_DK1 = New BelneNix.Panel_DK
        Me.lblBreiteDir = New BelneNix.Label_DK
        Me.lblLaengeDir = New BelneNix.Label_DK
        Me.lblBreite = New BelneNix.Label_DK
        Me.lblLaenge = New BelneNix.Label_DK
        Me.lblVueG_Einh = New BelneNix.Label_DK
        Me.lblKueG_Einh = New BelneNix.Label_DK
        Me.Panel_DK2 = New BelneNix.Panel_DK
        Me.txtSegelstellung = New BelneNix.TextBox_DK
        Me.lblSegelstellung = New BelneNix.Label_DK
        Me.Label_DK23 = New BelneNix.Label_DK
        Me.txtBemerkung = New BelneNix.TextBox_DK
        Me.chkSonstiges = New BelneNix.CheckBox_DK
        Me.chkAnkern = New BelneNix.CheckBox_DK
        Me.chkAnliegen = New BelneNix.CheckBox_DK
        Me.chkWarten = New BelneNix.CheckBox_DK
        Me.Panel_DK4 = New BelneNix.Panel_DK
        Me.Panel_DK3.SuspendLayout()
        Me.Panel_DK1.SuspendLayout()
        Me.Panel_DK2.SuspendLayout()
        Me.Panel_DK4.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Cancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSave, "btnSave")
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Save
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Panel_DK3
        '
        Me.Panel_DK3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK3.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK3.BorderWidth = 2
        Me.Panel_DK3.Controls.Add(Me.lblDatum)
        Me.Panel_DK3.Controls.Add(Me.Label_DK12)
        Me.Panel_DK3.Controls.Add(Me.lblUhrzeit)
        Me.Panel_DK3.Controls.Add(Me.Label_DK13)
        resources.ApplyResources(Me.Panel_DK3, "Panel_DK3")
        Me.Panel_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK3.Image = Nothing
        Me.Panel_DK3.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK3.Name = "Panel_DK3"
        Me.Panel_DK3.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'lblDatum
        '
        Me.lblDatum.BackColor = System.Drawing.Color.Transparent
        Me.lblDatum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDatum, "lblDatum")
        Me.lblDatum.ForeColor = System.Drawing.Color.Navy
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.StandardBackColor = True
        Me.lblDatum.StandardFont = True
        Me.lblDatum.StandardForeColor = True
        '
        'Label_DK12
        '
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
        Me.lblUhrzeit.BackColor = System.Drawing.Color.Transparent
        Me.lblUhrzeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblUhrzeit, "lblUhrzeit")
        Me.lblUhrzeit.ForeColor = System.Drawing.Color.Navy
        Me.lblUhrzeit.Name = "lblUhrzeit"
        Me.lblUhrzeit.StandardBackColor = True
        Me.lblUhrzeit.StandardFont = True
        Me.lblUhrzeit.StandardForeColor = True
        '
        'Label_DK13
        '
        resources.ApplyResources(Me.Label_DK13, "Label_DK13")
        Me.Label_DK13.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK13.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK13.Name = "Label_DK13"
        Me.Label_DK13.StandardBackColor = True
        Me.Label_DK13.StandardFont = True
        Me.Label_DK13.StandardForeColor = True
        '
        'lblVueG
        '
        Me.lblVueG.BackColor = System.Drawing.Color.Transparent
        Me.lblVueG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblVueG, "lblVueG")
        Me.lblVueG.ForeColor = System.Drawing.Color.Navy
        Me.lblVueG.Name = "lblVueG"
        Me.lblVueG.StandardBackColor = True
        Me.lblVueG.StandardFont = True
        Me.lblVueG.StandardForeColor = True
        '
        'lblKueG
        '
        Me.lblKueG.BackColor = System.Drawing.Color.Transparent
        Me.lblKueG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblKueG, "lblKueG")
        Me.lblKueG.ForeColor = System.Drawing.Color.Navy
        Me.lblKueG.Name = "lblKueG"
        Me.lblKueG.StandardBackColor = True
        Me.lblKueG.StandardFont = True
        Me.lblKueG.StandardForeColor = True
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
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Name = "Label7"
        Me.Label7.StandardBackColor = True
        Me.Label7.StandardFont = True
        Me.Label7.StandardForeColor = True
        '
        'rbSegel
        '
        resources.ApplyResources(Me.rbSegel, "rbSegel")
        Me.rbSegel.BackColor = System.Drawing.Color.Transparent
        Me.rbSegel.ForeColor = System.Drawing.Color.Navy
        Me.rbSegel.Name = "rbSegel"
        Me.rbSegel.TabStop = True
        Me.rbSegel.UseVisualStyleBackColor = False
        '
        'rbMotor
        '
        resources.ApplyResources(Me.rbMotor, "rbMotor")
        Me.rbMotor.BackColor = System.Drawing.Color.Transparent
        Me.rbMotor.ForeColor = System.Drawing.Color.Navy
        Me.rbMotor.Name = "rbMotor"
        Me.rbMotor.TabStop = True
        Me.rbMotor.UseVisualStyleBackColor = False
        '
        'Label_DK19
        '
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
        Me.Panel_DK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK1.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK1.BorderWidth = 2
        Me.Panel_DK1.Controls.Add(Me.lblBreiteDir)
        Me.Panel_DK1.Controls.Add(Me.lblBreite)
        Me.Panel_DK1.Controls.Add(Me.lblLaengeDir)
        Me.Panel_DK1.Controls.Add(Me.lblVueG)
        Me.Panel_DK1.Controls.Add(Me.lblKueG)
        Me.Panel_DK1.Controls.Add(Me.lblLaenge)
        Me.Panel_DK1.Controls.Add(Me.lblVueG_Einh)
        Me.Panel_DK1.Controls.Add(Me.lblKueG_Einh)
        Me.Panel_DK1.Controls.Add(Me.Label_DK5)
        Me.Panel_DK1.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.Panel_DK1, "Panel_DK1")
        Me.Panel_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK1.Image = Nothing
        Me.Panel_DK1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK1.Name = "Panel_DK1"
        Me.Panel_DK1.Typ = BelneNix.Panel_DK.enumTyp.Standard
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
        'lblVueG_Einh
        '
        resources.ApplyResources(Me.lblVueG_Einh, "lblVueG_Einh")
        Me.lblVueG_Einh.BackColor = System.Drawing.Color.Transparent
        Me.lblVueG_Einh.ForeColor = System.Drawing.Color.Navy
        Me.lblVueG_Einh.Name = "lblVueG_Einh"
        Me.lblVueG_Einh.StandardBackColor = True
        Me.lblVueG_Einh.StandardFont = True
        Me.lblVueG_Einh.StandardForeColor = True
        '
        'lblKueG_Einh
        '
        resources.ApplyResources(Me.lblKueG_Einh, "lblKueG_Einh")
        Me.lblKueG_Einh.BackColor = System.Drawing.Color.Transparent
        Me.lblKueG_Einh.ForeColor = System.Drawing.Color.Navy
        Me.lblKueG_Einh.Name = "lblKueG_Einh"
        Me.lblKueG_Einh.StandardBackColor = True
        Me.lblKueG_Einh.StandardFont = True
        Me.lblKueG_Einh.StandardForeColor = True
        '
        'Panel_DK2
        '
        Me.Panel_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK2.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK2.BorderWidth = 2
        Me.Panel_DK2.Controls.Add(Me.txtSegelstellung)
        Me.Panel_DK2.Controls.Add(Me.lblSegelstellung)
        Me.Panel_DK2.Controls.Add(Me.rbSegel)
        Me.Panel_DK2.Controls.Add(Me.rbMotor)
        Me.Panel_DK2.Controls.Add(Me.Label_DK19)
        resources.ApplyResources(Me.Panel_DK2, "Panel_DK2")
        Me.Panel_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK2.Image = Nothing
        Me.Panel_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK2.Name = "Panel_DK2"
        Me.Panel_DK2.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'txtSegelstellung
        '
        Me.txtSegelstellung.BackColor = System.Drawing.Color.Ivory
        resources.ApplyResources(Me.txtSegelstellung, "txtSegelstellung")
        Me.txtSegelstellung.ForeColor = System.Drawing.Color.Navy
        Me.txtSegelstellung.Name = "txtSegelstellung"
        '
        'lblSegelstellung
        '
        resources.ApplyResources(Me.lblSegelstellung, "lblSegelstellung")
        Me.lblSegelstellung.BackColor = System.Drawing.Color.Transparent
        Me.lblSegelstellung.ForeColor = System.Drawing.Color.Navy
        Me.lblSegelstellung.Name = "lblSegelstellung"
        Me.lblSegelstellung.StandardBackColor = True
        Me.lblSegelstellung.StandardFont = True
        Me.lblSegelstellung.StandardForeColor = True
        '
        'Label_DK23
        '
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
        resources.ApplyResources(Me.txtBemerkung, "txtBemerkung")
        Me.txtBemerkung.BackColor = System.Drawing.Color.Ivory
        Me.txtBemerkung.ForeColor = System.Drawing.Color.Navy
        Me.txtBemerkung.Name = "txtBemerkung"
        '
        'chkSonstiges
        '
        resources.ApplyResources(Me.chkSonstiges, "chkSonstiges")
        Me.chkSonstiges.BackColor = System.Drawing.Color.Transparent
        Me.chkSonstiges.ForeColor = System.Drawing.Color.Navy
        Me.chkSonstiges.Name = "chkSonstiges"
        Me.chkSonstiges.UseVisualStyleBackColor = False
        '
        'chkAnkern
        '
        resources.ApplyResources(Me.chkAnkern, "chkAnkern")
        Me.chkAnkern.BackColor = System.Drawing.Color.Transparent
        Me.chkAnkern.ForeColor = System.Drawing.Color.Navy
        Me.chkAnkern.Name = "chkAnkern"
        Me.chkAnkern.UseVisualStyleBackColor = False
        '
        'chkAnliegen
        '
        resources.ApplyResources(Me.chkAnliegen, "chkAnliegen")
        Me.chkAnliegen.BackColor = System.Drawing.Color.Transparent
        Me.chkAnliegen.ForeColor = System.Drawing.Color.Navy
        Me.chkAnliegen.Name = "chkAnliegen"
        Me.chkAnliegen.UseVisualStyleBackColor = False
        '
        'chkWarten
        '
        resources.ApplyResources(Me.chkWarten, "chkWarten")
        Me.chkWarten.BackColor = System.Drawing.Color.Transparent
        Me.chkWarten.ForeColor = System.Drawing.Color.Navy
        Me.chkWarten.Name = "chkWarten"
        Me.chkWarten.UseVisualStyleBackColor = False
        '
        'Panel_DK4
        '
        Me.Panel_DK4.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Panel_DK4.BorderColor = System.Drawing.Color.Navy
        Me.Panel_DK4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DK4.BorderWidth = 2
        Me.Panel_DK4.Controls.Add(Me.chkSonstiges)
        Me.Panel_DK4.Controls.Add(Me.chkWarten)
        Me.Panel_DK4.Controls.Add(Me.chkAnkern)
        Me.Panel_DK4.Controls.Add(Me.chkAnliegen)
        resources.ApplyResources(Me.Panel_DK4, "Panel_DK4")
        Me.Panel_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Panel_DK4.Image = Nothing
        Me.Panel_DK4.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Panel_DK4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Panel_DK4.Name = "Panel_DK4"
        Me.Panel_DK4.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'frmLogNautik
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel_DK4)
        Me.Controls.Add(Me.txtBemerkung)
        Me.Controls.Add(Me.Panel_DK3)
        Me.Controls.Add(Me.Panel_DK2)
        Me.Controls.Add(Me.Panel_DK1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label_DK23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogNautik"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.Label_DK23, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK1, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK2, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK3, 0)
        Me.Controls.SetChildIndex(Me.txtBemerkung, 0)
        Me.Controls.SetChildIndex(Me.Panel_DK4, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Panel_DK3.ResumeLayout(False)
        Me.Panel_DK3.PerformLayout()
        Me.Panel_DK1.ResumeLayout(False)
        Me.Panel_DK1.PerformLayout()
        Me.Panel_DK2.ResumeLayout(False)
        Me.Panel_DK2.PerformLayout()
        Me.Panel_DK4.ResumeLayout(False)
        Me.Panel_DK4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents Panel_DK3 As BelneNix.Panel_DK
    Friend WithEvents lblDatum As BelneNix.Label_DK
    Friend WithEvents Label_DK12 As BelneNix.Label_DK
    Friend WithEvents lblUhrzeit As BelneNix.Label_DK
    Friend WithEvents Label_DK19 As BelneNix.Label_DK
    Friend WithEvents Label_DK13 As BelneNix.Label_DK
    Friend WithEvents rbSegel As BelneNix.RadioButton_DK
    Friend WithEvents rbMotor As BelneNix.RadioButton_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents Label7 As BelneNix.Label_DK
    Friend WithEvents lblVueG As BelneNix.Label_DK
    Friend WithEvents lblKueG As BelneNix.Label_DK
    Friend WithEvents Panel_DK1 As BelneNix.Panel_DK
    Friend WithEvents Panel_DK2 As BelneNix.Panel_DK
    Friend WithEvents lblSegelstellung As BelneNix.Label_DK
    Friend WithEvents txtSegelstellung As BelneNix.TextBox_DK
    Friend WithEvents Label_DK23 As BelneNix.Label_DK
    Friend WithEvents txtBemerkung As BelneNix.TextBox_DK
    Friend WithEvents lblBreiteDir As BelneNix.Label_DK
    Friend WithEvents lblLaengeDir As BelneNix.Label_DK
    Friend WithEvents lblBreite As BelneNix.Label_DK
    Friend WithEvents lblLaenge As BelneNix.Label_DK
    Friend WithEvents lblVueG_Einh As BelneNix.Label_DK
    Friend WithEvents lblKueG_Einh As BelneNix.Label_DK
    Friend WithEvents chkSonstiges As BelneNix.CheckBox_DK
    Friend WithEvents chkAnkern As BelneNix.CheckBox_DK
    Friend WithEvents chkAnliegen As BelneNix.CheckBox_DK
    Friend WithEvents chkWarten As BelneNix.CheckBox_DK
    Friend WithEvents Panel_DK4 As BelneNix.Panel_DK
End Class
