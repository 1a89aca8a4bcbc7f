Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPort))
        Me.cmbPort = New BelneNix.ComboBox_DK
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.btnErweiterteEinstellungen = New BelneNix.StandardButton_dk
        Me.SuspendLayout()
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
        Me.btnOK.Typ = BelneNix.StandardButton_dk.enumButtonTyp.OK
        Me.btnOK.UseVisualStyleBackColor = True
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Warning
        Me.btnCancel.UseVisualStyleBackColor = True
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
        'btnErweiterteEinstellungen
        '
        Me.btnErweiterteEinstellungen.AccessibleDescription = Nothing
        Me.btnErweiterteEinstellungen.AccessibleName = Nothing
        Me.btnErweiterteEinstellungen.AlwaysDisabled = False
        resources.ApplyResources(Me.btnErweiterteEinstellungen, "btnErweiterteEinstellungen")
        Me.btnErweiterteEinstellungen.BackgroundImage = Nothing
        Me.btnErweiterteEinstellungen.BorderColor = System.Drawing.Color.LightGray
        Me.btnErweiterteEinstellungen.CheckButton = False
        Me.btnErweiterteEinstellungen.Checked = False
        Me.btnErweiterteEinstellungen.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnErweiterteEinstellungen.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnErweiterteEinstellungen.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnErweiterteEinstellungen.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnErweiterteEinstellungen.CornerRoundness = 100
        Me.btnErweiterteEinstellungen.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnErweiterteEinstellungen.ForeColor = System.Drawing.Color.Navy
        Me.btnErweiterteEinstellungen.IlluminationAngle = 85
        Me.btnErweiterteEinstellungen.Image = Nothing
        Me.btnErweiterteEinstellungen.ImageChecked = Nothing
        Me.btnErweiterteEinstellungen.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnErweiterteEinstellungen.InverseColors = False
        Me.btnErweiterteEinstellungen.MenuElement = False
        Me.btnErweiterteEinstellungen.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnErweiterteEinstellungen.Name = "btnErweiterteEinstellungen"
        Me.btnErweiterteEinstellungen.Opacity = 100
        Me.btnErweiterteEinstellungen.OpacityOnChecked = 100
        Me.btnErweiterteEinstellungen.OpacityOnMouseMove = 100
        Me.btnErweiterteEinstellungen.PressButton = False
        Me.btnErweiterteEinstellungen.PressButtonDelayFirstEvent = True
        Me.btnErweiterteEinstellungen.PressButtonIntervall = 100
        Me.btnErweiterteEinstellungen.RadioButton = False
        Me.btnErweiterteEinstellungen.RadioButtonKennung = ""
        Me.btnErweiterteEinstellungen.StandardBlendMode = True
        Me.btnErweiterteEinstellungen.StandardBorderSize = True
        Me.btnErweiterteEinstellungen.StandardBorderWidth3D = True
        Me.btnErweiterteEinstellungen.StandardCornerRoundness = True
        Me.btnErweiterteEinstellungen.StandardForeColor = True
        Me.btnErweiterteEinstellungen.StandardHeight = True
        Me.btnErweiterteEinstellungen.StandardIlluminationAngle = True
        Me.btnErweiterteEinstellungen.StandardWidth = False
        Me.btnErweiterteEinstellungen.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Custom
        Me.btnErweiterteEinstellungen.UseVisualStyleBackColor = True
        '
        'frmPort
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Label_DK1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.btnErweiterteEinstellungen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPort"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnErweiterteEinstellungen, 0)
        Me.Controls.SetChildIndex(Me.cmbPort, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.Label_DK1, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbPort As BelneNix.ComboBox_DK
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents btnErweiterteEinstellungen As BelneNix.StandardButton_dk
End Class
