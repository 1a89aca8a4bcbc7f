<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEinstellungen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.cmbPort = New BelneNix.ComboBox_DK
        Me.cmbBaudrate = New BelneNix.ComboBox_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.cmbGPSTyp = New BelneNix.ComboBox_DK
        Me.btnSuchePort = New BelneNix.StandardButton_dk
        Me.panSenden = New BelneNix.Panel_DK
        Me.rbSenden_Autopilot = New BelneNix.RadioButton_DK
        Me.rbSenden_Immer = New BelneNix.RadioButton_DK
        Me.chkSenden_RMC = New BelneNix.CheckBox_DK
        Me.chkSenden_RMB = New BelneNix.CheckBox_DK
        Me.chkSenden_BWC = New BelneNix.CheckBox_DK
        Me.chkSenden_MWV = New BelneNix.CheckBox_DK
        Me.lblNMEASenden = New BelneNix.Label_DK
        Me.chkSenden_XTE = New BelneNix.CheckBox_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.cmbPortAIS = New BelneNix.ComboBox_DK
        Me.cmbBaudrateAIS = New BelneNix.ComboBox_DK
        Me.panAutopilot = New BelneNix.Panel_DK
        Me.panAP_Senden = New BelneNix.Panel_DK
        Me.rbSenden_Sonstige = New BelneNix.RadioButton_DK
        Me.rbSenden_APB = New BelneNix.RadioButton_DK
        Me.rbSenden_APA = New BelneNix.RadioButton_DK
        Me.rbAP_nein = New BelneNix.RadioButton_DK
        Me.rbAP_ja = New BelneNix.RadioButton_DK
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.panSenden.SuspendLayout()
        Me.panAutopilot.SuspendLayout()
        Me.panAP_Senden.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Zurueck
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        Me.btnOK.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.BorderColor = System.Drawing.Color.LightGray
        Me.btnOK.CheckButton = False
        Me.btnOK.Checked = False
        Me.btnOK.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOK.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOK.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOK.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOK.CornerRoundness = 100
        Me.btnOK.ForeColor = System.Drawing.Color.Navy
        Me.btnOK.IlluminationAngle = 85
        Me.btnOK.ImageChecked = Nothing
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOK.InverseColors = False
        Me.btnOK.MenuElement = False
        Me.btnOK.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Opacity = 100
        Me.btnOK.OpacityOnChecked = 100
        Me.btnOK.OpacityOnMouseMove = 100
        Me.btnOK.PressButton = False
        Me.btnOK.PressButtonDelayFirstEvent = True
        Me.btnOK.PressButtonIntervall = 100
        Me.btnOK.RadioButton = False
        Me.btnOK.RadioButtonKennung = ""
        Me.btnOK.StandardBlendMode = True
        Me.btnOK.StandardBorderSize = True
        Me.btnOK.StandardBorderWidth3D = True
        Me.btnOK.StandardCornerRoundness = True
        Me.btnOK.StandardForeColor = True
        Me.btnOK.StandardHeight = True
        Me.btnOK.StandardIlluminationAngle = True
        Me.btnOK.StandardWidth = True
        Me.btnOK.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnOK
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmbPort
        '
        Me.cmbPort.AccessibleDescription = Nothing
        Me.cmbPort.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbPort, "cmbPort")
        Me.cmbPort.BackColor = System.Drawing.Color.Ivory
        Me.cmbPort.BackgroundImage = Nothing
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.ForeColor = System.Drawing.Color.Navy
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Name = "cmbPort"
        '
        'cmbBaudrate
        '
        Me.cmbBaudrate.AccessibleDescription = Nothing
        Me.cmbBaudrate.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBaudrate, "cmbBaudrate")
        Me.cmbBaudrate.BackColor = System.Drawing.Color.Ivory
        Me.cmbBaudrate.BackgroundImage = Nothing
        Me.cmbBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudrate.ForeColor = System.Drawing.Color.Navy
        Me.cmbBaudrate.FormattingEnabled = True
        Me.cmbBaudrate.Name = "cmbBaudrate"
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
        '
        'Label_DK2
        '
        Me.Label_DK2.AccessibleDescription = Nothing
        Me.Label_DK2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK2, "Label_DK2")
        Me.Label_DK2.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK2.Name = "Label_DK2"
        Me.Label_DK2.StandardBackColor = True
        Me.Label_DK2.StandardFont = True
        Me.Label_DK2.StandardForeColor = True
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
        'cmbGPSTyp
        '
        Me.cmbGPSTyp.AccessibleDescription = Nothing
        Me.cmbGPSTyp.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbGPSTyp, "cmbGPSTyp")
        Me.cmbGPSTyp.BackColor = System.Drawing.Color.Ivory
        Me.cmbGPSTyp.BackgroundImage = Nothing
        Me.cmbGPSTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGPSTyp.ForeColor = System.Drawing.Color.Navy
        Me.cmbGPSTyp.FormattingEnabled = True
        Me.cmbGPSTyp.Name = "cmbGPSTyp"
        '
        'btnSuchePort
        '
        Me.btnSuchePort.AccessibleDescription = Nothing
        Me.btnSuchePort.AccessibleName = Nothing
        Me.btnSuchePort.AlwaysDisabled = False
        resources.ApplyResources(Me.btnSuchePort, "btnSuchePort")
        Me.btnSuchePort.BackgroundImage = Nothing
        Me.btnSuchePort.BorderColor = System.Drawing.Color.LightGray
        Me.btnSuchePort.CheckButton = False
        Me.btnSuchePort.Checked = False
        Me.btnSuchePort.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSuchePort.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSuchePort.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSuchePort.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnSuchePort.CornerRoundness = 100
        Me.btnSuchePort.ForeColor = System.Drawing.Color.Navy
        Me.btnSuchePort.IlluminationAngle = 85
        Me.btnSuchePort.Image = Nothing
        Me.btnSuchePort.ImageChecked = Nothing
        Me.btnSuchePort.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSuchePort.InverseColors = False
        Me.btnSuchePort.MenuElement = False
        Me.btnSuchePort.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnSuchePort.Name = "btnSuchePort"
        Me.btnSuchePort.Opacity = 100
        Me.btnSuchePort.OpacityOnChecked = 100
        Me.btnSuchePort.OpacityOnMouseMove = 100
        Me.btnSuchePort.PressButton = False
        Me.btnSuchePort.PressButtonDelayFirstEvent = True
        Me.btnSuchePort.PressButtonIntervall = 100
        Me.btnSuchePort.RadioButton = False
        Me.btnSuchePort.RadioButtonKennung = ""
        Me.btnSuchePort.StandardBlendMode = True
        Me.btnSuchePort.StandardBorderSize = True
        Me.btnSuchePort.StandardBorderWidth3D = True
        Me.btnSuchePort.StandardCornerRoundness = True
        Me.btnSuchePort.StandardForeColor = True
        Me.btnSuchePort.StandardHeight = False
        Me.btnSuchePort.StandardIlluminationAngle = True
        Me.btnSuchePort.StandardWidth = False
        Me.btnSuchePort.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnSuchePort.UseVisualStyleBackColor = True
        '
        'panSenden
        '
        Me.panSenden.AccessibleDescription = Nothing
        Me.panSenden.AccessibleName = Nothing
        resources.ApplyResources(Me.panSenden, "panSenden")
        Me.panSenden.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panSenden.BackgroundImage = Nothing
        Me.panSenden.BorderColor = System.Drawing.Color.Navy
        Me.panSenden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSenden.BorderWidth = 2
        Me.panSenden.Controls.Add(Me.rbSenden_Autopilot)
        Me.panSenden.Controls.Add(Me.rbSenden_Immer)
        Me.panSenden.Controls.Add(Me.chkSenden_RMC)
        Me.panSenden.Controls.Add(Me.chkSenden_RMB)
        Me.panSenden.Controls.Add(Me.chkSenden_BWC)
        Me.panSenden.Controls.Add(Me.chkSenden_MWV)
        Me.panSenden.Controls.Add(Me.lblNMEASenden)
        Me.panSenden.Controls.Add(Me.chkSenden_XTE)
        Me.panSenden.ForeColor = System.Drawing.Color.Navy
        Me.panSenden.Image = Nothing
        Me.panSenden.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panSenden.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panSenden.Name = "panSenden"
        Me.panSenden.Typ = BelneNix.Panel_DK.enumTyp.panNone
        '
        'rbSenden_Autopilot
        '
        Me.rbSenden_Autopilot.AccessibleDescription = Nothing
        Me.rbSenden_Autopilot.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSenden_Autopilot, "rbSenden_Autopilot")
        Me.rbSenden_Autopilot.BackColor = System.Drawing.Color.Transparent
        Me.rbSenden_Autopilot.BackgroundImage = Nothing
        Me.rbSenden_Autopilot.ForeColor = System.Drawing.Color.Navy
        Me.rbSenden_Autopilot.Name = "rbSenden_Autopilot"
        Me.rbSenden_Autopilot.TabStop = True
        Me.rbSenden_Autopilot.UseVisualStyleBackColor = False
        '
        'rbSenden_Immer
        '
        Me.rbSenden_Immer.AccessibleDescription = Nothing
        Me.rbSenden_Immer.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSenden_Immer, "rbSenden_Immer")
        Me.rbSenden_Immer.BackColor = System.Drawing.Color.Transparent
        Me.rbSenden_Immer.BackgroundImage = Nothing
        Me.rbSenden_Immer.ForeColor = System.Drawing.Color.Navy
        Me.rbSenden_Immer.Name = "rbSenden_Immer"
        Me.rbSenden_Immer.TabStop = True
        Me.rbSenden_Immer.UseVisualStyleBackColor = False
        '
        'chkSenden_RMC
        '
        Me.chkSenden_RMC.AccessibleDescription = Nothing
        Me.chkSenden_RMC.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSenden_RMC, "chkSenden_RMC")
        Me.chkSenden_RMC.BackColor = System.Drawing.Color.Transparent
        Me.chkSenden_RMC.BackgroundImage = Nothing
        Me.chkSenden_RMC.ForeColor = System.Drawing.Color.Navy
        Me.chkSenden_RMC.Name = "chkSenden_RMC"
        Me.chkSenden_RMC.UseVisualStyleBackColor = False
        '
        'chkSenden_RMB
        '
        Me.chkSenden_RMB.AccessibleDescription = Nothing
        Me.chkSenden_RMB.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSenden_RMB, "chkSenden_RMB")
        Me.chkSenden_RMB.BackColor = System.Drawing.Color.Transparent
        Me.chkSenden_RMB.BackgroundImage = Nothing
        Me.chkSenden_RMB.ForeColor = System.Drawing.Color.Navy
        Me.chkSenden_RMB.Name = "chkSenden_RMB"
        Me.chkSenden_RMB.UseVisualStyleBackColor = False
        '
        'chkSenden_BWC
        '
        Me.chkSenden_BWC.AccessibleDescription = Nothing
        Me.chkSenden_BWC.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSenden_BWC, "chkSenden_BWC")
        Me.chkSenden_BWC.BackColor = System.Drawing.Color.Transparent
        Me.chkSenden_BWC.BackgroundImage = Nothing
        Me.chkSenden_BWC.ForeColor = System.Drawing.Color.Navy
        Me.chkSenden_BWC.Name = "chkSenden_BWC"
        Me.chkSenden_BWC.UseVisualStyleBackColor = False
        '
        'chkSenden_MWV
        '
        Me.chkSenden_MWV.AccessibleDescription = Nothing
        Me.chkSenden_MWV.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSenden_MWV, "chkSenden_MWV")
        Me.chkSenden_MWV.BackColor = System.Drawing.Color.Transparent
        Me.chkSenden_MWV.BackgroundImage = Nothing
        Me.chkSenden_MWV.ForeColor = System.Drawing.Color.Navy
        Me.chkSenden_MWV.Name = "chkSenden_MWV"
        Me.chkSenden_MWV.UseVisualStyleBackColor = False
        '
        'lblNMEASenden
        '
        Me.lblNMEASenden.AccessibleDescription = Nothing
        Me.lblNMEASenden.AccessibleName = Nothing
        resources.ApplyResources(Me.lblNMEASenden, "lblNMEASenden")
        Me.lblNMEASenden.BackColor = System.Drawing.Color.Transparent
        Me.lblNMEASenden.ForeColor = System.Drawing.Color.Navy
        Me.lblNMEASenden.Name = "lblNMEASenden"
        Me.lblNMEASenden.StandardBackColor = True
        Me.lblNMEASenden.StandardFont = True
        Me.lblNMEASenden.StandardForeColor = True
        '
        'chkSenden_XTE
        '
        Me.chkSenden_XTE.AccessibleDescription = Nothing
        Me.chkSenden_XTE.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSenden_XTE, "chkSenden_XTE")
        Me.chkSenden_XTE.BackColor = System.Drawing.Color.Transparent
        Me.chkSenden_XTE.BackgroundImage = Nothing
        Me.chkSenden_XTE.ForeColor = System.Drawing.Color.Navy
        Me.chkSenden_XTE.Name = "chkSenden_XTE"
        Me.chkSenden_XTE.UseVisualStyleBackColor = False
        '
        'Label_DK4
        '
        Me.Label_DK4.AccessibleDescription = Nothing
        Me.Label_DK4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK4, "Label_DK4")
        Me.Label_DK4.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK4.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK4.Name = "Label_DK4"
        Me.Label_DK4.StandardBackColor = True
        Me.Label_DK4.StandardFont = True
        Me.Label_DK4.StandardForeColor = True
        '
        'Label_DK5
        '
        Me.Label_DK5.AccessibleDescription = Nothing
        Me.Label_DK5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK5, "Label_DK5")
        Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK5.Name = "Label_DK5"
        Me.Label_DK5.StandardBackColor = True
        Me.Label_DK5.StandardFont = True
        Me.Label_DK5.StandardForeColor = True
        '
        'cmbPortAIS
        '
        Me.cmbPortAIS.AccessibleDescription = Nothing
        Me.cmbPortAIS.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbPortAIS, "cmbPortAIS")
        Me.cmbPortAIS.BackColor = System.Drawing.Color.Ivory
        Me.cmbPortAIS.BackgroundImage = Nothing
        Me.cmbPortAIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortAIS.ForeColor = System.Drawing.Color.Navy
        Me.cmbPortAIS.FormattingEnabled = True
        Me.cmbPortAIS.Name = "cmbPortAIS"
        '
        'cmbBaudrateAIS
        '
        Me.cmbBaudrateAIS.AccessibleDescription = Nothing
        Me.cmbBaudrateAIS.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBaudrateAIS, "cmbBaudrateAIS")
        Me.cmbBaudrateAIS.BackColor = System.Drawing.Color.Ivory
        Me.cmbBaudrateAIS.BackgroundImage = Nothing
        Me.cmbBaudrateAIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudrateAIS.ForeColor = System.Drawing.Color.Navy
        Me.cmbBaudrateAIS.FormattingEnabled = True
        Me.cmbBaudrateAIS.Name = "cmbBaudrateAIS"
        '
        'panAutopilot
        '
        Me.panAutopilot.AccessibleDescription = Nothing
        Me.panAutopilot.AccessibleName = Nothing
        resources.ApplyResources(Me.panAutopilot, "panAutopilot")
        Me.panAutopilot.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panAutopilot.BackgroundImage = Nothing
        Me.panAutopilot.BorderColor = System.Drawing.Color.Navy
        Me.panAutopilot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAutopilot.BorderWidth = 2
        Me.panAutopilot.Controls.Add(Me.panAP_Senden)
        Me.panAutopilot.Controls.Add(Me.rbAP_nein)
        Me.panAutopilot.Controls.Add(Me.rbAP_ja)
        Me.panAutopilot.Controls.Add(Me.Label_DK6)
        Me.panAutopilot.ForeColor = System.Drawing.Color.Navy
        Me.panAutopilot.Image = Nothing
        Me.panAutopilot.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panAutopilot.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panAutopilot.Name = "panAutopilot"
        Me.panAutopilot.Typ = BelneNix.Panel_DK.enumTyp.panNone
        '
        'panAP_Senden
        '
        Me.panAP_Senden.AccessibleDescription = Nothing
        Me.panAP_Senden.AccessibleName = Nothing
        resources.ApplyResources(Me.panAP_Senden, "panAP_Senden")
        Me.panAP_Senden.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panAP_Senden.BackgroundImage = Nothing
        Me.panAP_Senden.BorderColor = System.Drawing.Color.Navy
        Me.panAP_Senden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAP_Senden.BorderWidth = 2
        Me.panAP_Senden.Controls.Add(Me.rbSenden_Sonstige)
        Me.panAP_Senden.Controls.Add(Me.rbSenden_APB)
        Me.panAP_Senden.Controls.Add(Me.rbSenden_APA)
        Me.panAP_Senden.ForeColor = System.Drawing.Color.Navy
        Me.panAP_Senden.Image = Nothing
        Me.panAP_Senden.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panAP_Senden.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panAP_Senden.Name = "panAP_Senden"
        Me.panAP_Senden.Typ = BelneNix.Panel_DK.enumTyp.panNone
        '
        'rbSenden_Sonstige
        '
        Me.rbSenden_Sonstige.AccessibleDescription = Nothing
        Me.rbSenden_Sonstige.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSenden_Sonstige, "rbSenden_Sonstige")
        Me.rbSenden_Sonstige.BackColor = System.Drawing.Color.Transparent
        Me.rbSenden_Sonstige.BackgroundImage = Nothing
        Me.rbSenden_Sonstige.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSenden_Sonstige.ForeColor = System.Drawing.Color.Navy
        Me.rbSenden_Sonstige.Name = "rbSenden_Sonstige"
        Me.rbSenden_Sonstige.TabStop = True
        Me.rbSenden_Sonstige.UseVisualStyleBackColor = False
        '
        'rbSenden_APB
        '
        Me.rbSenden_APB.AccessibleDescription = Nothing
        Me.rbSenden_APB.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSenden_APB, "rbSenden_APB")
        Me.rbSenden_APB.BackColor = System.Drawing.Color.Transparent
        Me.rbSenden_APB.BackgroundImage = Nothing
        Me.rbSenden_APB.ForeColor = System.Drawing.Color.Navy
        Me.rbSenden_APB.Name = "rbSenden_APB"
        Me.rbSenden_APB.TabStop = True
        Me.rbSenden_APB.UseVisualStyleBackColor = False
        '
        'rbSenden_APA
        '
        Me.rbSenden_APA.AccessibleDescription = Nothing
        Me.rbSenden_APA.AccessibleName = Nothing
        resources.ApplyResources(Me.rbSenden_APA, "rbSenden_APA")
        Me.rbSenden_APA.BackColor = System.Drawing.Color.Transparent
        Me.rbSenden_APA.BackgroundImage = Nothing
        Me.rbSenden_APA.ForeColor = System.Drawing.Color.Navy
        Me.rbSenden_APA.Name = "rbSenden_APA"
        Me.rbSenden_APA.TabStop = True
        Me.rbSenden_APA.UseVisualStyleBackColor = False
        '
        'rbAP_nein
        '
        Me.rbAP_nein.AccessibleDescription = Nothing
        Me.rbAP_nein.AccessibleName = Nothing
        resources.ApplyResources(Me.rbAP_nein, "rbAP_nein")
        Me.rbAP_nein.BackColor = System.Drawing.Color.Transparent
        Me.rbAP_nein.BackgroundImage = Nothing
        Me.rbAP_nein.ForeColor = System.Drawing.Color.Navy
        Me.rbAP_nein.Name = "rbAP_nein"
        Me.rbAP_nein.TabStop = True
        Me.rbAP_nein.UseVisualStyleBackColor = False
        '
        'rbAP_ja
        '
        Me.rbAP_ja.AccessibleDescription = Nothing
        Me.rbAP_ja.AccessibleName = Nothing
        resources.ApplyResources(Me.rbAP_ja, "rbAP_ja")
        Me.rbAP_ja.BackColor = System.Drawing.Color.Transparent
        Me.rbAP_ja.BackgroundImage = Nothing
        Me.rbAP_ja.ForeColor = System.Drawing.Color.Navy
        Me.rbAP_ja.Name = "rbAP_ja"
        Me.rbAP_ja.TabStop = True
        Me.rbAP_ja.UseVisualStyleBackColor = False
        '
        'Label_DK6
        '
        Me.Label_DK6.AccessibleDescription = Nothing
        Me.Label_DK6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = True
        Me.Label_DK6.StandardFont = True
        Me.Label_DK6.StandardForeColor = True
        '
        'frmEinstellungen
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.panSenden)
        Me.Controls.Add(Me.panAutopilot)
        Me.Controls.Add(Me.cmbPortAIS)
        Me.Controls.Add(Me.cmbBaudrateAIS)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label_DK5)
        Me.Controls.Add(Me.Label_DK4)
        Me.Controls.Add(Me.btnSuchePort)
        Me.Controls.Add(Me.Label_DK3)
        Me.Controls.Add(Me.cmbGPSTyp)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.Label_DK1)
        Me.Controls.Add(Me.cmbBaudrate)
        Me.Controls.Add(Me.Label_DK2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEinstellungen"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.Label_DK2, 0)
        Me.Controls.SetChildIndex(Me.cmbBaudrate, 0)
        Me.Controls.SetChildIndex(Me.Label_DK1, 0)
        Me.Controls.SetChildIndex(Me.cmbPort, 0)
        Me.Controls.SetChildIndex(Me.cmbGPSTyp, 0)
        Me.Controls.SetChildIndex(Me.Label_DK3, 0)
        Me.Controls.SetChildIndex(Me.btnSuchePort, 0)
        Me.Controls.SetChildIndex(Me.Label_DK4, 0)
        Me.Controls.SetChildIndex(Me.Label_DK5, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.cmbBaudrateAIS, 0)
        Me.Controls.SetChildIndex(Me.cmbPortAIS, 0)
        Me.Controls.SetChildIndex(Me.panAutopilot, 0)
        Me.Controls.SetChildIndex(Me.panSenden, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.panSenden.ResumeLayout(False)
        Me.panSenden.PerformLayout()
        Me.panAutopilot.ResumeLayout(False)
        Me.panAutopilot.PerformLayout()
        Me.panAP_Senden.ResumeLayout(False)
        Me.panAP_Senden.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents cmbPort As BelneNix.ComboBox_DK
    Friend WithEvents cmbBaudrate As BelneNix.ComboBox_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents cmbGPSTyp As BelneNix.ComboBox_DK
    Friend WithEvents btnSuchePort As BelneNix.StandardButton_dk
    Friend WithEvents panSenden As BelneNix.Panel_DK
    Friend WithEvents chkSenden_XTE As BelneNix.CheckBox_DK
    Friend WithEvents lblNMEASenden As BelneNix.Label_DK
    Friend WithEvents chkSenden_BWC As BelneNix.CheckBox_DK
    Friend WithEvents chkSenden_MWV As BelneNix.CheckBox_DK
    Friend WithEvents chkSenden_RMC As BelneNix.CheckBox_DK
    Friend WithEvents chkSenden_RMB As BelneNix.CheckBox_DK
    Friend WithEvents rbSenden_Autopilot As BelneNix.RadioButton_DK
    Friend WithEvents rbSenden_Immer As BelneNix.RadioButton_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents cmbPortAIS As BelneNix.ComboBox_DK
    Friend WithEvents cmbBaudrateAIS As BelneNix.ComboBox_DK
    Friend WithEvents panAutopilot As BelneNix.Panel_DK
    Friend WithEvents rbAP_ja As BelneNix.RadioButton_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents rbAP_nein As BelneNix.RadioButton_DK
    Friend WithEvents panAP_Senden As BelneNix.Panel_DK
    Friend WithEvents rbSenden_Sonstige As BelneNix.RadioButton_DK
    Friend WithEvents rbSenden_APB As BelneNix.RadioButton_DK
    Friend WithEvents rbSenden_APA As BelneNix.RadioButton_DK
End Class
