<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmzonen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarmzonen))
        Me.btnCancel = New BelneNix.StandardButton_dk()
        Me.btnDelete = New BelneNix.StandardButton_dk()
        Me.panPunkte = New BelneNix.Panel_DK()
        Me.lblTitelPunkte = New BelneNix.Label_DK()
        Me.grdPunkte = New BelneNix.Grid_DK()
        Me.btnSave = New BelneNix.StandardButton_dk()
        Me.btnKarte = New BelneNix.StandardButton_dk()
        Me.lblTitelName = New BelneNix.Label_DK()
        Me.txtName = New BelneNix.TextBox_DK()
        Me.btnLoad = New BelneNix.StandardButton_dk()
        Me.panName = New BelneNix.Panel_DK()
        Me.panPunkte.SuspendLayout()
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panName.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnCancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.BorderColor = System.Drawing.Color.LightGray
        Me.btnDelete.CheckButton = False
        Me.btnDelete.Checked = False
        Me.btnDelete.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDelete.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDelete.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDelete.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDelete.CornerRoundness = 100
        Me.btnDelete.ForeColor = System.Drawing.Color.Navy
        Me.btnDelete.IlluminationAngle = 85
        Me.btnDelete.ImageChecked = Nothing
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDelete.InverseColors = False
        Me.btnDelete.MenuElement = False
        Me.btnDelete.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Opacity = 100
        Me.btnDelete.OpacityOnChecked = 100
        Me.btnDelete.OpacityOnMouseMove = 100
        Me.btnDelete.PressButton = False
        Me.btnDelete.PressButtonDelayFirstEvent = True
        Me.btnDelete.PressButtonIntervall = 100
        Me.btnDelete.RadioButton = False
        Me.btnDelete.RadioButtonKennung = ""
        Me.btnDelete.StandardBlendMode = True
        Me.btnDelete.StandardBorderSize = True
        Me.btnDelete.StandardBorderWidth3D = True
        Me.btnDelete.StandardCornerRoundness = True
        Me.btnDelete.StandardForeColor = True
        Me.btnDelete.StandardHeight = True
        Me.btnDelete.StandardIlluminationAngle = True
        Me.btnDelete.StandardWidth = True
        Me.btnDelete.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnDelete
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'panPunkte
        '
        resources.ApplyResources(Me.panPunkte, "panPunkte")
        Me.panPunkte.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPunkte.BorderColor = System.Drawing.Color.Navy
        Me.panPunkte.BorderWidth = 2
        Me.panPunkte.Controls.Add(Me.lblTitelPunkte)
        Me.panPunkte.Controls.Add(Me.grdPunkte)
        Me.panPunkte.ForeColor = System.Drawing.Color.Navy
        Me.panPunkte.Image = Nothing
        Me.panPunkte.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPunkte.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPunkte.Name = "panPunkte"
        Me.panPunkte.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'lblTitelPunkte
        '
        resources.ApplyResources(Me.lblTitelPunkte, "lblTitelPunkte")
        Me.lblTitelPunkte.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelPunkte.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelPunkte.Name = "lblTitelPunkte"
        Me.lblTitelPunkte.StandardBackColor = True
        Me.lblTitelPunkte.StandardFont = True
        Me.lblTitelPunkte.StandardForeColor = True
        '
        'grdPunkte
        '
        Me.grdPunkte.AllowEditing = False
        resources.ApplyResources(Me.grdPunkte, "grdPunkte")
        Me.grdPunkte.BackColor = System.Drawing.Color.Ivory
        Me.grdPunkte.ForeColor = System.Drawing.Color.Navy
        Me.grdPunkte.Name = "grdPunkte"
        Me.grdPunkte.Rows.DefaultSize = 23
        Me.grdPunkte.StyleInfo = resources.GetString("grdPunkte.StyleInfo")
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnOk
        Me.btnSave.UseVisualStyleBackColor = True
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
        Me.btnKarte.Image = My.Resources.Resources.PositionAlsRef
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
        Me.btnKarte.StandardHeight = True
        Me.btnKarte.StandardIlluminationAngle = True
        Me.btnKarte.StandardWidth = True
        Me.btnKarte.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnInfo
        Me.btnKarte.UseVisualStyleBackColor = True
        '
        'lblTitelName
        '
        resources.ApplyResources(Me.lblTitelName, "lblTitelName")
        Me.lblTitelName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitelName.ForeColor = System.Drawing.Color.Navy
        Me.lblTitelName.Name = "lblTitelName"
        Me.lblTitelName.StandardBackColor = True
        Me.lblTitelName.StandardFont = True
        Me.lblTitelName.StandardForeColor = True
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.BackColor = System.Drawing.Color.Ivory
        Me.txtName.ForeColor = System.Drawing.Color.Navy
        Me.txtName.Name = "txtName"
        '
        'btnLoad
        '
        Me.btnLoad.AlwaysDisabled = False
        resources.ApplyResources(Me.btnLoad, "btnLoad")
        Me.btnLoad.BorderColor = System.Drawing.Color.LightGray
        Me.btnLoad.CheckButton = False
        Me.btnLoad.Checked = False
        Me.btnLoad.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnLoad.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLoad.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLoad.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnLoad.CornerRoundness = 100
        Me.btnLoad.ForeColor = System.Drawing.Color.Navy
        Me.btnLoad.IlluminationAngle = 85
        Me.btnLoad.ImageChecked = Nothing
        Me.btnLoad.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnLoad.InverseColors = False
        Me.btnLoad.MenuElement = False
        Me.btnLoad.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Opacity = 100
        Me.btnLoad.OpacityOnChecked = 100
        Me.btnLoad.OpacityOnMouseMove = 100
        Me.btnLoad.PressButton = False
        Me.btnLoad.PressButtonDelayFirstEvent = True
        Me.btnLoad.PressButtonIntervall = 100
        Me.btnLoad.RadioButton = False
        Me.btnLoad.RadioButtonKennung = ""
        Me.btnLoad.StandardBlendMode = True
        Me.btnLoad.StandardBorderSize = True
        Me.btnLoad.StandardBorderWidth3D = True
        Me.btnLoad.StandardCornerRoundness = True
        Me.btnLoad.StandardForeColor = True
        Me.btnLoad.StandardHeight = True
        Me.btnLoad.StandardIlluminationAngle = True
        Me.btnLoad.StandardWidth = True
        Me.btnLoad.Typ = BelneNix.StandardButton_dk.enumButtonTyp.btnSearchGPS
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'panName
        '
        resources.ApplyResources(Me.panName, "panName")
        Me.panName.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panName.BorderColor = System.Drawing.Color.Navy
        Me.panName.BorderWidth = 2
        Me.panName.Controls.Add(Me.lblTitelName)
        Me.panName.Controls.Add(Me.txtName)
        Me.panName.ForeColor = System.Drawing.Color.Navy
        Me.panName.Image = Nothing
        Me.panName.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panName.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panName.Name = "panName"
        Me.panName.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'frmAlarmzonen
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.panName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.panPunkte)
        Me.Controls.Add(Me.btnKarte)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlarmzonen"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.btnKarte, 0)
        Me.Controls.SetChildIndex(Me.panPunkte, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.panName, 0)
        Me.Controls.SetChildIndex(Me.btnLoad, 0)
        Me.panPunkte.ResumeLayout(False)
        Me.panPunkte.PerformLayout()
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panName.ResumeLayout(False)
        Me.panName.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnDelete As BelneNix.StandardButton_dk
    Friend WithEvents panPunkte As BelneNix.Panel_DK
    Friend WithEvents lblTitelPunkte As BelneNix.Label_DK
    Friend WithEvents grdPunkte As BelneNix.Grid_DK
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents btnKarte As BelneNix.StandardButton_dk
    Friend WithEvents lblTitelName As BelneNix.Label_DK
    Friend WithEvents txtName As BelneNix.TextBox_DK
    Friend WithEvents btnLoad As BelneNix.StandardButton_dk
    Friend WithEvents panName As BelneNix.Panel_DK

End Class
