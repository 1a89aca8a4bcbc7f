<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTidenStroemungsInfo
    Inherits BelneNix.Form_DK

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTidenStroemungsInfo))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.grdInfo = New BelneNix.Grid_DK
        Me.lblInfo = New BelneNix.Label_DK
        Me.panTiden = New BelneNix.Panel_DK
        Me.lblSecondLow_m = New BelneNix.Label_DK
        Me.lblSecondHigh_m = New BelneNix.Label_DK
        Me.lblFirstLow_m = New BelneNix.Label_DK
        Me.lblFirstHigh_m = New BelneNix.Label_DK
        Me.lblSecondLow_Zeit = New BelneNix.Label_DK
        Me.lblSecondHigh_Zeit = New BelneNix.Label_DK
        Me.lblFirstLow_Zeit = New BelneNix.Label_DK
        Me.lblFirstHigh_Zeit = New BelneNix.Label_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.lblTitel1 = New BelneNix.Label_DK
        Me.lblStationsname = New BelneNix.Label_DK
        Me.lblDatum = New BelneNix.Label_DK
        CType(Me.grdInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTiden.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Abbrechen
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grdInfo
        '
        Me.grdInfo.AccessibleDescription = Nothing
        Me.grdInfo.AccessibleName = Nothing
        Me.grdInfo.AllowEditing = False
        resources.ApplyResources(Me.grdInfo, "grdInfo")
        Me.grdInfo.BackColor = System.Drawing.Color.Ivory
        Me.grdInfo.BackgroundImage = Nothing
        Me.grdInfo.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.grdInfo.ForeColor = System.Drawing.Color.Navy
        Me.grdInfo.Name = "grdInfo"
        Me.grdInfo.Rows.DefaultSize = 23
        Me.grdInfo.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdInfo.StyleInfo = resources.GetString("grdInfo.StyleInfo")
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
        'panTiden
        '
        Me.panTiden.AccessibleDescription = Nothing
        Me.panTiden.AccessibleName = Nothing
        resources.ApplyResources(Me.panTiden, "panTiden")
        Me.panTiden.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTiden.BackgroundImage = Nothing
        Me.panTiden.BorderColor = System.Drawing.Color.Navy
        Me.panTiden.BorderWidth = 2
        Me.panTiden.Controls.Add(Me.lblSecondLow_m)
        Me.panTiden.Controls.Add(Me.lblSecondHigh_m)
        Me.panTiden.Controls.Add(Me.lblFirstLow_m)
        Me.panTiden.Controls.Add(Me.lblFirstHigh_m)
        Me.panTiden.Controls.Add(Me.lblSecondLow_Zeit)
        Me.panTiden.Controls.Add(Me.lblSecondHigh_Zeit)
        Me.panTiden.Controls.Add(Me.lblFirstLow_Zeit)
        Me.panTiden.Controls.Add(Me.lblFirstHigh_Zeit)
        Me.panTiden.Controls.Add(Me.Label_DK3)
        Me.panTiden.Controls.Add(Me.Label_DK2)
        Me.panTiden.Controls.Add(Me.Label_DK1)
        Me.panTiden.Controls.Add(Me.lblTitel1)
        Me.panTiden.ForeColor = System.Drawing.Color.Navy
        Me.panTiden.Image = Nothing
        Me.panTiden.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTiden.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTiden.Name = "panTiden"
        Me.panTiden.Typ = BelneNix.Panel_DK.enumTyp.Beveled_DoubleGradient
        '
        'lblSecondLow_m
        '
        Me.lblSecondLow_m.AccessibleDescription = Nothing
        Me.lblSecondLow_m.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSecondLow_m, "lblSecondLow_m")
        Me.lblSecondLow_m.BackColor = System.Drawing.Color.Transparent
        Me.lblSecondLow_m.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSecondLow_m.ForeColor = System.Drawing.Color.Navy
        Me.lblSecondLow_m.Name = "lblSecondLow_m"
        Me.lblSecondLow_m.StandardBackColor = True
        Me.lblSecondLow_m.StandardFont = True
        Me.lblSecondLow_m.StandardForeColor = True
        '
        'lblSecondHigh_m
        '
        Me.lblSecondHigh_m.AccessibleDescription = Nothing
        Me.lblSecondHigh_m.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSecondHigh_m, "lblSecondHigh_m")
        Me.lblSecondHigh_m.BackColor = System.Drawing.Color.Transparent
        Me.lblSecondHigh_m.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSecondHigh_m.ForeColor = System.Drawing.Color.Navy
        Me.lblSecondHigh_m.Name = "lblSecondHigh_m"
        Me.lblSecondHigh_m.StandardBackColor = True
        Me.lblSecondHigh_m.StandardFont = True
        Me.lblSecondHigh_m.StandardForeColor = True
        '
        'lblFirstLow_m
        '
        Me.lblFirstLow_m.AccessibleDescription = Nothing
        Me.lblFirstLow_m.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFirstLow_m, "lblFirstLow_m")
        Me.lblFirstLow_m.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstLow_m.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirstLow_m.ForeColor = System.Drawing.Color.Navy
        Me.lblFirstLow_m.Name = "lblFirstLow_m"
        Me.lblFirstLow_m.StandardBackColor = True
        Me.lblFirstLow_m.StandardFont = True
        Me.lblFirstLow_m.StandardForeColor = True
        '
        'lblFirstHigh_m
        '
        Me.lblFirstHigh_m.AccessibleDescription = Nothing
        Me.lblFirstHigh_m.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFirstHigh_m, "lblFirstHigh_m")
        Me.lblFirstHigh_m.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstHigh_m.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirstHigh_m.ForeColor = System.Drawing.Color.Navy
        Me.lblFirstHigh_m.Name = "lblFirstHigh_m"
        Me.lblFirstHigh_m.StandardBackColor = True
        Me.lblFirstHigh_m.StandardFont = True
        Me.lblFirstHigh_m.StandardForeColor = True
        '
        'lblSecondLow_Zeit
        '
        Me.lblSecondLow_Zeit.AccessibleDescription = Nothing
        Me.lblSecondLow_Zeit.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSecondLow_Zeit, "lblSecondLow_Zeit")
        Me.lblSecondLow_Zeit.BackColor = System.Drawing.Color.Transparent
        Me.lblSecondLow_Zeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSecondLow_Zeit.ForeColor = System.Drawing.Color.Navy
        Me.lblSecondLow_Zeit.Name = "lblSecondLow_Zeit"
        Me.lblSecondLow_Zeit.StandardBackColor = True
        Me.lblSecondLow_Zeit.StandardFont = True
        Me.lblSecondLow_Zeit.StandardForeColor = True
        '
        'lblSecondHigh_Zeit
        '
        Me.lblSecondHigh_Zeit.AccessibleDescription = Nothing
        Me.lblSecondHigh_Zeit.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSecondHigh_Zeit, "lblSecondHigh_Zeit")
        Me.lblSecondHigh_Zeit.BackColor = System.Drawing.Color.Transparent
        Me.lblSecondHigh_Zeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSecondHigh_Zeit.ForeColor = System.Drawing.Color.Navy
        Me.lblSecondHigh_Zeit.Name = "lblSecondHigh_Zeit"
        Me.lblSecondHigh_Zeit.StandardBackColor = True
        Me.lblSecondHigh_Zeit.StandardFont = True
        Me.lblSecondHigh_Zeit.StandardForeColor = True
        '
        'lblFirstLow_Zeit
        '
        Me.lblFirstLow_Zeit.AccessibleDescription = Nothing
        Me.lblFirstLow_Zeit.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFirstLow_Zeit, "lblFirstLow_Zeit")
        Me.lblFirstLow_Zeit.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstLow_Zeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirstLow_Zeit.ForeColor = System.Drawing.Color.Navy
        Me.lblFirstLow_Zeit.Name = "lblFirstLow_Zeit"
        Me.lblFirstLow_Zeit.StandardBackColor = True
        Me.lblFirstLow_Zeit.StandardFont = True
        Me.lblFirstLow_Zeit.StandardForeColor = True
        '
        'lblFirstHigh_Zeit
        '
        Me.lblFirstHigh_Zeit.AccessibleDescription = Nothing
        Me.lblFirstHigh_Zeit.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFirstHigh_Zeit, "lblFirstHigh_Zeit")
        Me.lblFirstHigh_Zeit.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstHigh_Zeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirstHigh_Zeit.ForeColor = System.Drawing.Color.Navy
        Me.lblFirstHigh_Zeit.Name = "lblFirstHigh_Zeit"
        Me.lblFirstHigh_Zeit.StandardBackColor = True
        Me.lblFirstHigh_Zeit.StandardFont = True
        Me.lblFirstHigh_Zeit.StandardForeColor = True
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
        'lblTitel1
        '
        Me.lblTitel1.AccessibleDescription = Nothing
        Me.lblTitel1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTitel1, "lblTitel1")
        Me.lblTitel1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel1.ForeColor = System.Drawing.Color.Navy
        Me.lblTitel1.Name = "lblTitel1"
        Me.lblTitel1.StandardBackColor = True
        Me.lblTitel1.StandardFont = True
        Me.lblTitel1.StandardForeColor = True
        '
        'lblStationsname
        '
        Me.lblStationsname.AccessibleDescription = Nothing
        Me.lblStationsname.AccessibleName = Nothing
        resources.ApplyResources(Me.lblStationsname, "lblStationsname")
        Me.lblStationsname.BackColor = System.Drawing.Color.Transparent
        Me.lblStationsname.ForeColor = System.Drawing.Color.Navy
        Me.lblStationsname.Name = "lblStationsname"
        Me.lblStationsname.StandardBackColor = True
        Me.lblStationsname.StandardFont = True
        Me.lblStationsname.StandardForeColor = True
        '
        'lblDatum
        '
        Me.lblDatum.AccessibleDescription = Nothing
        Me.lblDatum.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDatum, "lblDatum")
        Me.lblDatum.BackColor = System.Drawing.Color.Transparent
        Me.lblDatum.ForeColor = System.Drawing.Color.Navy
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.StandardBackColor = True
        Me.lblDatum.StandardFont = True
        Me.lblDatum.StandardForeColor = True
        '
        'frmTidenStroemungsInfo
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblStationsname)
        Me.Controls.Add(Me.panTiden)
        Me.Controls.Add(Me.lblDatum)
        Me.Controls.Add(Me.grdInfo)
        Me.Controls.Add(Me.lblInfo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTidenStroemungsInfo"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.lblInfo, 0)
        Me.Controls.SetChildIndex(Me.grdInfo, 0)
        Me.Controls.SetChildIndex(Me.lblDatum, 0)
        Me.Controls.SetChildIndex(Me.panTiden, 0)
        Me.Controls.SetChildIndex(Me.lblStationsname, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        CType(Me.grdInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTiden.ResumeLayout(False)
        Me.panTiden.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents grdInfo As BelneNix.Grid_DK
    Friend WithEvents lblInfo As BelneNix.Label_DK
    Friend WithEvents panTiden As BelneNix.Panel_DK
    Friend WithEvents lblFirstHigh_Zeit As BelneNix.Label_DK
    Friend WithEvents lblSecondLow_Zeit As BelneNix.Label_DK
    Friend WithEvents lblSecondHigh_Zeit As BelneNix.Label_DK
    Friend WithEvents lblFirstLow_Zeit As BelneNix.Label_DK
    Friend WithEvents lblFirstHigh_m As BelneNix.Label_DK
    Friend WithEvents lblSecondLow_m As BelneNix.Label_DK
    Friend WithEvents lblSecondHigh_m As BelneNix.Label_DK
    Friend WithEvents lblFirstLow_m As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents lblTitel1 As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents lblStationsname As BelneNix.Label_DK
    Friend WithEvents lblDatum As BelneNix.Label_DK
End Class
