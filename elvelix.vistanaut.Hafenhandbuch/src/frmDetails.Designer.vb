<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetails))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.pan = New BelneNix.Panel_DK
        Me.panBild = New BelneNix.Panel_DK
        Me.panPlatzhalter = New BelneNix.Panel_DK
        Me.HScrollBar = New System.Windows.Forms.HScrollBar
        Me.VScrollBar = New System.Windows.Forms.VScrollBar
        Me.pb = New System.Windows.Forms.PictureBox
        Me.pan.SuspendLayout()
        Me.panBild.SuspendLayout()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'pan
        '
        Me.pan.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan.BorderColor = System.Drawing.Color.Navy
        Me.pan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan.BorderWidth = 2
        Me.pan.Controls.Add(Me.panBild)
        resources.ApplyResources(Me.pan, "pan")
        Me.pan.ForeColor = System.Drawing.Color.Navy
        Me.pan.Image = Nothing
        Me.pan.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan.Name = "pan"
        Me.pan.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'panBild
        '
        resources.ApplyResources(Me.panBild, "panBild")
        Me.panBild.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panBild.BorderColor = System.Drawing.Color.Navy
        Me.panBild.BorderWidth = 2
        Me.panBild.Controls.Add(Me.panPlatzhalter)
        Me.panBild.Controls.Add(Me.HScrollBar)
        Me.panBild.Controls.Add(Me.VScrollBar)
        Me.panBild.Controls.Add(Me.pb)
        Me.panBild.ForeColor = System.Drawing.Color.Navy
        Me.panBild.Image = Nothing
        Me.panBild.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panBild.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panBild.Name = "panBild"
        Me.panBild.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'panPlatzhalter
        '
        resources.ApplyResources(Me.panPlatzhalter, "panPlatzhalter")
        Me.panPlatzhalter.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panPlatzhalter.BorderColor = System.Drawing.Color.Navy
        Me.panPlatzhalter.BorderWidth = 2
        Me.panPlatzhalter.ForeColor = System.Drawing.Color.Navy
        Me.panPlatzhalter.Image = Nothing
        Me.panPlatzhalter.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panPlatzhalter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panPlatzhalter.Name = "panPlatzhalter"
        Me.panPlatzhalter.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'HScrollBar
        '
        resources.ApplyResources(Me.HScrollBar, "HScrollBar")
        Me.HScrollBar.Name = "HScrollBar"
        '
        'VScrollBar
        '
        resources.ApplyResources(Me.VScrollBar, "VScrollBar")
        Me.VScrollBar.Name = "VScrollBar"
        '
        'pb
        '
        resources.ApplyResources(Me.pb, "pb")
        Me.pb.Name = "pb"
        Me.pb.TabStop = False
        '
        'frmDetails
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pan)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetails"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.pan, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.pan.ResumeLayout(False)
        Me.panBild.ResumeLayout(False)
        Me.panBild.PerformLayout()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents pan As BelneNix.Panel_DK
    Friend WithEvents pb As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents panBild As BelneNix.Panel_DK
    Friend WithEvents panPlatzhalter As BelneNix.Panel_DK
End Class
