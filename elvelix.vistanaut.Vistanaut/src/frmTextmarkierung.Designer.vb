<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextmarkierung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTextmarkierung))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.panTextEingabe = New BelneNix.Panel_DK
        Me.txtText = New BelneNix.TextBox_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.panPosition = New BelneNix.Panel_DK
        Me.UcPositionInput1 = New elvelix.vistanaut.Vistanaut.ucPositionInput
        Me.btnKarte = New BelneNix.StandardButton_dk
        Me.btnDelete = New BelneNix.StandardButton_dk
        Me.panPunkte = New BelneNix.Panel_DK
        Me.lblTitelPunkte = New BelneNix.Label_DK
        Me.grdPunkte = New BelneNix.Grid_DK
        Me.panTextEingabe.SuspendLayout()
        Me.panPosition.SuspendLayout()
        Me.panPunkte.SuspendLayout()
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enAbbruch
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enOK
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'panTextEingabe
        '
        Me.panTextEingabe.AccessibleDescription = Nothing
        Me.panTextEingabe.AccessibleName = Nothing
        resources.ApplyResources(Me.panTextEingabe, "panTextEingabe")
        Me.panTextEingabe.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTextEingabe.BackgroundImage = Nothing
        Me.panTextEingabe.BorderColor = System.Drawing.Color.Navy
        Me.panTextEingabe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTextEingabe.BorderWidth = 2
        Me.panTextEingabe.Controls.Add(Me.txtText)
        Me.panTextEingabe.Controls.Add(Me.Label_DK4)
        Me.panTextEingabe.ForeColor = System.Drawing.Color.Navy
        Me.panTextEingabe.Image = Nothing
        Me.panTextEingabe.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTextEingabe.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTextEingabe.Name = "panTextEingabe"
        Me.panTextEingabe.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'txtText
        '
        Me.txtText.AccessibleDescription = Nothing
        Me.txtText.AccessibleName = Nothing
        resources.ApplyResources(Me.txtText, "txtText")
        Me.txtText.BackColor = System.Drawing.Color.Ivory
        Me.txtText.BackgroundImage = Nothing
        Me.txtText.ForeColor = System.Drawing.Color.Navy
        Me.txtText.Name = "txtText"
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
        'panPosition
        '
        Me.panPosition.AccessibleDescription = Nothing
        Me.panPosition.AccessibleName = Nothing
        resources.ApplyResources(Me.panPosition, "panPosition")
        Me.panPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPosition.BackgroundImage = Nothing
        Me.panPosition.BorderColor = System.Drawing.Color.Navy
        Me.panPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPosition.BorderWidth = 2
        Me.panPosition.Controls.Add(Me.UcPositionInput1)
        Me.panPosition.ForeColor = System.Drawing.Color.Navy
        Me.panPosition.Image = Nothing
        Me.panPosition.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPosition.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPosition.Name = "panPosition"
        Me.panPosition.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'UcPositionInput1
        '
        Me.UcPositionInput1.AccessibleDescription = Nothing
        Me.UcPositionInput1.AccessibleName = Nothing
        resources.ApplyResources(Me.UcPositionInput1, "UcPositionInput1")
        Me.UcPositionInput1.BackgroundImage = Nothing
        Me.UcPositionInput1.GeoPos = Nothing
        Me.UcPositionInput1.Name = "UcPositionInput1"
        '
        'btnKarte
        '
        Me.btnKarte.AccessibleDescription = Nothing
        Me.btnKarte.AccessibleName = Nothing
        Me.btnKarte.AlwaysDisabled = False
        resources.ApplyResources(Me.btnKarte, "btnKarte")
        Me.btnKarte.BackgroundImage = Nothing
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
        Me.btnKarte.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enShowOnChart
        Me.btnKarte.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = Nothing
        Me.btnDelete.AccessibleName = Nothing
        Me.btnDelete.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.BackgroundImage = Nothing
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
        Me.btnDelete.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enDelete
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'panPunkte
        '
        Me.panPunkte.AccessibleDescription = Nothing
        Me.panPunkte.AccessibleName = Nothing
        resources.ApplyResources(Me.panPunkte, "panPunkte")
        Me.panPunkte.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPunkte.BackgroundImage = Nothing
        Me.panPunkte.BorderColor = System.Drawing.Color.Navy
        Me.panPunkte.BorderWidth = 2
        Me.panPunkte.Controls.Add(Me.lblTitelPunkte)
        Me.panPunkte.Controls.Add(Me.grdPunkte)
        Me.panPunkte.ForeColor = System.Drawing.Color.Navy
        Me.panPunkte.Image = Nothing
        Me.panPunkte.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPunkte.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPunkte.Name = "panPunkte"
        Me.panPunkte.Typ = BelneNix.Panel_DK.enumTyp.enStandard
        '
        'lblTitelPunkte
        '
        Me.lblTitelPunkte.AccessibleDescription = Nothing
        Me.lblTitelPunkte.AccessibleName = Nothing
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
        Me.grdPunkte.AccessibleDescription = Nothing
        Me.grdPunkte.AccessibleName = Nothing
        Me.grdPunkte.AllowEditing = False
        resources.ApplyResources(Me.grdPunkte, "grdPunkte")
        Me.grdPunkte.BackColor = System.Drawing.Color.Ivory
        Me.grdPunkte.BackgroundImage = Nothing
        Me.grdPunkte.ForeColor = System.Drawing.Color.Navy
        Me.grdPunkte.Name = "grdPunkte"
        Me.grdPunkte.Rows.DefaultSize = 23
        Me.grdPunkte.StyleInfo = resources.GetString("grdPunkte.StyleInfo")
        '
        'frmTextmarkierung
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.panPunkte)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.panPosition)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.panTextEingabe)
        Me.Controls.Add(Me.btnKarte)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTextmarkierung"
        Me.NumericalKeyb = True
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnKarte, 0)
        Me.Controls.SetChildIndex(Me.panTextEingabe, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.panPosition, 0)
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.panPunkte, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.panTextEingabe.ResumeLayout(False)
        Me.panTextEingabe.PerformLayout()
        Me.panPosition.ResumeLayout(False)
        Me.panPunkte.ResumeLayout(False)
        Me.panPunkte.PerformLayout()
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents panTextEingabe As BelneNix.Panel_DK
    Friend WithEvents txtText As BelneNix.TextBox_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents panPosition As BelneNix.Panel_DK
    Friend WithEvents UcPositionInput1 As elvelix.vistanaut.Vistanaut.ucPositionInput
    Friend WithEvents btnKarte As BelneNix.StandardButton_dk
    Friend WithEvents btnDelete As BelneNix.StandardButton_dk
    Friend WithEvents panPunkte As BelneNix.Panel_DK
    Friend WithEvents lblTitelPunkte As BelneNix.Label_DK
    Friend WithEvents grdPunkte As BelneNix.Grid_DK
End Class
