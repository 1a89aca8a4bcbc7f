<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDKImport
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDKImport))
        Me.progBar = New System.Windows.Forms.ProgressBar()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.timStart = New System.Windows.Forms.Timer(Me.components)
        Me.lblHafenfotos = New System.Windows.Forms.Label()
        Me.btnOk = New BelneNix.StandardButton_dk()
        Me.lblHafenhandbuch = New System.Windows.Forms.Label()
        Me.lblDetailplaene = New System.Windows.Forms.Label()
        Me.lblKarten = New System.Windows.Forms.Label()
        Me.lblWegpunkte = New System.Windows.Forms.Label()
        Me.timRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.lblKatalogupdate = New System.Windows.Forms.Label()
        Me.lblFreischaltung = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'progBar
        '
        Me.progBar.AccessibleDescription = Nothing
        Me.progBar.AccessibleName = Nothing
        resources.ApplyResources(Me.progBar, "progBar")
        Me.progBar.BackgroundImage = Nothing
        Me.progBar.Font = Nothing
        Me.progBar.Name = "progBar"
        '
        'lblInfo
        '
        Me.lblInfo.AccessibleDescription = Nothing
        Me.lblInfo.AccessibleName = Nothing
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.BackColor = System.Drawing.Color.White
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Name = "lblInfo"
        '
        'timStart
        '
        '
        'lblHafenfotos
        '
        Me.lblHafenfotos.AccessibleDescription = Nothing
        Me.lblHafenfotos.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHafenfotos, "lblHafenfotos")
        Me.lblHafenfotos.BackColor = System.Drawing.Color.Silver
        Me.lblHafenfotos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHafenfotos.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblHafenfotos.Name = "lblHafenfotos"
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = Nothing
        Me.btnOk.AccessibleName = Nothing
        Me.btnOk.AlwaysDisabled = False
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.BackColor = System.Drawing.Color.Transparent
        Me.btnOk.BackgroundImage = Nothing
        Me.btnOk.BorderColor = System.Drawing.Color.LightGray
        Me.btnOk.CheckButton = False
        Me.btnOk.Checked = False
        Me.btnOk.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOk.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOk.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnOk.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnOk.CornerRoundness = 100
        Me.btnOk.ForeColor = System.Drawing.Color.Navy
        Me.btnOk.IlluminationAngle = 85
        Me.btnOk.ImageChecked = Nothing
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOk.InverseColors = False
        Me.btnOk.MenuElement = False
        Me.btnOk.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Opacity = 100
        Me.btnOk.OpacityOnChecked = 100
        Me.btnOk.OpacityOnMouseMove = 100
        Me.btnOk.PressButton = False
        Me.btnOk.PressButtonDelayFirstEvent = True
        Me.btnOk.PressButtonIntervall = 100
        Me.btnOk.RadioButton = False
        Me.btnOk.RadioButtonKennung = ""
        Me.btnOk.StandardBlendMode = True
        Me.btnOk.StandardBorderSize = True
        Me.btnOk.StandardBorderWidth3D = True
        Me.btnOk.StandardCornerRoundness = True
        Me.btnOk.StandardForeColor = True
        Me.btnOk.StandardHeight = True
        Me.btnOk.StandardIlluminationAngle = True
        Me.btnOk.StandardWidth = True
        Me.btnOk.Typ = BelneNix.StandardButton_dk.enumButtonTyp.Normal
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'lblHafenhandbuch
        '
        Me.lblHafenhandbuch.AccessibleDescription = Nothing
        Me.lblHafenhandbuch.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHafenhandbuch, "lblHafenhandbuch")
        Me.lblHafenhandbuch.BackColor = System.Drawing.Color.Silver
        Me.lblHafenhandbuch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHafenhandbuch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblHafenhandbuch.Name = "lblHafenhandbuch"
        '
        'lblDetailplaene
        '
        Me.lblDetailplaene.AccessibleDescription = Nothing
        Me.lblDetailplaene.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDetailplaene, "lblDetailplaene")
        Me.lblDetailplaene.BackColor = System.Drawing.Color.Silver
        Me.lblDetailplaene.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDetailplaene.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblDetailplaene.Name = "lblDetailplaene"
        '
        'lblKarten
        '
        Me.lblKarten.AccessibleDescription = Nothing
        Me.lblKarten.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKarten, "lblKarten")
        Me.lblKarten.BackColor = System.Drawing.Color.Silver
        Me.lblKarten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKarten.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblKarten.Name = "lblKarten"
        '
        'lblWegpunkte
        '
        Me.lblWegpunkte.AccessibleDescription = Nothing
        Me.lblWegpunkte.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWegpunkte, "lblWegpunkte")
        Me.lblWegpunkte.BackColor = System.Drawing.Color.Silver
        Me.lblWegpunkte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWegpunkte.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblWegpunkte.Name = "lblWegpunkte"
        '
        'timRefresh
        '
        Me.timRefresh.Interval = 30000
        '
        'lblKatalogupdate
        '
        Me.lblKatalogupdate.AccessibleDescription = Nothing
        Me.lblKatalogupdate.AccessibleName = Nothing
        resources.ApplyResources(Me.lblKatalogupdate, "lblKatalogupdate")
        Me.lblKatalogupdate.BackColor = System.Drawing.Color.Silver
        Me.lblKatalogupdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKatalogupdate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblKatalogupdate.Name = "lblKatalogupdate"
        '
        'lblFreischaltung
        '
        Me.lblFreischaltung.AccessibleDescription = Nothing
        Me.lblFreischaltung.AccessibleName = Nothing
        resources.ApplyResources(Me.lblFreischaltung, "lblFreischaltung")
        Me.lblFreischaltung.BackColor = System.Drawing.Color.Silver
        Me.lblFreischaltung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFreischaltung.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFreischaltung.Name = "lblFreischaltung"
        '
        'frmDKImport
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.ControlBox = False
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.lblFreischaltung)
        Me.Controls.Add(Me.lblWegpunkte)
        Me.Controls.Add(Me.lblKatalogupdate)
        Me.Controls.Add(Me.lblDetailplaene)
        Me.Controls.Add(Me.lblKarten)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblHafenhandbuch)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblHafenfotos)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDKImport"
        Me.TitelBar = False
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.lblHafenfotos, 0)
        Me.Controls.SetChildIndex(Me.lblInfo, 0)
        Me.Controls.SetChildIndex(Me.lblHafenhandbuch, 0)
        Me.Controls.SetChildIndex(Me.btnOk, 0)
        Me.Controls.SetChildIndex(Me.lblKarten, 0)
        Me.Controls.SetChildIndex(Me.lblDetailplaene, 0)
        Me.Controls.SetChildIndex(Me.lblKatalogupdate, 0)
        Me.Controls.SetChildIndex(Me.lblWegpunkte, 0)
        Me.Controls.SetChildIndex(Me.lblFreischaltung, 0)
        Me.Controls.SetChildIndex(Me.progBar, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents progBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents timStart As System.Windows.Forms.Timer
    Friend WithEvents lblHafenfotos As System.Windows.Forms.Label
    Friend WithEvents btnOk As BelneNix.StandardButton_dk
    Friend WithEvents lblHafenhandbuch As System.Windows.Forms.Label
    Friend WithEvents lblDetailplaene As System.Windows.Forms.Label
    Friend WithEvents lblKarten As System.Windows.Forms.Label
    Friend WithEvents lblWegpunkte As System.Windows.Forms.Label
    Friend WithEvents timRefresh As System.Windows.Forms.Timer
    Friend WithEvents lblKatalogupdate As System.Windows.Forms.Label
    Friend WithEvents lblFreischaltung As System.Windows.Forms.Label
End Class
