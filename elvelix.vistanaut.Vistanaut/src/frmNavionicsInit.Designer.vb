<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNavionicsInit
#Region "Windows Form Designer generated code "
    Inherits BelneNix.Form_DK

    'Windows Form überschreibt Dispose zum Bereinigen der Komponentenliste.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNavionicsInit))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.cmbDrive = New BelneNix.ComboBox_DK
        Me.lblDrive = New BelneNix.Label_DK
        Me.lblDateien = New BelneNix.Label_DK
        Me.grdCharts = New BelneNix.Grid_DK
        Me.panNavionicsLogo = New BelneNix.Panel_DK
        Me.lblInfo = New BelneNix.Label_DK
        Me.lblKartentyp = New BelneNix.Label_DK
        Me.lblNavVersion = New BelneNix.Label_DK
        Me.tmrInit = New System.Windows.Forms.Timer(Me.components)
        CType(Me.grdCharts, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.cmdAbbruch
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
        Me.btnOK.Typ = BelneNix.StandardButton_dk.enumButtonTyp.cmdOK
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmbDrive
        '
        Me.cmbDrive.AccessibleDescription = Nothing
        Me.cmbDrive.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbDrive, "cmbDrive")
        Me.cmbDrive.BackColor = System.Drawing.Color.Ivory
        Me.cmbDrive.BackgroundImage = Nothing
        Me.cmbDrive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrive.ForeColor = System.Drawing.Color.Navy
        Me.cmbDrive.FormattingEnabled = True
        Me.cmbDrive.Name = "cmbDrive"
        '
        'lblDrive
        '
        Me.lblDrive.AccessibleDescription = Nothing
        Me.lblDrive.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDrive, "lblDrive")
        Me.lblDrive.BackColor = System.Drawing.Color.Transparent
        Me.lblDrive.ForeColor = System.Drawing.Color.Navy
        Me.lblDrive.Name = "lblDrive"
        Me.lblDrive.StandardBackColor = True
        Me.lblDrive.StandardFont = True
        Me.lblDrive.StandardForeColor = True
        '
        'lblDateien
        '
        Me.lblDateien.AccessibleDescription = Nothing
        Me.lblDateien.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDateien, "lblDateien")
        Me.lblDateien.BackColor = System.Drawing.Color.Transparent
        Me.lblDateien.ForeColor = System.Drawing.Color.Navy
        Me.lblDateien.Name = "lblDateien"
        Me.lblDateien.StandardBackColor = True
        Me.lblDateien.StandardFont = True
        Me.lblDateien.StandardForeColor = True
        '
        'grdCharts
        '
        Me.grdCharts.AccessibleDescription = Nothing
        Me.grdCharts.AccessibleName = Nothing
        Me.grdCharts.AllowEditing = False
        resources.ApplyResources(Me.grdCharts, "grdCharts")
        Me.grdCharts.BackColor = System.Drawing.Color.Ivory
        Me.grdCharts.BackgroundImage = Nothing
        Me.grdCharts.ExtendLastCol = True
        Me.grdCharts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.grdCharts.ForeColor = System.Drawing.Color.Navy
        Me.grdCharts.Name = "grdCharts"
        Me.grdCharts.Rows.DefaultSize = 23
        Me.grdCharts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdCharts.StyleInfo = resources.GetString("grdCharts.StyleInfo")
        '
        'panNavionicsLogo
        '
        Me.panNavionicsLogo.AccessibleDescription = Nothing
        Me.panNavionicsLogo.AccessibleName = Nothing
        resources.ApplyResources(Me.panNavionicsLogo, "panNavionicsLogo")
        Me.panNavionicsLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panNavionicsLogo.BackgroundImage = Nothing
        Me.panNavionicsLogo.BorderColor = System.Drawing.Color.Navy
        Me.panNavionicsLogo.BorderWidth = 2
        Me.panNavionicsLogo.ForeColor = System.Drawing.Color.Navy
        Me.panNavionicsLogo.Image = My.Resources.Resources.navlogo
        Me.panNavionicsLogo.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.panNavionicsLogo.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panNavionicsLogo.Name = "panNavionicsLogo"
        Me.panNavionicsLogo.Typ = BelneNix.Panel_DK.enumTyp.trnsp
        '
        'lblInfo
        '
        Me.lblInfo.AccessibleDescription = Nothing
        Me.lblInfo.AccessibleName = Nothing
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.ForeColor = System.Drawing.Color.Navy
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.StandardBackColor = True
        Me.lblInfo.StandardFont = True
        Me.lblInfo.StandardForeColor = True
        '
        'lblKartentyp
        '
        Me.lblKartentyp.AccessibleDescription = Nothing
        Me.lblKartentyp.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKartentyp, "lblKartentyp")
        Me.lblKartentyp.BackColor = System.Drawing.Color.Transparent
        Me.lblKartentyp.ForeColor = System.Drawing.Color.Navy
        Me.lblKartentyp.Name = "lblKartentyp"
        Me.lblKartentyp.StandardBackColor = True
        Me.lblKartentyp.StandardFont = True
        Me.lblKartentyp.StandardForeColor = True
        '
        'lblNavVersion
        '
        Me.lblNavVersion.AccessibleDescription = Nothing
        Me.lblNavVersion.AccessibleName = Nothing
        resources.ApplyResources(Me.lblNavVersion, "lblNavVersion")
        Me.lblNavVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblNavVersion.ForeColor = System.Drawing.Color.Navy
        Me.lblNavVersion.Name = "lblNavVersion"
        Me.lblNavVersion.StandardBackColor = True
        Me.lblNavVersion.StandardFont = True
        Me.lblNavVersion.StandardForeColor = True
        '
        'tmrInit
        '
        '
        'frmNavionicsInit
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.lblDateien)
        Me.Controls.Add(Me.lblKartentyp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNavVersion)
        Me.Controls.Add(Me.panNavionicsLogo)
        Me.Controls.Add(Me.grdCharts)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDrive)
        Me.Controls.Add(Me.cmbDrive)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNavionicsInit"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.cmbDrive, 0)
        Me.Controls.SetChildIndex(Me.lblDrive, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.lblInfo, 0)
        Me.Controls.SetChildIndex(Me.grdCharts, 0)
        Me.Controls.SetChildIndex(Me.panNavionicsLogo, 0)
        Me.Controls.SetChildIndex(Me.lblNavVersion, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.lblKartentyp, 0)
        Me.Controls.SetChildIndex(Me.lblDateien, 0)
        CType(Me.grdCharts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents cmbDrive As BelneNix.ComboBox_DK
    Friend WithEvents lblDrive As BelneNix.Label_DK
    Friend WithEvents lblDateien As BelneNix.Label_DK
    Friend WithEvents grdCharts As BelneNix.Grid_DK
    Friend WithEvents panNavionicsLogo As BelneNix.Panel_DK
    Friend WithEvents lblInfo As BelneNix.Label_DK
    Friend WithEvents lblKartentyp As BelneNix.Label_DK
    Friend WithEvents lblNavVersion As BelneNix.Label_DK
    Friend WithEvents tmrInit As System.Windows.Forms.Timer
#End Region
End Class
