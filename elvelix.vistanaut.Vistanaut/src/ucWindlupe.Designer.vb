<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWindlupe
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucWindlupe))
        Me.lblWWR = New BelneNix.Label_DK
        Me.lblSWG = New BelneNix.Label_DK
        Me.lblTiefeEinh = New BelneNix.Label_DK
        Me.lblWWG = New BelneNix.Label_DK
        Me.lblLogEinh = New BelneNix.Label_DK
        Me.lblLog = New BelneNix.Label_DK
        Me.lblWWGEinh = New BelneNix.Label_DK
        Me.lblTiefe = New BelneNix.Label_DK
        Me.lblWWREinh = New BelneNix.Label_DK
        Me.lblSWGTitel = New BelneNix.Label_DK
        Me.lblSWGEinh = New BelneNix.Label_DK
        Me.lblWWRTitel = New BelneNix.Label_DK
        Me.lblTiefeTitel = New BelneNix.Label_DK
        Me.lblWWGTitel = New BelneNix.Label_DK
        Me.lblLogTitel = New BelneNix.Label_DK
        Me.lblSWR = New BelneNix.Label_DK
        Me.pan = New BelneNix.PanelMenu_DK
        Me.panBild = New BelneNix.PanelMenu_DK
        Me.pan.SuspendLayout()
        Me.panBild.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWWR
        '
        Me.lblWWR.AccessibleDescription = Nothing
        Me.lblWWR.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWWR, "lblWWR")
        Me.lblWWR.BackColor = System.Drawing.Color.Transparent
        Me.lblWWR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWWR.ForeColor = System.Drawing.Color.Navy
        Me.lblWWR.Name = "lblWWR"
        Me.lblWWR.StandardBackColor = True
        Me.lblWWR.StandardFont = False
        Me.lblWWR.StandardForeColor = True
        '
        'lblSWG
        '
        Me.lblSWG.AccessibleDescription = Nothing
        Me.lblSWG.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSWG, "lblSWG")
        Me.lblSWG.BackColor = System.Drawing.Color.Transparent
        Me.lblSWG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSWG.ForeColor = System.Drawing.Color.Navy
        Me.lblSWG.Name = "lblSWG"
        Me.lblSWG.StandardBackColor = True
        Me.lblSWG.StandardFont = False
        Me.lblSWG.StandardForeColor = True
        '
        'lblTiefeEinh
        '
        Me.lblTiefeEinh.AccessibleDescription = Nothing
        Me.lblTiefeEinh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTiefeEinh, "lblTiefeEinh")
        Me.lblTiefeEinh.BackColor = System.Drawing.Color.Transparent
        Me.lblTiefeEinh.ForeColor = System.Drawing.Color.Navy
        Me.lblTiefeEinh.Name = "lblTiefeEinh"
        Me.lblTiefeEinh.StandardBackColor = True
        Me.lblTiefeEinh.StandardFont = False
        Me.lblTiefeEinh.StandardForeColor = True
        '
        'lblWWG
        '
        Me.lblWWG.AccessibleDescription = Nothing
        Me.lblWWG.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWWG, "lblWWG")
        Me.lblWWG.BackColor = System.Drawing.Color.Transparent
        Me.lblWWG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWWG.ForeColor = System.Drawing.Color.Navy
        Me.lblWWG.Name = "lblWWG"
        Me.lblWWG.StandardBackColor = True
        Me.lblWWG.StandardFont = False
        Me.lblWWG.StandardForeColor = True
        '
        'lblLogEinh
        '
        Me.lblLogEinh.AccessibleDescription = Nothing
        Me.lblLogEinh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLogEinh, "lblLogEinh")
        Me.lblLogEinh.BackColor = System.Drawing.Color.Transparent
        Me.lblLogEinh.ForeColor = System.Drawing.Color.Navy
        Me.lblLogEinh.Name = "lblLogEinh"
        Me.lblLogEinh.StandardBackColor = True
        Me.lblLogEinh.StandardFont = False
        Me.lblLogEinh.StandardForeColor = True
        '
        'lblLog
        '
        Me.lblLog.AccessibleDescription = Nothing
        Me.lblLog.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLog, "lblLog")
        Me.lblLog.BackColor = System.Drawing.Color.Transparent
        Me.lblLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLog.ForeColor = System.Drawing.Color.Navy
        Me.lblLog.Name = "lblLog"
        Me.lblLog.StandardBackColor = True
        Me.lblLog.StandardFont = False
        Me.lblLog.StandardForeColor = True
        '
        'lblWWGEinh
        '
        Me.lblWWGEinh.AccessibleDescription = Nothing
        Me.lblWWGEinh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWWGEinh, "lblWWGEinh")
        Me.lblWWGEinh.BackColor = System.Drawing.Color.Transparent
        Me.lblWWGEinh.ForeColor = System.Drawing.Color.Navy
        Me.lblWWGEinh.Name = "lblWWGEinh"
        Me.lblWWGEinh.StandardBackColor = True
        Me.lblWWGEinh.StandardFont = False
        Me.lblWWGEinh.StandardForeColor = True
        '
        'lblTiefe
        '
        Me.lblTiefe.AccessibleDescription = Nothing
        Me.lblTiefe.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTiefe, "lblTiefe")
        Me.lblTiefe.BackColor = System.Drawing.Color.Transparent
        Me.lblTiefe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTiefe.ForeColor = System.Drawing.Color.Navy
        Me.lblTiefe.Name = "lblTiefe"
        Me.lblTiefe.StandardBackColor = True
        Me.lblTiefe.StandardFont = False
        Me.lblTiefe.StandardForeColor = True
        '
        'lblWWREinh
        '
        Me.lblWWREinh.AccessibleDescription = Nothing
        Me.lblWWREinh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWWREinh, "lblWWREinh")
        Me.lblWWREinh.BackColor = System.Drawing.Color.Transparent
        Me.lblWWREinh.ForeColor = System.Drawing.Color.Navy
        Me.lblWWREinh.Name = "lblWWREinh"
        Me.lblWWREinh.StandardBackColor = True
        Me.lblWWREinh.StandardFont = False
        Me.lblWWREinh.StandardForeColor = True
        '
        'lblSWGTitel
        '
        Me.lblSWGTitel.AccessibleDescription = Nothing
        Me.lblSWGTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSWGTitel, "lblSWGTitel")
        Me.lblSWGTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblSWGTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblSWGTitel.Name = "lblSWGTitel"
        Me.lblSWGTitel.StandardBackColor = True
        Me.lblSWGTitel.StandardFont = False
        Me.lblSWGTitel.StandardForeColor = True
        '
        'lblSWGEinh
        '
        Me.lblSWGEinh.AccessibleDescription = Nothing
        Me.lblSWGEinh.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSWGEinh, "lblSWGEinh")
        Me.lblSWGEinh.BackColor = System.Drawing.Color.Transparent
        Me.lblSWGEinh.ForeColor = System.Drawing.Color.Navy
        Me.lblSWGEinh.Name = "lblSWGEinh"
        Me.lblSWGEinh.StandardBackColor = True
        Me.lblSWGEinh.StandardFont = False
        Me.lblSWGEinh.StandardForeColor = True
        '
        'lblWWRTitel
        '
        Me.lblWWRTitel.AccessibleDescription = Nothing
        Me.lblWWRTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWWRTitel, "lblWWRTitel")
        Me.lblWWRTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblWWRTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblWWRTitel.Name = "lblWWRTitel"
        Me.lblWWRTitel.StandardBackColor = True
        Me.lblWWRTitel.StandardFont = False
        Me.lblWWRTitel.StandardForeColor = True
        '
        'lblTiefeTitel
        '
        Me.lblTiefeTitel.AccessibleDescription = Nothing
        Me.lblTiefeTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTiefeTitel, "lblTiefeTitel")
        Me.lblTiefeTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTiefeTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblTiefeTitel.Name = "lblTiefeTitel"
        Me.lblTiefeTitel.StandardBackColor = True
        Me.lblTiefeTitel.StandardFont = False
        Me.lblTiefeTitel.StandardForeColor = True
        '
        'lblWWGTitel
        '
        Me.lblWWGTitel.AccessibleDescription = Nothing
        Me.lblWWGTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblWWGTitel, "lblWWGTitel")
        Me.lblWWGTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblWWGTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblWWGTitel.Name = "lblWWGTitel"
        Me.lblWWGTitel.StandardBackColor = True
        Me.lblWWGTitel.StandardFont = False
        Me.lblWWGTitel.StandardForeColor = True
        '
        'lblLogTitel
        '
        Me.lblLogTitel.AccessibleDescription = Nothing
        Me.lblLogTitel.AccessibleName = Nothing
        resources.ApplyResources(Me.lblLogTitel, "lblLogTitel")
        Me.lblLogTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblLogTitel.ForeColor = System.Drawing.Color.Navy
        Me.lblLogTitel.Name = "lblLogTitel"
        Me.lblLogTitel.StandardBackColor = True
        Me.lblLogTitel.StandardFont = False
        Me.lblLogTitel.StandardForeColor = True
        '
        'lblSWR
        '
        Me.lblSWR.AccessibleDescription = Nothing
        Me.lblSWR.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSWR, "lblSWR")
        Me.lblSWR.BackColor = System.Drawing.Color.Transparent
        Me.lblSWR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSWR.ForeColor = System.Drawing.Color.Navy
        Me.lblSWR.Name = "lblSWR"
        Me.lblSWR.StandardBackColor = True
        Me.lblSWR.StandardFont = False
        Me.lblSWR.StandardForeColor = True
        '
        'pan
        '
        Me.pan.AccessibleDescription = Nothing
        Me.pan.AccessibleName = Nothing
        resources.ApplyResources(Me.pan, "pan")
        Me.pan.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.pan.BackgroundImage = Nothing
        Me.pan.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.pan.BorderWidth = 3
        Me.pan.Controls.Add(Me.lblSWR)
        Me.pan.Controls.Add(Me.lblTiefeEinh)
        Me.pan.Controls.Add(Me.lblLogEinh)
        Me.pan.Controls.Add(Me.lblWWGEinh)
        Me.pan.Controls.Add(Me.lblWWREinh)
        Me.pan.Controls.Add(Me.lblSWGEinh)
        Me.pan.Controls.Add(Me.panBild)
        Me.pan.Font = Nothing
        Me.pan.Image = Nothing
        Me.pan.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan.Name = "pan"
        Me.pan.Typ = BelneNix.PanelMenu_DK.enumTyp.std
        '
        'panBild
        '
        Me.panBild.AccessibleDescription = Nothing
        Me.panBild.AccessibleName = Nothing
        resources.ApplyResources(Me.panBild, "panBild")
        Me.panBild.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panBild.BackgroundImage = Nothing
        Me.panBild.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panBild.BorderWidth = 3
        Me.panBild.Controls.Add(Me.lblWWR)
        Me.panBild.Controls.Add(Me.lblSWG)
        Me.panBild.Controls.Add(Me.lblWWG)
        Me.panBild.Controls.Add(Me.lblLog)
        Me.panBild.Controls.Add(Me.lblTiefe)
        Me.panBild.Controls.Add(Me.lblLogTitel)
        Me.panBild.Controls.Add(Me.lblWWGTitel)
        Me.panBild.Controls.Add(Me.lblTiefeTitel)
        Me.panBild.Controls.Add(Me.lblWWRTitel)
        Me.panBild.Controls.Add(Me.lblSWGTitel)
        Me.panBild.Cursor = System.Windows.Forms.Cursors.No
        Me.panBild.Font = Nothing
        Me.panBild.Image = My.Resources.Resources.Windzeig
        Me.panBild.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.panBild.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.panBild.Name = "panBild"
        Me.panBild.Typ = BelneNix.PanelMenu_DK.enumTyp.std
        '
        'ucWindlupe
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.pan)
        Me.Font = Nothing
        Me.Name = "ucWindlupe"
        Me.pan.ResumeLayout(False)
        Me.panBild.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWWGTitel As BelneNix.Label_DK
    Friend WithEvents lblWWRTitel As BelneNix.Label_DK
    Friend WithEvents lblSWGTitel As BelneNix.Label_DK
    Friend WithEvents lblTiefe As BelneNix.Label_DK
    Friend WithEvents lblLog As BelneNix.Label_DK
    Friend WithEvents lblWWG As BelneNix.Label_DK
    Friend WithEvents lblWWR As BelneNix.Label_DK
    Friend WithEvents lblSWG As BelneNix.Label_DK
    Friend WithEvents lblLogTitel As BelneNix.Label_DK
    Friend WithEvents lblTiefeTitel As BelneNix.Label_DK
    Friend WithEvents lblTiefeEinh As BelneNix.Label_DK
    Friend WithEvents lblLogEinh As BelneNix.Label_DK
    Friend WithEvents lblWWGEinh As BelneNix.Label_DK
    Friend WithEvents lblWWREinh As BelneNix.Label_DK
    Friend WithEvents lblSWGEinh As BelneNix.Label_DK
    Friend WithEvents lblSWR As BelneNix.Label_DK
    Friend WithEvents pan As BelneNix.PanelMenu_DK
    Friend WithEvents panBild As BelneNix.PanelMenu_DK

End Class
