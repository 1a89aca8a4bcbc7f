<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucKurspilot_NavData
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucKurspilot_NavData))
        Me.panAllgemein = New BelneNix.PanelMenu_DK
        Me.lblDatum = New BelneNix.Label_DK
        Me.lblUhrzeit = New BelneNix.Label_DK
        Me.lblGPSStatus = New BelneNix.Label_DK
        Me.panPlanort = New BelneNix.PanelMenu_DK
        Me.lblLaengePlan_WE = New BelneNix.Label_DK
        Me.lblBreitePlan_NS = New BelneNix.Label_DK
        Me.PanelMenu_DK2 = New BelneNix.PanelMenu_DK
        Me.lblLaengePlan = New BelneNix.Label_DK
        Me.lblBreitePlan = New BelneNix.Label_DK
        Me.panNavData = New BelneNix.PanelMenu_DK
        Me.PanelMenu_DK3 = New BelneNix.PanelMenu_DK
        Me.lblBreiteGPS_NS = New BelneNix.Label_DK
        Me.Label_DK16 = New BelneNix.Label_DK
        Me.Label_DK15 = New BelneNix.Label_DK
        Me.lblVueg = New BelneNix.Label_DK
        Me.lblKueG = New BelneNix.Label_DK
        Me.lblLaengeGPS = New BelneNix.Label_DK
        Me.lblBreiteGPS = New BelneNix.Label_DK
        Me.lblLaengeGPS_WE = New BelneNix.Label_DK
        Me.panAllgemein.SuspendLayout()
        Me.panPlanort.SuspendLayout()
        Me.panNavData.SuspendLayout()
        Me.SuspendLayout()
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
        Me.panAllgemein.Typ = BelneNix.PanelMenu_DK.enumTyp.Standard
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
        'panPlanort
        '
        Me.panPlanort.AccessibleDescription = Nothing
        Me.panPlanort.AccessibleName = Nothing
        resources.ApplyResources(Me.panPlanort, "panPlanort")
        Me.panPlanort.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panPlanort.BackgroundImage = Nothing
        Me.panPlanort.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panPlanort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPlanort.BorderWidth = 3
        Me.panPlanort.Controls.Add(Me.lblLaengePlan_WE)
        Me.panPlanort.Controls.Add(Me.lblBreitePlan_NS)
        Me.panPlanort.Controls.Add(Me.PanelMenu_DK2)
        Me.panPlanort.Controls.Add(Me.lblLaengePlan)
        Me.panPlanort.Controls.Add(Me.lblBreitePlan)
        Me.panPlanort.Font = Nothing
        Me.panPlanort.Image = Nothing
        Me.panPlanort.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPlanort.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPlanort.Name = "panPlanort"
        Me.panPlanort.Typ = BelneNix.PanelMenu_DK.enumTyp.Standard
        '
        'lblLaengePlan_WE
        '
        Me.lblLaengePlan_WE.AccessibleDescription = Nothing
        Me.lblLaengePlan_WE.AccessibleName = Nothing
        Me.lblLaengePlan_WE.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblLaengePlan_WE, "lblLaengePlan_WE")
        Me.lblLaengePlan_WE.BackColor = System.Drawing.Color.Transparent
        Me.lblLaengePlan_WE.ForeColor = System.Drawing.Color.Navy
        Me.lblLaengePlan_WE.Name = "lblLaengePlan_WE"
        Me.lblLaengePlan_WE.StandardBackColor = True
        Me.lblLaengePlan_WE.StandardFont = True
        Me.lblLaengePlan_WE.StandardForeColor = True
        '
        'lblBreitePlan_NS
        '
        Me.lblBreitePlan_NS.AccessibleDescription = Nothing
        Me.lblBreitePlan_NS.AccessibleName = Nothing
        Me.lblBreitePlan_NS.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblBreitePlan_NS, "lblBreitePlan_NS")
        Me.lblBreitePlan_NS.BackColor = System.Drawing.Color.Transparent
        Me.lblBreitePlan_NS.ForeColor = System.Drawing.Color.Navy
        Me.lblBreitePlan_NS.Name = "lblBreitePlan_NS"
        Me.lblBreitePlan_NS.StandardBackColor = True
        Me.lblBreitePlan_NS.StandardFont = True
        Me.lblBreitePlan_NS.StandardForeColor = True
        '
        'PanelMenu_DK2
        '
        Me.PanelMenu_DK2.AccessibleDescription = Nothing
        Me.PanelMenu_DK2.AccessibleName = Nothing
        resources.ApplyResources(Me.PanelMenu_DK2, "PanelMenu_DK2")
        Me.PanelMenu_DK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.PanelMenu_DK2.BackgroundImage = Nothing
        Me.PanelMenu_DK2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.PanelMenu_DK2.BorderWidth = 3
        Me.PanelMenu_DK2.Font = Nothing
        Me.PanelMenu_DK2.Image = My.Resources.Resources.Planort_Picto
        Me.PanelMenu_DK2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.PanelMenu_DK2.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PanelMenu_DK2.Name = "PanelMenu_DK2"
        Me.PanelMenu_DK2.Typ = BelneNix.PanelMenu_DK.enumTyp.Standard
        '
        'lblLaengePlan
        '
        Me.lblLaengePlan.AccessibleDescription = Nothing
        Me.lblLaengePlan.AccessibleName = Nothing
        Me.lblLaengePlan.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblLaengePlan, "lblLaengePlan")
        Me.lblLaengePlan.BackColor = System.Drawing.Color.Transparent
        Me.lblLaengePlan.ForeColor = System.Drawing.Color.Navy
        Me.lblLaengePlan.Name = "lblLaengePlan"
        Me.lblLaengePlan.StandardBackColor = True
        Me.lblLaengePlan.StandardFont = True
        Me.lblLaengePlan.StandardForeColor = True
        '
        'lblBreitePlan
        '
        Me.lblBreitePlan.AccessibleDescription = Nothing
        Me.lblBreitePlan.AccessibleName = Nothing
        Me.lblBreitePlan.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.lblBreitePlan, "lblBreitePlan")
        Me.lblBreitePlan.BackColor = System.Drawing.Color.Transparent
        Me.lblBreitePlan.ForeColor = System.Drawing.Color.Navy
        Me.lblBreitePlan.Name = "lblBreitePlan"
        Me.lblBreitePlan.StandardBackColor = True
        Me.lblBreitePlan.StandardFont = True
        Me.lblBreitePlan.StandardForeColor = True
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
        Me.panNavData.Controls.Add(Me.PanelMenu_DK3)
        Me.panNavData.Controls.Add(Me.lblBreiteGPS_NS)
        Me.panNavData.Controls.Add(Me.Label_DK16)
        Me.panNavData.Controls.Add(Me.Label_DK15)
        Me.panNavData.Controls.Add(Me.lblVueg)
        Me.panNavData.Controls.Add(Me.lblKueG)
        Me.panNavData.Controls.Add(Me.lblLaengeGPS)
        Me.panNavData.Controls.Add(Me.lblBreiteGPS)
        Me.panNavData.Controls.Add(Me.lblLaengeGPS_WE)
        Me.panNavData.Font = Nothing
        Me.panNavData.Image = Nothing
        Me.panNavData.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panNavData.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panNavData.Name = "panNavData"
        Me.panNavData.Typ = BelneNix.PanelMenu_DK.enumTyp.Standard
        '
        'PanelMenu_DK3
        '
        Me.PanelMenu_DK3.AccessibleDescription = Nothing
        Me.PanelMenu_DK3.AccessibleName = Nothing
        resources.ApplyResources(Me.PanelMenu_DK3, "PanelMenu_DK3")
        Me.PanelMenu_DK3.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.PanelMenu_DK3.BackgroundImage = Nothing
        Me.PanelMenu_DK3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.PanelMenu_DK3.BorderWidth = 3
        Me.PanelMenu_DK3.Font = Nothing
        Me.PanelMenu_DK3.Image = My.Resources.Resources.GPS_Picto
        Me.PanelMenu_DK3.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.PanelMenu_DK3.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PanelMenu_DK3.Name = "PanelMenu_DK3"
        Me.PanelMenu_DK3.Typ = BelneNix.PanelMenu_DK.enumTyp.Standard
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
        'ucKurspilot_NavData
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.panAllgemein)
        Me.Controls.Add(Me.panPlanort)
        Me.Controls.Add(Me.panNavData)
        Me.Font = Nothing
        Me.Name = "ucKurspilot_NavData"
        Me.panAllgemein.ResumeLayout(False)
        Me.panPlanort.ResumeLayout(False)
        Me.panNavData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panAllgemein As BelneNix.PanelMenu_DK
    Friend WithEvents lblDatum As BelneNix.Label_DK
    Friend WithEvents lblUhrzeit As BelneNix.Label_DK
    Friend WithEvents lblGPSStatus As BelneNix.Label_DK
    Friend WithEvents panNavData As BelneNix.PanelMenu_DK
    Friend WithEvents Label_DK15 As BelneNix.Label_DK
    Friend WithEvents Label_DK16 As BelneNix.Label_DK
    Friend WithEvents lblBreiteGPS As BelneNix.Label_DK
    Friend WithEvents lblLaengeGPS As BelneNix.Label_DK
    Friend WithEvents lblVueg As BelneNix.Label_DK
    Friend WithEvents lblKueG As BelneNix.Label_DK
    Friend WithEvents panPlanort As BelneNix.PanelMenu_DK
    Friend WithEvents lblLaengePlan As BelneNix.Label_DK
    Friend WithEvents lblBreitePlan As BelneNix.Label_DK
    Friend WithEvents PanelMenu_DK2 As BelneNix.PanelMenu_DK
    Friend WithEvents PanelMenu_DK3 As BelneNix.PanelMenu_DK
    Friend WithEvents lblLaengeGPS_WE As BelneNix.Label_DK
    Friend WithEvents lblBreiteGPS_NS As BelneNix.Label_DK
    Friend WithEvents lblBreitePlan_NS As BelneNix.Label_DK
    Friend WithEvents lblLaengePlan_WE As BelneNix.Label_DK

End Class
