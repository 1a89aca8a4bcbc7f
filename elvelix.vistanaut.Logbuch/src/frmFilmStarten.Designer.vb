<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilmStarten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFilmStarten))
        Me.btnCancel = New BelneNix.StandardButton_dk()
        Me.btnOK = New BelneNix.StandardButton_dk()
        Me.DateEdit_Datum = New BelneNix.DateEdit_DK()
        Me.panFilm = New BelneNix.Panel_DK()
        Me.lblNoFilm = New BelneNix.Label_DK()
        CType(Me.DateEdit_Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFilm.SuspendLayout()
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
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Standard
        Me.btnCancel.UseVisualStyleBackColor = True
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
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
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
        'DateEdit_Datum
        '
        resources.ApplyResources(Me.DateEdit_Datum, "DateEdit_Datum")
        Me.DateEdit_Datum.AccessibleDescription = Nothing
        Me.DateEdit_Datum.AccessibleName = Nothing
        Me.DateEdit_Datum.BackColor = System.Drawing.Color.Ivory
        Me.DateEdit_Datum.BackgroundImage = Nothing
        '
        '
        '
        Me.DateEdit_Datum.Calendar.AccessibleDescription = Nothing
        Me.DateEdit_Datum.Calendar.AccessibleName = Nothing
        Me.DateEdit_Datum.Calendar.BackgroundImage = Nothing
        Me.DateEdit_Datum.Calendar.BackgroundImageLayout = CType(resources.GetObject("DateEdit_Datum.Calendar.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.DateEdit_Datum.Calendar.FirstDayOfWeek = CType(resources.GetObject("DateEdit_Datum.Calendar.FirstDayOfWeek"), System.Windows.Forms.Day)
        Me.DateEdit_Datum.Calendar.Font = Nothing
        Me.DateEdit_Datum.Calendar.ImeMode = CType(resources.GetObject("DateEdit_Datum.Calendar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DateEdit_Datum.Calendar.RightToLeft = CType(resources.GetObject("DateEdit_Datum.Calendar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DateEdit_Datum.Calendar.RightToLeftLayout = CType(resources.GetObject("DateEdit_Datum.Calendar.RightToLeftLayout"), Boolean)
        Me.DateEdit_Datum.Calendar.ShowClearButton = CType(resources.GetObject("DateEdit_Datum.Calendar.ShowClearButton"), Boolean)
        Me.DateEdit_Datum.Calendar.ShowTodayButton = CType(resources.GetObject("DateEdit_Datum.Calendar.ShowTodayButton"), Boolean)
        Me.DateEdit_Datum.Calendar.ShowWeekNumbers = CType(resources.GetObject("DateEdit_Datum.Calendar.ShowWeekNumbers"), Boolean)
        Me.DateEdit_Datum.DisplayFormat.Inherit = CType(resources.GetObject("DateEdit_Datum.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.DateEdit_Datum.EditFormat.Inherit = CType(resources.GetObject("DateEdit_Datum.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.DateEdit_Datum.EditMask = Nothing
        Me.DateEdit_Datum.ErrorInfo.BeepOnError = CType(resources.GetObject("DateEdit_Datum.ErrorInfo.BeepOnError"), Boolean)
        Me.DateEdit_Datum.ErrorInfo.ErrorMessage = resources.GetString("DateEdit_Datum.ErrorInfo.ErrorMessage")
        Me.DateEdit_Datum.ErrorInfo.ErrorMessageCaption = resources.GetString("DateEdit_Datum.ErrorInfo.ErrorMessageCaption")
        Me.DateEdit_Datum.ErrorInfo.ShowErrorMessage = CType(resources.GetObject("DateEdit_Datum.ErrorInfo.ShowErrorMessage"), Boolean)
        Me.DateEdit_Datum.ForeColor = System.Drawing.Color.Navy
        Me.DateEdit_Datum.MaskInfo.AutoTabWhenFilled = CType(resources.GetObject("DateEdit_Datum.MaskInfo.AutoTabWhenFilled"), Boolean)
        Me.DateEdit_Datum.MaskInfo.CopyWithLiterals = CType(resources.GetObject("DateEdit_Datum.MaskInfo.CopyWithLiterals"), Boolean)
        Me.DateEdit_Datum.MaskInfo.Inherit = CType(resources.GetObject("DateEdit_Datum.MaskInfo.Inherit"), C1.Win.C1Input.MaskInfoInheritFlags)
        Me.DateEdit_Datum.MaskInfo.PromptChar = CType(resources.GetObject("DateEdit_Datum.MaskInfo.PromptChar"), Char)
        Me.DateEdit_Datum.MaskInfo.ShowLiterals = CType(resources.GetObject("DateEdit_Datum.MaskInfo.ShowLiterals"), C1.Win.C1Input.ShowLiteralsEnum)
        Me.DateEdit_Datum.MaskInfo.StoredEmptyChar = CType(resources.GetObject("DateEdit_Datum.MaskInfo.StoredEmptyChar"), Char)
        Me.DateEdit_Datum.Name = "DateEdit_Datum"
        Me.DateEdit_Datum.ParseInfo.DateTimeStyle = CType(resources.GetObject("DateEdit_Datum.ParseInfo.DateTimeStyle"), C1.Win.C1Input.DateTimeStyleFlags)
        Me.DateEdit_Datum.ParseInfo.Inherit = CType(resources.GetObject("DateEdit_Datum.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.DateEdit_Datum.PostValidation.Inherit = CType(resources.GetObject("DateEdit_Datum.PostValidation.Inherit"), C1.Win.C1Input.PostValidationInheritFlags)
        Me.DateEdit_Datum.PostValidation.Validation = CType(resources.GetObject("DateEdit_Datum.PostValidation.Validation"), C1.Win.C1Input.PostValidationTypeEnum)
        Me.DateEdit_Datum.PreValidation.Inherit = CType(resources.GetObject("DateEdit_Datum.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        Me.DateEdit_Datum.PreValidation.ItemSeparator = resources.GetString("DateEdit_Datum.PreValidation.ItemSeparator")
        Me.DateEdit_Datum.PreValidation.PatternString = resources.GetString("DateEdit_Datum.PreValidation.PatternString")
        Me.DateEdit_Datum.PreValidation.RegexOptions = CType(resources.GetObject("DateEdit_Datum.PreValidation.RegexOptions"), C1.Win.C1Input.RegexOptionFlags)
        Me.DateEdit_Datum.PreValidation.Validation = CType(resources.GetObject("DateEdit_Datum.PreValidation.Validation"), C1.Win.C1Input.PreValidationTypeEnum)
        Me.DateEdit_Datum.Tag = Nothing
        '
        'panFilm
        '
        Me.panFilm.AccessibleDescription = Nothing
        Me.panFilm.AccessibleName = Nothing
        resources.ApplyResources(Me.panFilm, "panFilm")
        Me.panFilm.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panFilm.BackgroundImage = Nothing
        Me.panFilm.BorderColor = System.Drawing.Color.Navy
        Me.panFilm.BorderWidth = 2
        Me.panFilm.Controls.Add(Me.lblNoFilm)
        Me.panFilm.ForeColor = System.Drawing.Color.Navy
        Me.panFilm.Image = Nothing
        Me.panFilm.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panFilm.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panFilm.Name = "panFilm"
        Me.panFilm.Typ = BelneNix.Panel_DK.enumTyp.Standard
        '
        'lblNoFilm
        '
        Me.lblNoFilm.AccessibleDescription = Nothing
        Me.lblNoFilm.AccessibleName = Nothing
        resources.ApplyResources(Me.lblNoFilm, "lblNoFilm")
        Me.lblNoFilm.BackColor = System.Drawing.Color.Transparent
        Me.lblNoFilm.ForeColor = System.Drawing.Color.Navy
        Me.lblNoFilm.Name = "lblNoFilm"
        Me.lblNoFilm.StandardBackColor = True
        Me.lblNoFilm.StandardFont = True
        Me.lblNoFilm.StandardForeColor = True
        '
        'frmFilmStarten
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.panFilm)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.DateEdit_Datum)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilmStarten"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.DateEdit_Datum, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.panFilm, 0)
        CType(Me.DateEdit_Datum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFilm.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents DateEdit_Datum As BelneNix.DateEdit_DK
    Friend WithEvents panFilm As BelneNix.Panel_DK
    Friend WithEvents lblNoFilm As BelneNix.Label_DK
End Class
