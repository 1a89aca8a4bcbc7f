<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProtokoll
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProtokoll))
        Me.txtInput = New BelneNix.TextBox_DK
        Me.btnSave = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnStop = New BelneNix.StandardButton_dk
        Me.Grid_DK1 = New BelneNix.Grid_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.CellButton_T1 = New TeamControls_V2.CellButton_T
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        CType(Me.Grid_DK1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtInput
        '
        Me.txtInput.AccessibleDescription = Nothing
        Me.txtInput.AccessibleName = Nothing
        resources.ApplyResources(Me.txtInput, "txtInput")
        Me.txtInput.BackColor = System.Drawing.Color.Ivory
        Me.txtInput.BackgroundImage = Nothing
        Me.txtInput.ForeColor = System.Drawing.Color.Navy
        Me.txtInput.Name = "txtInput"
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
        Me.btnSave.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Save
        Me.btnSave.UseVisualStyleBackColor = True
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Cancel
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.AccessibleDescription = Nothing
        Me.btnStop.AccessibleName = Nothing
        Me.btnStop.AlwaysDisabled = False
        resources.ApplyResources(Me.btnStop, "btnStop")
        Me.btnStop.BackgroundImage = Nothing
        Me.btnStop.BorderColor = System.Drawing.Color.LightGray
        Me.btnStop.CheckButton = False
        Me.btnStop.Checked = False
        Me.btnStop.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnStop.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStop.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnStop.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnStop.CornerRoundness = 100
        Me.btnStop.ForeColor = System.Drawing.Color.Navy
        Me.btnStop.IlluminationAngle = 85
        Me.btnStop.Image = Nothing
        Me.btnStop.ImageChecked = Nothing
        Me.btnStop.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnStop.InverseColors = False
        Me.btnStop.MenuElement = False
        Me.btnStop.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Opacity = 100
        Me.btnStop.OpacityOnChecked = 100
        Me.btnStop.OpacityOnMouseMove = 100
        Me.btnStop.PressButton = False
        Me.btnStop.PressButtonDelayFirstEvent = True
        Me.btnStop.PressButtonIntervall = 100
        Me.btnStop.RadioButton = False
        Me.btnStop.RadioButtonKennung = ""
        Me.btnStop.StandardBlendMode = True
        Me.btnStop.StandardBorderSize = True
        Me.btnStop.StandardBorderWidth3D = True
        Me.btnStop.StandardCornerRoundness = True
        Me.btnStop.StandardForeColor = True
        Me.btnStop.StandardHeight = True
        Me.btnStop.StandardIlluminationAngle = True
        Me.btnStop.StandardWidth = True
        Me.btnStop.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Neu
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'Grid_DK1
        '
        Me.Grid_DK1.AccessibleDescription = Nothing
        Me.Grid_DK1.AccessibleName = Nothing
        Me.Grid_DK1.AllowEditing = False
        resources.ApplyResources(Me.Grid_DK1, "Grid_DK1")
        Me.Grid_DK1.BackColor = System.Drawing.Color.White
        Me.Grid_DK1.BackgroundImage = Nothing
        Me.Grid_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Grid_DK1.Name = "Grid_DK1"
        Me.Grid_DK1.Rows.DefaultSize = 23
        Me.Grid_DK1.StyleInfo = resources.GetString("Grid_DK1.StyleInfo")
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
        'CellButton_T1
        '
        Me.CellButton_T1.AccessibleDescription = Nothing
        Me.CellButton_T1.AccessibleName = Nothing
        resources.ApplyResources(Me.CellButton_T1, "CellButton_T1")
        Me.CellButton_T1.BackgroundImage = Nothing
        Me.CellButton_T1.BorderColor = System.Drawing.Color.LightGray
        Me.CellButton_T1.CheckButton = False
        Me.CellButton_T1.Checked = False
        Me.CellButton_T1.Cols = 0
        Me.CellButton_T1.Font = Nothing
        Me.CellButton_T1.Image = Nothing
        Me.CellButton_T1.ImageChecked = Nothing
        Me.CellButton_T1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.CellButton_T1.MenuElement = False
        Me.CellButton_T1.Name = "CellButton_T1"
        Me.CellButton_T1.Opacity = 100
        Me.CellButton_T1.OpacityOnChecked = 100
        Me.CellButton_T1.OpacityOnMouseMove = 100
        Me.CellButton_T1.PressButton = False
        Me.CellButton_T1.PressButtonDelayFirstEvent = True
        Me.CellButton_T1.PressButtonIntervall = 100
        Me.CellButton_T1.RadioButton = False
        Me.CellButton_T1.RadioButtonKennung = ""
        Me.CellButton_T1.Rows = 0
        Me.CellButton_T1.StandardForeColor = True
        Me.CellButton_T1.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        '
        'frmProtokoll
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Grid_DK1)
        Me.Controls.Add(Me.CellButton_T1)
        Me.Controls.Add(Me.Label_DK1)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnSave)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProtokoll"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.Controls.SetChildIndex(Me.btnStop, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.txtInput, 0)
        Me.Controls.SetChildIndex(Me.Label_DK1, 0)
        Me.Controls.SetChildIndex(Me.CellButton_T1, 0)
        Me.Controls.SetChildIndex(Me.Grid_DK1, 0)
        CType(Me.Grid_DK1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInput As BelneNix.TextBox_DK
    Friend WithEvents btnSave As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnStop As BelneNix.StandardButton_dk
    Friend WithEvents Grid_DK1 As BelneNix.Grid_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents CellButton_T1 As TeamControls_V2.CellButton_T
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
End Class
