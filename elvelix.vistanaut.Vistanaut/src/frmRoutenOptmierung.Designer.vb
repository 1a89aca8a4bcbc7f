<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoutenOptmierung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoutenOptmierung))
        Me.btnParam = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.grdPunkte = New BelneNix.Grid_DK
        Me.panOpt = New BelneNix.Panel_DK
        Me.panFlow = New BelneNix.Panel_DK
        Me.lblFlowPhi = New BelneNix.Label_DK
        Me.lblFlowV = New BelneNix.Label_DK
        Me.lblFlowConst = New BelneNix.Label_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.Label_DK7 = New BelneNix.Label_DK
        Me.Label_DK8 = New BelneNix.Label_DK
        Me.panWind = New BelneNix.Panel_DK
        Me.lblWindPhi = New BelneNix.Label_DK
        Me.lblWindV = New BelneNix.Label_DK
        Me.lblWindConst = New BelneNix.Label_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.Label_DK15 = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.lblGrib = New BelneNix.Label_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panOpt.SuspendLayout()
        Me.panFlow.SuspendLayout()
        Me.panWind.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnParam
        '
        Me.btnParam.AccessibleDescription = Nothing
        Me.btnParam.AccessibleName = Nothing
        Me.btnParam.AlwaysDisabled = False
        resources.ApplyResources(Me.btnParam, "btnParam")
        Me.btnParam.BackgroundImage = Nothing
        Me.btnParam.BorderColor = System.Drawing.Color.LightGray
        Me.btnParam.CheckButton = False
        Me.btnParam.Checked = False
        Me.btnParam.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnParam.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParam.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnParam.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnParam.CornerRoundness = 100
        Me.btnParam.ForeColor = System.Drawing.Color.Navy
        Me.btnParam.IlluminationAngle = 85
        Me.btnParam.ImageChecked = Nothing
        Me.btnParam.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnParam.InverseColors = False
        Me.btnParam.MenuElement = False
        Me.btnParam.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnParam.Name = "btnParam"
        Me.btnParam.Opacity = 100
        Me.btnParam.OpacityOnChecked = 100
        Me.btnParam.OpacityOnMouseMove = 100
        Me.btnParam.PressButton = False
        Me.btnParam.PressButtonDelayFirstEvent = True
        Me.btnParam.PressButtonIntervall = 100
        Me.btnParam.RadioButton = False
        Me.btnParam.RadioButtonKennung = ""
        Me.btnParam.StandardBlendMode = True
        Me.btnParam.StandardBorderSize = True
        Me.btnParam.StandardBorderWidth3D = True
        Me.btnParam.StandardCornerRoundness = True
        Me.btnParam.StandardForeColor = True
        Me.btnParam.StandardHeight = True
        Me.btnParam.StandardIlluminationAngle = True
        Me.btnParam.StandardWidth = False
        Me.btnParam.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Bearbeiten
        Me.btnParam.UseVisualStyleBackColor = True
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
        'panOpt
        '
        Me.panOpt.AccessibleDescription = Nothing
        Me.panOpt.AccessibleName = Nothing
        resources.ApplyResources(Me.panOpt, "panOpt")
        Me.panOpt.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panOpt.BackgroundImage = Nothing
        Me.panOpt.BorderColor = System.Drawing.Color.Navy
        Me.panOpt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOpt.BorderWidth = 2
        Me.panOpt.Controls.Add(Me.btnParam)
        Me.panOpt.Controls.Add(Me.panFlow)
        Me.panOpt.Controls.Add(Me.panWind)
        Me.panOpt.Controls.Add(Me.lblGrib)
        Me.panOpt.Controls.Add(Me.Label_DK1)
        Me.panOpt.ForeColor = System.Drawing.Color.Navy
        Me.panOpt.Image = Nothing
        Me.panOpt.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panOpt.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panOpt.Name = "panOpt"
        Me.panOpt.Typ = BelneNix.Panel_DK.enumTyp.OuterPanel
        '
        'panFlow
        '
        Me.panFlow.AccessibleDescription = Nothing
        Me.panFlow.AccessibleName = Nothing
        resources.ApplyResources(Me.panFlow, "panFlow")
        Me.panFlow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panFlow.BackgroundImage = Nothing
        Me.panFlow.BorderColor = System.Drawing.Color.Navy
        Me.panFlow.BorderWidth = 2
        Me.panFlow.Controls.Add(Me.lblFlowPhi)
        Me.panFlow.Controls.Add(Me.lblFlowV)
        Me.panFlow.Controls.Add(Me.lblFlowConst)
        Me.panFlow.Controls.Add(Me.Label_DK5)
        Me.panFlow.Controls.Add(Me.Label_DK6)
        Me.panFlow.Controls.Add(Me.Label_DK7)
        Me.panFlow.Controls.Add(Me.Label_DK8)
        Me.panFlow.ForeColor = System.Drawing.Color.Navy
        Me.panFlow.Image = Nothing
        Me.panFlow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panFlow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panFlow.Name = "panFlow"
        Me.panFlow.Typ = BelneNix.Panel_DK.enumTyp.OuterPanel
        '
        'lblFlowPhi
        '
        Me.lblFlowPhi.AccessibleDescription = Nothing
        Me.lblFlowPhi.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFlowPhi, "lblFlowPhi")
        Me.lblFlowPhi.BackColor = System.Drawing.Color.Transparent
        Me.lblFlowPhi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlowPhi.ForeColor = System.Drawing.Color.Navy
        Me.lblFlowPhi.Name = "lblFlowPhi"
        Me.lblFlowPhi.StandardBackColor = True
        Me.lblFlowPhi.StandardFont = True
        Me.lblFlowPhi.StandardForeColor = True
        '
        'lblFlowV
        '
        Me.lblFlowV.AccessibleDescription = Nothing
        Me.lblFlowV.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFlowV, "lblFlowV")
        Me.lblFlowV.BackColor = System.Drawing.Color.Transparent
        Me.lblFlowV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlowV.ForeColor = System.Drawing.Color.Navy
        Me.lblFlowV.Name = "lblFlowV"
        Me.lblFlowV.StandardBackColor = True
        Me.lblFlowV.StandardFont = True
        Me.lblFlowV.StandardForeColor = True
        '
        'lblFlowConst
        '
        Me.lblFlowConst.AccessibleDescription = Nothing
        Me.lblFlowConst.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFlowConst, "lblFlowConst")
        Me.lblFlowConst.BackColor = System.Drawing.Color.Transparent
        Me.lblFlowConst.ForeColor = System.Drawing.Color.Navy
        Me.lblFlowConst.Name = "lblFlowConst"
        Me.lblFlowConst.StandardBackColor = True
        Me.lblFlowConst.StandardFont = True
        Me.lblFlowConst.StandardForeColor = True
        '
        'Label_DK5
        '
        Me.Label_DK5.AccessibleDescription = Nothing
        Me.Label_DK5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK5, "Label_DK5")
        Me.Label_DK5.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK5.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK5.Name = "Label_DK5"
        Me.Label_DK5.StandardBackColor = True
        Me.Label_DK5.StandardFont = True
        Me.Label_DK5.StandardForeColor = True
        '
        'Label_DK6
        '
        Me.Label_DK6.AccessibleDescription = Nothing
        Me.Label_DK6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = True
        Me.Label_DK6.StandardFont = True
        Me.Label_DK6.StandardForeColor = True
        '
        'Label_DK7
        '
        Me.Label_DK7.AccessibleDescription = Nothing
        Me.Label_DK7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK7, "Label_DK7")
        Me.Label_DK7.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK7.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK7.Name = "Label_DK7"
        Me.Label_DK7.StandardBackColor = True
        Me.Label_DK7.StandardFont = True
        Me.Label_DK7.StandardForeColor = True
        '
        'Label_DK8
        '
        Me.Label_DK8.AccessibleDescription = Nothing
        Me.Label_DK8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK8, "Label_DK8")
        Me.Label_DK8.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK8.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK8.Name = "Label_DK8"
        Me.Label_DK8.StandardBackColor = True
        Me.Label_DK8.StandardFont = True
        Me.Label_DK8.StandardForeColor = True
        '
        'panWind
        '
        Me.panWind.AccessibleDescription = Nothing
        Me.panWind.AccessibleName = Nothing
        resources.ApplyResources(Me.panWind, "panWind")
        Me.panWind.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panWind.BackgroundImage = Nothing
        Me.panWind.BorderColor = System.Drawing.Color.Navy
        Me.panWind.BorderWidth = 2
        Me.panWind.Controls.Add(Me.lblWindPhi)
        Me.panWind.Controls.Add(Me.lblWindV)
        Me.panWind.Controls.Add(Me.lblWindConst)
        Me.panWind.Controls.Add(Me.Label_DK4)
        Me.panWind.Controls.Add(Me.Label_DK3)
        Me.panWind.Controls.Add(Me.Label_DK15)
        Me.panWind.Controls.Add(Me.Label_DK2)
        Me.panWind.ForeColor = System.Drawing.Color.Navy
        Me.panWind.Image = Nothing
        Me.panWind.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWind.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panWind.Name = "panWind"
        Me.panWind.Typ = BelneNix.Panel_DK.enumTyp.OuterPanel
        '
        'lblWindPhi
        '
        Me.lblWindPhi.AccessibleDescription = Nothing
        Me.lblWindPhi.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWindPhi, "lblWindPhi")
        Me.lblWindPhi.BackColor = System.Drawing.Color.Transparent
        Me.lblWindPhi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWindPhi.ForeColor = System.Drawing.Color.Navy
        Me.lblWindPhi.Name = "lblWindPhi"
        Me.lblWindPhi.StandardBackColor = True
        Me.lblWindPhi.StandardFont = True
        Me.lblWindPhi.StandardForeColor = True
        '
        'lblWindV
        '
        Me.lblWindV.AccessibleDescription = Nothing
        Me.lblWindV.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWindV, "lblWindV")
        Me.lblWindV.BackColor = System.Drawing.Color.Transparent
        Me.lblWindV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWindV.ForeColor = System.Drawing.Color.Navy
        Me.lblWindV.Name = "lblWindV"
        Me.lblWindV.StandardBackColor = True
        Me.lblWindV.StandardFont = True
        Me.lblWindV.StandardForeColor = True
        '
        'lblWindConst
        '
        Me.lblWindConst.AccessibleDescription = Nothing
        Me.lblWindConst.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWindConst, "lblWindConst")
        Me.lblWindConst.BackColor = System.Drawing.Color.Transparent
        Me.lblWindConst.ForeColor = System.Drawing.Color.Navy
        Me.lblWindConst.Name = "lblWindConst"
        Me.lblWindConst.StandardBackColor = True
        Me.lblWindConst.StandardFont = True
        Me.lblWindConst.StandardForeColor = True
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
        'Label_DK15
        '
        Me.Label_DK15.AccessibleDescription = Nothing
        Me.Label_DK15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label_DK15, "Label_DK15")
        Me.Label_DK15.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK15.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK15.Name = "Label_DK15"
        Me.Label_DK15.StandardBackColor = True
        Me.Label_DK15.StandardFont = True
        Me.Label_DK15.StandardForeColor = True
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
        'lblGrib
        '
        Me.lblGrib.AccessibleDescription = Nothing
        Me.lblGrib.AccessibleName = Nothing
        resources.ApplyResources(Me.lblGrib, "lblGrib")
        Me.lblGrib.BackColor = System.Drawing.Color.Transparent
        Me.lblGrib.ForeColor = System.Drawing.Color.Navy
        Me.lblGrib.Name = "lblGrib"
        Me.lblGrib.StandardBackColor = True
        Me.lblGrib.StandardFont = True
        Me.lblGrib.StandardForeColor = True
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
        'frmRoutenOptmierung
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.panOpt)
        Me.Controls.Add(Me.grdPunkte)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoutenOptmierung"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.grdPunkte, 0)
        Me.Controls.SetChildIndex(Me.panOpt, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        CType(Me.grdPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panOpt.ResumeLayout(False)
        Me.panOpt.PerformLayout()
        Me.panFlow.ResumeLayout(False)
        Me.panFlow.PerformLayout()
        Me.panWind.ResumeLayout(False)
        Me.panWind.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnParam As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents grdPunkte As BelneNix.Grid_DK
    Friend WithEvents panOpt As BelneNix.Panel_DK
    Friend WithEvents lblGrib As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents panFlow As BelneNix.Panel_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents Label_DK7 As BelneNix.Label_DK
    Friend WithEvents Label_DK8 As BelneNix.Label_DK
    Friend WithEvents panWind As BelneNix.Panel_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK15 As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents lblFlowConst As BelneNix.Label_DK
    Friend WithEvents lblWindConst As BelneNix.Label_DK
    Friend WithEvents lblWindPhi As BelneNix.Label_DK
    Friend WithEvents lblWindV As BelneNix.Label_DK
    Friend WithEvents lblFlowPhi As BelneNix.Label_DK
    Friend WithEvents lblFlowV As BelneNix.Label_DK
End Class
