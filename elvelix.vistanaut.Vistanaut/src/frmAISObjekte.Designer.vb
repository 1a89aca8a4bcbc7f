<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAISObjekte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAISObjekte))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnKarte = New BelneNix.StandardButton_dk
        Me.btnRefresh = New BelneNix.StandardButton_dk
        Me.grd = New BelneNix.Grid_DK
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnCancel.CornerRoundness = CType(100, Short)
        Me.btnCancel.ForeColor = System.Drawing.Color.Navy
        Me.btnCancel.IlluminationAngle = 85
        Me.btnCancel.ImageChecked = Nothing
        Me.btnCancel.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCancel.InverseColors = False
        Me.btnCancel.MenuElement = False
        Me.btnCancel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Opacity = CType(100, Short)
        Me.btnCancel.OpacityOnChecked = CType(100, Short)
        Me.btnCancel.OpacityOnMouseMove = CType(100, Short)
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.back
        Me.btnCancel.UseVisualStyleBackColor = True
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
        Me.btnKarte.CornerRoundness = CType(100, Short)
        Me.btnKarte.ForeColor = System.Drawing.Color.Navy
        Me.btnKarte.IlluminationAngle = 85
        Me.btnKarte.Image = My.Resources.Resources.PositionAlsRef
        Me.btnKarte.ImageChecked = Nothing
        Me.btnKarte.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnKarte.InverseColors = False
        Me.btnKarte.MenuElement = False
        Me.btnKarte.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnKarte.Name = "btnKarte"
        Me.btnKarte.Opacity = CType(100, Short)
        Me.btnKarte.OpacityOnChecked = CType(100, Short)
        Me.btnKarte.OpacityOnMouseMove = CType(100, Short)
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
        Me.btnKarte.Typ = BelneNix.StandardButton_dk.enumButtonTyp.normal
        Me.btnKarte.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.AccessibleDescription = Nothing
        Me.btnRefresh.AccessibleName = Nothing
        Me.btnRefresh.AlwaysDisabled = False
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.BackgroundImage = Nothing
        Me.btnRefresh.BorderColor = System.Drawing.Color.LightGray
        Me.btnRefresh.CheckButton = False
        Me.btnRefresh.Checked = False
        Me.btnRefresh.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRefresh.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRefresh.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnRefresh.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnRefresh.CornerRoundness = CType(100, Short)
        Me.btnRefresh.ForeColor = System.Drawing.Color.Navy
        Me.btnRefresh.IlluminationAngle = 85
        Me.btnRefresh.Image = Nothing
        Me.btnRefresh.ImageChecked = Nothing
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRefresh.InverseColors = False
        Me.btnRefresh.MenuElement = False
        Me.btnRefresh.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Opacity = CType(100, Short)
        Me.btnRefresh.OpacityOnChecked = CType(100, Short)
        Me.btnRefresh.OpacityOnMouseMove = CType(100, Short)
        Me.btnRefresh.PressButton = False
        Me.btnRefresh.PressButtonDelayFirstEvent = True
        Me.btnRefresh.PressButtonIntervall = 100
        Me.btnRefresh.RadioButton = False
        Me.btnRefresh.RadioButtonKennung = ""
        Me.btnRefresh.StandardBlendMode = True
        Me.btnRefresh.StandardBorderSize = True
        Me.btnRefresh.StandardBorderWidth3D = True
        Me.btnRefresh.StandardCornerRoundness = True
        Me.btnRefresh.StandardForeColor = True
        Me.btnRefresh.StandardHeight = True
        Me.btnRefresh.StandardIlluminationAngle = True
        Me.btnRefresh.StandardWidth = False
        Me.btnRefresh.Typ = BelneNix.StandardButton_dk.enumButtonTyp.normal
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'grd
        '
        Me.grd.AccessibleDescription = Nothing
        Me.grd.AccessibleName = Nothing
        Me.grd.AllowEditing = False
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.BackColor = System.Drawing.Color.Ivory
        Me.grd.BackgroundImage = Nothing
        Me.grd.ForeColor = System.Drawing.Color.Navy
        Me.grd.Name = "grd"
        Me.grd.Rows.DefaultSize = 23
        Me.grd.StyleInfo = resources.GetString("grd.StyleInfo")
        '
        'frmAISObjekte
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.btnKarte)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRefresh)
        Me.Name = "frmAISObjekte"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnRefresh, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnKarte, 0)
        Me.Controls.SetChildIndex(Me.grd, 0)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnKarte As BelneNix.StandardButton_dk
    Friend WithEvents btnRefresh As BelneNix.StandardButton_dk
    Friend WithEvents grd As BelneNix.Grid_DK
End Class
