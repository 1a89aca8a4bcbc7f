<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumericalKeyb
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panBack = New BelneNix.Panel_DK
        Me.panTab = New BelneNix.Panel_DK
        Me.panDec = New BelneNix.Panel_DK
        Me.pan0 = New BelneNix.Panel_DK
        Me.pan3 = New BelneNix.Panel_DK
        Me.pan2 = New BelneNix.Panel_DK
        Me.pan1 = New BelneNix.Panel_DK
        Me.pan6 = New BelneNix.Panel_DK
        Me.pan5 = New BelneNix.Panel_DK
        Me.pan4 = New BelneNix.Panel_DK
        Me.pan9 = New BelneNix.Panel_DK
        Me.pan8 = New BelneNix.Panel_DK
        Me.pan7 = New BelneNix.Panel_DK
        Me.panBack.SuspendLayout()
        Me.SuspendLayout()
        '
        'panBack
        '
        Me.panBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panBack.BorderColor = System.Drawing.Color.Navy
        Me.panBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panBack.BorderWidth = 2
        Me.panBack.Controls.Add(Me.panTab)
        Me.panBack.Controls.Add(Me.panDec)
        Me.panBack.Controls.Add(Me.pan0)
        Me.panBack.Controls.Add(Me.pan3)
        Me.panBack.Controls.Add(Me.pan2)
        Me.panBack.Controls.Add(Me.pan1)
        Me.panBack.Controls.Add(Me.pan6)
        Me.panBack.Controls.Add(Me.pan5)
        Me.panBack.Controls.Add(Me.pan4)
        Me.panBack.Controls.Add(Me.pan9)
        Me.panBack.Controls.Add(Me.pan8)
        Me.panBack.Controls.Add(Me.pan7)
        Me.panBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panBack.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panBack.ForeColor = System.Drawing.Color.Navy
        Me.panBack.Image = Nothing
        Me.panBack.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panBack.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panBack.Location = New System.Drawing.Point(0, 0)
        Me.panBack.Name = "panBack"
        Me.panBack.Size = New System.Drawing.Size(112, 153)
        Me.panBack.TabIndex = 0
        Me.panBack.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'panTab
        '
        Me.panTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panTab.BorderColor = System.Drawing.Color.Navy
        Me.panTab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panTab.BorderWidth = 2
        Me.panTab.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panTab.ForeColor = System.Drawing.Color.Navy
        Me.panTab.Image = Nothing
        Me.panTab.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panTab.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panTab.Location = New System.Drawing.Point(3, 112)
        Me.panTab.Name = "panTab"
        Me.panTab.Size = New System.Drawing.Size(30, 30)
        Me.panTab.TabIndex = 22
        Me.panTab.Tag = "TAB"
        Me.panTab.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'panDec
        '
        Me.panDec.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panDec.BorderColor = System.Drawing.Color.Navy
        Me.panDec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panDec.BorderWidth = 2
        Me.panDec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panDec.ForeColor = System.Drawing.Color.Navy
        Me.panDec.Image = Nothing
        Me.panDec.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panDec.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panDec.Location = New System.Drawing.Point(40, 112)
        Me.panDec.Name = "panDec"
        Me.panDec.Size = New System.Drawing.Size(30, 30)
        Me.panDec.TabIndex = 21
        Me.panDec.Tag = "X"
        Me.panDec.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan0
        '
        Me.pan0.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan0.BorderColor = System.Drawing.Color.Navy
        Me.pan0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan0.BorderWidth = 2
        Me.pan0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan0.ForeColor = System.Drawing.Color.Navy
        Me.pan0.Image = Nothing
        Me.pan0.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan0.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan0.Location = New System.Drawing.Point(76, 112)
        Me.pan0.Name = "pan0"
        Me.pan0.Size = New System.Drawing.Size(30, 30)
        Me.pan0.TabIndex = 20
        Me.pan0.Tag = "0"
        Me.pan0.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan3
        '
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan3.BorderColor = System.Drawing.Color.Navy
        Me.pan3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan3.BorderWidth = 2
        Me.pan3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan3.ForeColor = System.Drawing.Color.Navy
        Me.pan3.Image = Nothing
        Me.pan3.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan3.Location = New System.Drawing.Point(76, 76)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(30, 30)
        Me.pan3.TabIndex = 19
        Me.pan3.Tag = "3"
        Me.pan3.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan2
        '
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan2.BorderColor = System.Drawing.Color.Navy
        Me.pan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan2.BorderWidth = 2
        Me.pan2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan2.ForeColor = System.Drawing.Color.Navy
        Me.pan2.Image = Nothing
        Me.pan2.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan2.Location = New System.Drawing.Point(40, 76)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(30, 30)
        Me.pan2.TabIndex = 18
        Me.pan2.Tag = "2"
        Me.pan2.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan1.BorderColor = System.Drawing.Color.Navy
        Me.pan1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan1.BorderWidth = 2
        Me.pan1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan1.ForeColor = System.Drawing.Color.Navy
        Me.pan1.Image = Nothing
        Me.pan1.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan1.Location = New System.Drawing.Point(4, 76)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(30, 30)
        Me.pan1.TabIndex = 17
        Me.pan1.Tag = "1"
        Me.pan1.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan6
        '
        Me.pan6.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan6.BorderColor = System.Drawing.Color.Navy
        Me.pan6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan6.BorderWidth = 2
        Me.pan6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan6.ForeColor = System.Drawing.Color.Navy
        Me.pan6.Image = Nothing
        Me.pan6.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan6.Location = New System.Drawing.Point(76, 40)
        Me.pan6.Name = "pan6"
        Me.pan6.Size = New System.Drawing.Size(30, 30)
        Me.pan6.TabIndex = 16
        Me.pan6.Tag = "6"
        Me.pan6.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan5.BorderColor = System.Drawing.Color.Navy
        Me.pan5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan5.BorderWidth = 2
        Me.pan5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan5.ForeColor = System.Drawing.Color.Navy
        Me.pan5.Image = Nothing
        Me.pan5.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan5.Location = New System.Drawing.Point(40, 40)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(30, 30)
        Me.pan5.TabIndex = 15
        Me.pan5.Tag = "5"
        Me.pan5.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan4
        '
        Me.pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan4.BorderColor = System.Drawing.Color.Navy
        Me.pan4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan4.BorderWidth = 2
        Me.pan4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan4.ForeColor = System.Drawing.Color.Navy
        Me.pan4.Image = Nothing
        Me.pan4.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan4.Location = New System.Drawing.Point(4, 40)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(30, 30)
        Me.pan4.TabIndex = 14
        Me.pan4.Tag = "4"
        Me.pan4.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan9
        '
        Me.pan9.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan9.BorderColor = System.Drawing.Color.Navy
        Me.pan9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan9.BorderWidth = 2
        Me.pan9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan9.ForeColor = System.Drawing.Color.Navy
        Me.pan9.Image = Nothing
        Me.pan9.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan9.Location = New System.Drawing.Point(76, 4)
        Me.pan9.Name = "pan9"
        Me.pan9.Size = New System.Drawing.Size(30, 30)
        Me.pan9.TabIndex = 13
        Me.pan9.Tag = "9"
        Me.pan9.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan8
        '
        Me.pan8.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan8.BorderColor = System.Drawing.Color.Navy
        Me.pan8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan8.BorderWidth = 2
        Me.pan8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan8.ForeColor = System.Drawing.Color.Navy
        Me.pan8.Image = Nothing
        Me.pan8.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan8.Location = New System.Drawing.Point(40, 4)
        Me.pan8.Name = "pan8"
        Me.pan8.Size = New System.Drawing.Size(30, 30)
        Me.pan8.TabIndex = 12
        Me.pan8.Tag = "8"
        Me.pan8.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'pan7
        '
        Me.pan7.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.pan7.BorderColor = System.Drawing.Color.Navy
        Me.pan7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan7.BorderWidth = 2
        Me.pan7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.pan7.ForeColor = System.Drawing.Color.Navy
        Me.pan7.Image = Nothing
        Me.pan7.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.pan7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.pan7.Location = New System.Drawing.Point(4, 4)
        Me.pan7.Name = "pan7"
        Me.pan7.Size = New System.Drawing.Size(30, 30)
        Me.pan7.TabIndex = 11
        Me.pan7.Tag = "7"
        Me.pan7.Typ = BelneNix.Panel_DK.enumTyp.enNo
        '
        'NumericalKeyb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.panBack)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "NumericalKeyb"
        Me.Size = New System.Drawing.Size(112, 153)
        Me.panBack.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panBack As BelneNix.Panel_DK
    Friend WithEvents pan9 As BelneNix.Panel_DK
    Friend WithEvents pan8 As BelneNix.Panel_DK
    Friend WithEvents pan7 As BelneNix.Panel_DK
    Friend WithEvents panDec As BelneNix.Panel_DK
    Friend WithEvents pan0 As BelneNix.Panel_DK
    Friend WithEvents pan3 As BelneNix.Panel_DK
    Friend WithEvents pan2 As BelneNix.Panel_DK
    Friend WithEvents pan1 As BelneNix.Panel_DK
    Friend WithEvents pan6 As BelneNix.Panel_DK
    Friend WithEvents pan5 As BelneNix.Panel_DK
    Friend WithEvents pan4 As BelneNix.Panel_DK
    Friend WithEvents panTab As BelneNix.Panel_DK

End Class
