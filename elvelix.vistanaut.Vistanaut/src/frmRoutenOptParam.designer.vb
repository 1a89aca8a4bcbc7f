<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoutenOptParam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoutenOptParam))
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.btnOptimierung = New BelneNix.StandardButton_dk
        Me.panOpt = New BelneNix.Panel_DK
        Me.panFlow = New BelneNix.Panel_DK
        Me.Label_DK5 = New BelneNix.Label_DK
        Me.Label_DK6 = New BelneNix.Label_DK
        Me.nudPhiFlow = New BelneNix.NumericUpDown_DK
        Me.Label_DK7 = New BelneNix.Label_DK
        Me.Label_DK8 = New BelneNix.Label_DK
        Me.nudVFlow = New BelneNix.NumericUpDown_DK
        Me.chkFlowConst = New BelneNix.CheckBox_DK
        Me.chkWindConst = New BelneNix.CheckBox_DK
        Me.panWind = New BelneNix.Panel_DK
        Me.Label_DK4 = New BelneNix.Label_DK
        Me.Label_DK3 = New BelneNix.Label_DK
        Me.nudPhiWind = New BelneNix.NumericUpDown_DK
        Me.Label_DK15 = New BelneNix.Label_DK
        Me.Label_DK2 = New BelneNix.Label_DK
        Me.nudVWind = New BelneNix.NumericUpDown_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.datStart = New BelneNix.DateEdit_DK
        Me.panProgress = New BelneNix.Panel_DK
        Me.progBar = New System.Windows.Forms.ProgressBar
        Me.btnOpt_Cancel = New BelneNix.Button_DK
        Me.lblSchrittNr = New BelneNix.Label_DK
        Me.lblStatus = New BelneNix.Label_DK
        Me.panOpt.SuspendLayout()
        Me.panFlow.SuspendLayout()
        CType(Me.nudPhiFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panWind.SuspendLayout()
        CType(Me.nudPhiWind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVWind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panProgress.SuspendLayout()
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
        'btnOptimierung
        '
        Me.btnOptimierung.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOptimierung, "btnOptimierung")
        Me.btnOptimierung.BorderColor = System.Drawing.Color.LightGray
        Me.btnOptimierung.CheckButton = False
        Me.btnOptimierung.Checked = False
        Me.btnOptimierung.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOptimierung.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOptimierung.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOptimierung.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOptimierung.CornerRoundness = 100
        Me.btnOptimierung.ForeColor = System.Drawing.Color.Navy
        Me.btnOptimierung.IlluminationAngle = 85
        Me.btnOptimierung.ImageChecked = Nothing
        Me.btnOptimierung.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOptimierung.InverseColors = False
        Me.btnOptimierung.MenuElement = False
        Me.btnOptimierung.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOptimierung.Name = "btnOptimierung"
        Me.btnOptimierung.Opacity = 100
        Me.btnOptimierung.OpacityOnChecked = 100
        Me.btnOptimierung.OpacityOnMouseMove = 100
        Me.btnOptimierung.PressButton = False
        Me.btnOptimierung.PressButtonDelayFirstEvent = True
        Me.btnOptimierung.PressButtonIntervall = 100
        Me.btnOptimierung.RadioButton = False
        Me.btnOptimierung.RadioButtonKennung = ""
        Me.btnOptimierung.StandardBlendMode = True
        Me.btnOptimierung.StandardBorderSize = True
        Me.btnOptimierung.StandardBorderWidth3D = True
        Me.btnOptimierung.StandardCornerRoundness = True
        Me.btnOptimierung.StandardForeColor = True
        Me.btnOptimierung.StandardHeight = True
        Me.btnOptimierung.StandardIlluminationAngle = True
        Me.btnOptimierung.StandardWidth = True
        Me.btnOptimierung.Typ = BelneNix.StandardButton_dk.enumButtonTyp.OK
        Me.btnOptimierung.UseVisualStyleBackColor = True
        '
        'panOpt
        '
        resources.ApplyResources(Me.panOpt, "panOpt")
        Me.panOpt.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panOpt.BorderColor = System.Drawing.Color.Navy
        Me.panOpt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panOpt.BorderWidth = 2
        Me.panOpt.Controls.Add(Me.panFlow)
        Me.panOpt.Controls.Add(Me.chkFlowConst)
        Me.panOpt.Controls.Add(Me.chkWindConst)
        Me.panOpt.Controls.Add(Me.panWind)
        Me.panOpt.Controls.Add(Me.Label_DK1)
        Me.panOpt.Controls.Add(Me.datStart)
        Me.panOpt.ForeColor = System.Drawing.Color.Navy
        Me.panOpt.Image = Nothing
        Me.panOpt.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panOpt.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panOpt.Name = "panOpt"
        Me.panOpt.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'panFlow
        '
        Me.panFlow.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panFlow.BorderColor = System.Drawing.Color.Navy
        Me.panFlow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFlow.BorderWidth = 2
        Me.panFlow.Controls.Add(Me.Label_DK5)
        Me.panFlow.Controls.Add(Me.Label_DK6)
        Me.panFlow.Controls.Add(Me.nudPhiFlow)
        Me.panFlow.Controls.Add(Me.Label_DK7)
        Me.panFlow.Controls.Add(Me.Label_DK8)
        Me.panFlow.Controls.Add(Me.nudVFlow)
        resources.ApplyResources(Me.panFlow, "panFlow")
        Me.panFlow.ForeColor = System.Drawing.Color.Navy
        Me.panFlow.Image = Nothing
        Me.panFlow.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panFlow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panFlow.Name = "panFlow"
        Me.panFlow.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'Label_DK5
        '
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
        resources.ApplyResources(Me.Label_DK6, "Label_DK6")
        Me.Label_DK6.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK6.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK6.Name = "Label_DK6"
        Me.Label_DK6.StandardBackColor = True
        Me.Label_DK6.StandardFont = True
        Me.Label_DK6.StandardForeColor = True
        '
        'nudPhiFlow
        '
        Me.nudPhiFlow.BackColor = System.Drawing.Color.Ivory
        Me.nudPhiFlow.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudPhiFlow, "nudPhiFlow")
        Me.nudPhiFlow.ForeColor = System.Drawing.Color.Navy
        Me.nudPhiFlow.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.nudPhiFlow.Name = "nudPhiFlow"
        '
        'Label_DK7
        '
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
        resources.ApplyResources(Me.Label_DK8, "Label_DK8")
        Me.Label_DK8.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK8.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK8.Name = "Label_DK8"
        Me.Label_DK8.StandardBackColor = True
        Me.Label_DK8.StandardFont = True
        Me.Label_DK8.StandardForeColor = True
        '
        'nudVFlow
        '
        Me.nudVFlow.BackColor = System.Drawing.Color.Ivory
        Me.nudVFlow.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVFlow.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVFlow, "nudVFlow")
        Me.nudVFlow.ForeColor = System.Drawing.Color.Navy
        Me.nudVFlow.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVFlow.Name = "nudVFlow"
        '
        'chkFlowConst
        '
        resources.ApplyResources(Me.chkFlowConst, "chkFlowConst")
        Me.chkFlowConst.BackColor = System.Drawing.Color.Transparent
        Me.chkFlowConst.Checked = True
        Me.chkFlowConst.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFlowConst.ForeColor = System.Drawing.Color.Navy
        Me.chkFlowConst.Name = "chkFlowConst"
        Me.chkFlowConst.UseVisualStyleBackColor = False
        '
        'chkWindConst
        '
        resources.ApplyResources(Me.chkWindConst, "chkWindConst")
        Me.chkWindConst.BackColor = System.Drawing.Color.Transparent
        Me.chkWindConst.ForeColor = System.Drawing.Color.Navy
        Me.chkWindConst.Name = "chkWindConst"
        Me.chkWindConst.UseVisualStyleBackColor = False
        '
        'panWind
        '
        Me.panWind.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panWind.BorderColor = System.Drawing.Color.Navy
        Me.panWind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panWind.BorderWidth = 2
        Me.panWind.Controls.Add(Me.Label_DK4)
        Me.panWind.Controls.Add(Me.Label_DK3)
        Me.panWind.Controls.Add(Me.nudPhiWind)
        Me.panWind.Controls.Add(Me.Label_DK15)
        Me.panWind.Controls.Add(Me.Label_DK2)
        Me.panWind.Controls.Add(Me.nudVWind)
        resources.ApplyResources(Me.panWind, "panWind")
        Me.panWind.ForeColor = System.Drawing.Color.Navy
        Me.panWind.Image = Nothing
        Me.panWind.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panWind.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panWind.Name = "panWind"
        Me.panWind.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'Label_DK4
        '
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
        resources.ApplyResources(Me.Label_DK3, "Label_DK3")
        Me.Label_DK3.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK3.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK3.Name = "Label_DK3"
        Me.Label_DK3.StandardBackColor = True
        Me.Label_DK3.StandardFont = True
        Me.Label_DK3.StandardForeColor = True
        '
        'nudPhiWind
        '
        Me.nudPhiWind.BackColor = System.Drawing.Color.Ivory
        Me.nudPhiWind.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        resources.ApplyResources(Me.nudPhiWind, "nudPhiWind")
        Me.nudPhiWind.ForeColor = System.Drawing.Color.Navy
        Me.nudPhiWind.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.nudPhiWind.Name = "nudPhiWind"
        '
        'Label_DK15
        '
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
        resources.ApplyResources(Me.Label_DK2, "Label_DK2")
        Me.Label_DK2.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK2.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK2.Name = "Label_DK2"
        Me.Label_DK2.StandardBackColor = True
        Me.Label_DK2.StandardFont = True
        Me.Label_DK2.StandardForeColor = True
        '
        'nudVWind
        '
        Me.nudVWind.BackColor = System.Drawing.Color.Ivory
        Me.nudVWind.BackColorButtons = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.nudVWind.DecimalPlaces = 2
        resources.ApplyResources(Me.nudVWind, "nudVWind")
        Me.nudVWind.ForeColor = System.Drawing.Color.Navy
        Me.nudVWind.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudVWind.Name = "nudVWind"
        Me.nudVWind.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_DK1
        '
        resources.ApplyResources(Me.Label_DK1, "Label_DK1")
        Me.Label_DK1.BackColor = System.Drawing.Color.Transparent
        Me.Label_DK1.ForeColor = System.Drawing.Color.Navy
        Me.Label_DK1.Name = "Label_DK1"
        Me.Label_DK1.StandardBackColor = True
        Me.Label_DK1.StandardFont = True
        Me.Label_DK1.StandardForeColor = True
        '
        'datStart
        '
        Me.datStart.BackColor = System.Drawing.Color.Ivory
        Me.datStart.Calendar.ImeMode = CType(resources.GetObject("datStart.Calendar.ImeMode"), System.Windows.Forms.ImeMode)
        resources.ApplyResources(Me.datStart, "datStart")
        Me.datStart.ForeColor = System.Drawing.Color.Navy
        Me.datStart.Name = "datStart"
        Me.datStart.Tag = Nothing
        '
        'panProgress
        '
        Me.panProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panProgress.BorderColor = System.Drawing.Color.Navy
        Me.panProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panProgress.BorderWidth = 2
        Me.panProgress.Controls.Add(Me.progBar)
        Me.panProgress.Controls.Add(Me.btnOpt_Cancel)
        Me.panProgress.Controls.Add(Me.lblSchrittNr)
        Me.panProgress.Controls.Add(Me.lblStatus)
        resources.ApplyResources(Me.panProgress, "panProgress")
        Me.panProgress.ForeColor = System.Drawing.Color.Navy
        Me.panProgress.Image = Nothing
        Me.panProgress.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panProgress.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panProgress.Name = "panProgress"
        Me.panProgress.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'progBar
        '
        resources.ApplyResources(Me.progBar, "progBar")
        Me.progBar.Name = "progBar"
        '
        'btnOpt_Cancel
        '
        Me.btnOpt_Cancel.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOpt_Cancel, "btnOpt_Cancel")
        Me.btnOpt_Cancel.BorderColor = System.Drawing.Color.LightGray
        Me.btnOpt_Cancel.CheckButton = False
        Me.btnOpt_Cancel.Checked = False
        Me.btnOpt_Cancel.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOpt_Cancel.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOpt_Cancel.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOpt_Cancel.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOpt_Cancel.CornerRoundness = 100
        Me.btnOpt_Cancel.ForeColor = System.Drawing.Color.Navy
        Me.btnOpt_Cancel.IlluminationAngle = 85
        Me.btnOpt_Cancel.Image = Nothing
        Me.btnOpt_Cancel.ImageChecked = Nothing
        Me.btnOpt_Cancel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnOpt_Cancel.InverseColors = False
        Me.btnOpt_Cancel.MenuElement = False
        Me.btnOpt_Cancel.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOpt_Cancel.Name = "btnOpt_Cancel"
        Me.btnOpt_Cancel.Opacity = 100
        Me.btnOpt_Cancel.OpacityOnChecked = 100
        Me.btnOpt_Cancel.OpacityOnMouseMove = 100
        Me.btnOpt_Cancel.PressButton = False
        Me.btnOpt_Cancel.PressButtonDelayFirstEvent = True
        Me.btnOpt_Cancel.PressButtonIntervall = 100
        Me.btnOpt_Cancel.RadioButton = False
        Me.btnOpt_Cancel.RadioButtonKennung = ""
        Me.btnOpt_Cancel.StandardBlendMode = True
        Me.btnOpt_Cancel.StandardBorderSize = True
        Me.btnOpt_Cancel.StandardBorderWidth3D = True
        Me.btnOpt_Cancel.StandardCornerRoundness = True
        Me.btnOpt_Cancel.StandardForeColor = True
        Me.btnOpt_Cancel.StandardIlluminationAngle = True
        Me.btnOpt_Cancel.UseVisualStyleBackColor = True
        '
        'lblSchrittNr
        '
        Me.lblSchrittNr.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSchrittNr, "lblSchrittNr")
        Me.lblSchrittNr.ForeColor = System.Drawing.Color.Navy
        Me.lblSchrittNr.Name = "lblSchrittNr"
        Me.lblSchrittNr.StandardBackColor = True
        Me.lblSchrittNr.StandardFont = True
        Me.lblSchrittNr.StandardForeColor = True
        '
        'lblStatus
        '
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.StandardBackColor = True
        Me.lblStatus.StandardFont = True
        Me.lblStatus.StandardForeColor = True
        '
        'frmRoutenOptParam
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOptimierung)
        Me.Controls.Add(Me.panProgress)
        Me.Controls.Add(Me.panOpt)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoutenOptParam"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.panOpt, 0)
        Me.Controls.SetChildIndex(Me.panProgress, 0)
        Me.Controls.SetChildIndex(Me.btnOptimierung, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.panOpt.ResumeLayout(False)
        Me.panOpt.PerformLayout()
        Me.panFlow.ResumeLayout(False)
        Me.panFlow.PerformLayout()
        CType(Me.nudPhiFlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panWind.ResumeLayout(False)
        Me.panWind.PerformLayout()
        CType(Me.nudPhiWind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVWind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panProgress.ResumeLayout(False)
        Me.panProgress.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnOptimierung As BelneNix.StandardButton_dk
    Friend WithEvents panOpt As BelneNix.Panel_DK
    Friend WithEvents panFlow As BelneNix.Panel_DK
    Friend WithEvents Label_DK5 As BelneNix.Label_DK
    Friend WithEvents Label_DK6 As BelneNix.Label_DK
    Friend WithEvents Label_DK7 As BelneNix.Label_DK
    Friend WithEvents Label_DK8 As BelneNix.Label_DK
    Friend WithEvents chkFlowConst As BelneNix.CheckBox_DK
    Friend WithEvents chkWindConst As BelneNix.CheckBox_DK
    Friend WithEvents panWind As BelneNix.Panel_DK
    Friend WithEvents Label_DK4 As BelneNix.Label_DK
    Friend WithEvents Label_DK3 As BelneNix.Label_DK
    Friend WithEvents Label_DK15 As BelneNix.Label_DK
    Friend WithEvents Label_DK2 As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents datStart As BelneNix.DateEdit_DK
    Friend WithEvents nudPhiFlow As BelneNix.NumericUpDown_DK
    Friend WithEvents nudVFlow As BelneNix.NumericUpDown_DK
    Friend WithEvents nudPhiWind As BelneNix.NumericUpDown_DK
    Friend WithEvents nudVWind As BelneNix.NumericUpDown_DK
    Friend WithEvents panProgress As BelneNix.Panel_DK
    Friend WithEvents lblStatus As BelneNix.Label_DK
    Friend WithEvents lblSchrittNr As BelneNix.Label_DK
    Friend WithEvents btnOpt_Cancel As BelneNix.Button_DK
    Friend WithEvents progBar As System.Windows.Forms.ProgressBar
End Class
