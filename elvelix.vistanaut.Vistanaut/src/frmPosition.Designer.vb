<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPosition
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPosition))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.panKoppelNav = New BelneNix.Panel_DK
        Me.lblVueG_Einh = New BelneNix.Label_DK
        Me.lblKueG_Einh = New BelneNix.Label_DK
        Me.lblVueG = New BelneNix.Label_DK
        Me.lblKueG = New BelneNix.Label_DK
        Me.nudVueG = New BelneNix.NumericUpDown_DK
        Me.nudKueG = New BelneNix.NumericUpDown_DK
        Me.panPosition = New BelneNix.Panel_DK
        Me.UcPositionInput1 = New ucPositionInput
        Me.chkKarte = New BelneNix.CheckBox_DK
        Me.panKoppelNav.SuspendLayout()
        CType(Me.nudVueG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKueG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPosition.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Abbrechen
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOK, "btnOK")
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
        'panKoppelNav
        '
        resources.ApplyResources(Me.panKoppelNav, "panKoppelNav")
        Me.panKoppelNav.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panKoppelNav.BorderColor = System.Drawing.Color.Navy
        Me.panKoppelNav.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKoppelNav.BorderWidth = 2
        Me.panKoppelNav.Controls.Add(Me.lblVueG_Einh)
        Me.panKoppelNav.Controls.Add(Me.lblKueG_Einh)
        Me.panKoppelNav.Controls.Add(Me.lblVueG)
        Me.panKoppelNav.Controls.Add(Me.lblKueG)
        Me.panKoppelNav.Controls.Add(Me.nudVueG)
        Me.panKoppelNav.Controls.Add(Me.nudKueG)
        Me.panKoppelNav.ForeColor = System.Drawing.Color.Navy
        Me.panKoppelNav.Image = Nothing
        Me.panKoppelNav.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKoppelNav.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKoppelNav.Name = "panKoppelNav"
        Me.panKoppelNav.Typ = BelneNix.Panel_DK.enumTyp.Standard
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
        'lblVueG
        '
        resources.ApplyResources(Me.lblVueG, "lblVueG")
        Me.lblVueG.BackColor = System.Drawing.Color.Transparent
        Me.lblVueG.ForeColor = System.Drawing.Color.Navy
        Me.lblVueG.Name = "lblVueG"
        Me.lblVueG.StandardBackColor = True
        Me.lblVueG.StandardFont = True
        Me.lblVueG.StandardForeColor = True
        '
        'lblKueG
        '
        resources.ApplyResources(Me.lblKueG, "lblKueG")
        Me.lblKueG.BackColor = System.Drawing.Color.Transparent
        Me.lblKueG.ForeColor = System.Drawing.Color.Navy
        Me.lblKueG.Name = "lblKueG"
        Me.lblKueG.StandardBackColor = True
        Me.lblKueG.StandardFont = True
        Me.lblKueG.StandardForeColor = True
        '
        'nudVueG
        '
        Me.nudVueG.BackColor = System.Drawing.Color.Ivory
        Me.nudVueG.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVueG.DecimalPlaces = 1
        resources.ApplyResources(Me.nudVueG, "nudVueG")
        Me.nudVueG.ForeColor = System.Drawing.Color.Navy
        Me.nudVueG.Name = "nudVueG"
        '
        'nudKueG
        '
        Me.nudKueG.BackColor = System.Drawing.Color.Ivory
        Me.nudKueG.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudKueG.DecimalPlaces = 1
        resources.ApplyResources(Me.nudKueG, "nudKueG")
        Me.nudKueG.ForeColor = System.Drawing.Color.Navy
        Me.nudKueG.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudKueG.Minimum = New Decimal(New Integer() {1, 0, 0, -2147418112})
        Me.nudKueG.Name = "nudKueG"
        '
        'panPosition
        '
        resources.ApplyResources(Me.panPosition, "panPosition")
        Me.panPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPosition.BorderColor = System.Drawing.Color.Navy
        Me.panPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPosition.BorderWidth = 2
        Me.panPosition.Controls.Add(Me.UcPositionInput1)
        Me.panPosition.ForeColor = System.Drawing.Color.Navy
        Me.panPosition.Image = Nothing
        Me.panPosition.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPosition.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPosition.Name = "panPosition"
        Me.panPosition.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'UcPositionInput1
        '
        resources.ApplyResources(Me.UcPositionInput1, "UcPositionInput1")
        Me.UcPositionInput1.GeoPos = Nothing
        Me.UcPositionInput1.Name = "UcPositionInput1"
        '
        'chkKarte
        '
        resources.ApplyResources(Me.chkKarte, "chkKarte")
        Me.chkKarte.BackColor = System.Drawing.Color.Transparent
        Me.chkKarte.ForeColor = System.Drawing.Color.Navy
        Me.chkKarte.Name = "chkKarte"
        Me.chkKarte.UseVisualStyleBackColor = False
        '
        'frmPosition
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.panPosition)
        Me.Controls.Add(Me.panKoppelNav)
        Me.Controls.Add(Me.chkKarte)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPosition"
        Me.NumericalKeyb = True
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.chkKarte, 0)
        Me.Controls.SetChildIndex(Me.panKoppelNav, 0)
        Me.Controls.SetChildIndex(Me.panPosition, 0)
        Me.panKoppelNav.ResumeLayout(False)
        Me.panKoppelNav.PerformLayout()
        CType(Me.nudVueG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKueG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPosition.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents panKoppelNav As BelneNix.Panel_DK
    Friend WithEvents panPosition As BelneNix.Panel_DK
    Friend WithEvents chkKarte As BelneNix.CheckBox_DK
    Friend WithEvents nudVueG As BelneNix.NumericUpDown_DK
    Friend WithEvents nudKueG As BelneNix.NumericUpDown_DK
    Friend WithEvents lblVueG_Einh As BelneNix.Label_DK
    Friend WithEvents lblKueG_Einh As BelneNix.Label_DK
    Friend WithEvents lblVueG As BelneNix.Label_DK
    Friend WithEvents lblKueG As BelneNix.Label_DK
    Friend WithEvents UcPositionInput1 As ucPositionInput
End Class
