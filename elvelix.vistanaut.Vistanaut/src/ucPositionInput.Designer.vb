<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPositionInput
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPositionInput))
        Me.txtLg1 = New BelneNix.TextBox_DK
        Me.txtLg10 = New BelneNix.TextBox_DK
        Me.txtLg9 = New BelneNix.TextBox_DK
        Me.txtLg8 = New BelneNix.TextBox_DK
        Me.txtLg7 = New BelneNix.TextBox_DK
        Me.txtLg6 = New BelneNix.TextBox_DK
        Me.txtLg5 = New BelneNix.TextBox_DK
        Me.txtLg3 = New BelneNix.TextBox_DK
        Me.txtLg2 = New BelneNix.TextBox_DK
        Me.txtLg4 = New BelneNix.TextBox_DK
        Me.txtLg0 = New BelneNix.TextBox_DK
        Me.txtBg9 = New BelneNix.TextBox_DK
        Me.txtBg8 = New BelneNix.TextBox_DK
        Me.txtBg7 = New BelneNix.TextBox_DK
        Me.txtBg6 = New BelneNix.TextBox_DK
        Me.txtBg5 = New BelneNix.TextBox_DK
        Me.txtBg4 = New BelneNix.TextBox_DK
        Me.txtBg2 = New BelneNix.TextBox_DK
        Me.txtBg1 = New BelneNix.TextBox_DK
        Me.txtBg3 = New BelneNix.TextBox_DK
        Me.txtBg0 = New BelneNix.TextBox_DK
        Me.lblGrad_Bg = New BelneNix.Label_DK
        Me.Label_DK1 = New BelneNix.Label_DK
        Me.SuspendLayout()
        '
        'txtLg1
        '
        Me.txtLg1.AccessibleDescription = Nothing
        Me.txtLg1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg1, "txtLg1")
        Me.txtLg1.BackColor = System.Drawing.Color.Ivory
        Me.txtLg1.BackgroundImage = Nothing
        Me.txtLg1.ForeColor = System.Drawing.Color.Navy
        Me.txtLg1.Name = "txtLg1"
        '
        'txtLg10
        '
        Me.txtLg10.AccessibleDescription = Nothing
        Me.txtLg10.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg10, "txtLg10")
        Me.txtLg10.BackColor = System.Drawing.Color.Ivory
        Me.txtLg10.BackgroundImage = Nothing
        Me.txtLg10.ForeColor = System.Drawing.Color.Navy
        Me.txtLg10.Name = "txtLg10"
        '
        'txtLg9
        '
        Me.txtLg9.AccessibleDescription = Nothing
        Me.txtLg9.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg9, "txtLg9")
        Me.txtLg9.BackColor = System.Drawing.Color.Ivory
        Me.txtLg9.BackgroundImage = Nothing
        Me.txtLg9.ForeColor = System.Drawing.Color.Navy
        Me.txtLg9.Name = "txtLg9"
        '
        'txtLg8
        '
        Me.txtLg8.AccessibleDescription = Nothing
        Me.txtLg8.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg8, "txtLg8")
        Me.txtLg8.BackColor = System.Drawing.Color.Ivory
        Me.txtLg8.BackgroundImage = Nothing
        Me.txtLg8.ForeColor = System.Drawing.Color.Navy
        Me.txtLg8.Name = "txtLg8"
        '
        'txtLg7
        '
        Me.txtLg7.AccessibleDescription = Nothing
        Me.txtLg7.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg7, "txtLg7")
        Me.txtLg7.BackColor = System.Drawing.Color.Ivory
        Me.txtLg7.BackgroundImage = Nothing
        Me.txtLg7.ForeColor = System.Drawing.Color.Navy
        Me.txtLg7.Name = "txtLg7"
        '
        'txtLg6
        '
        Me.txtLg6.AccessibleDescription = Nothing
        Me.txtLg6.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg6, "txtLg6")
        Me.txtLg6.BackColor = System.Drawing.Color.Ivory
        Me.txtLg6.BackgroundImage = Nothing
        Me.txtLg6.ForeColor = System.Drawing.Color.Navy
        Me.txtLg6.Name = "txtLg6"
        Me.txtLg6.ReadOnly = True
        '
        'txtLg5
        '
        Me.txtLg5.AccessibleDescription = Nothing
        Me.txtLg5.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg5, "txtLg5")
        Me.txtLg5.BackColor = System.Drawing.Color.Ivory
        Me.txtLg5.BackgroundImage = Nothing
        Me.txtLg5.ForeColor = System.Drawing.Color.Navy
        Me.txtLg5.Name = "txtLg5"
        '
        'txtLg3
        '
        Me.txtLg3.AccessibleDescription = Nothing
        Me.txtLg3.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg3, "txtLg3")
        Me.txtLg3.BackColor = System.Drawing.Color.Ivory
        Me.txtLg3.BackgroundImage = Nothing
        Me.txtLg3.ForeColor = System.Drawing.Color.Navy
        Me.txtLg3.Name = "txtLg3"
        '
        'txtLg2
        '
        Me.txtLg2.AccessibleDescription = Nothing
        Me.txtLg2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg2, "txtLg2")
        Me.txtLg2.BackColor = System.Drawing.Color.Ivory
        Me.txtLg2.BackgroundImage = Nothing
        Me.txtLg2.ForeColor = System.Drawing.Color.Navy
        Me.txtLg2.Name = "txtLg2"
        '
        'txtLg4
        '
        Me.txtLg4.AccessibleDescription = Nothing
        Me.txtLg4.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg4, "txtLg4")
        Me.txtLg4.BackColor = System.Drawing.Color.Ivory
        Me.txtLg4.BackgroundImage = Nothing
        Me.txtLg4.ForeColor = System.Drawing.Color.Navy
        Me.txtLg4.Name = "txtLg4"
        '
        'txtLg0
        '
        Me.txtLg0.AccessibleDescription = Nothing
        Me.txtLg0.AccessibleName = Nothing
        resources.ApplyResources(Me.txtLg0, "txtLg0")
        Me.txtLg0.BackColor = System.Drawing.Color.Ivory
        Me.txtLg0.BackgroundImage = Nothing
        Me.txtLg0.ForeColor = System.Drawing.Color.Navy
        Me.txtLg0.Name = "txtLg0"
        '
        'txtBg9
        '
        Me.txtBg9.AccessibleDescription = Nothing
        Me.txtBg9.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg9, "txtBg9")
        Me.txtBg9.BackColor = System.Drawing.Color.Ivory
        Me.txtBg9.BackgroundImage = Nothing
        Me.txtBg9.ForeColor = System.Drawing.Color.Navy
        Me.txtBg9.Name = "txtBg9"
        '
        'txtBg8
        '
        Me.txtBg8.AccessibleDescription = Nothing
        Me.txtBg8.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg8, "txtBg8")
        Me.txtBg8.BackColor = System.Drawing.Color.Ivory
        Me.txtBg8.BackgroundImage = Nothing
        Me.txtBg8.ForeColor = System.Drawing.Color.Navy
        Me.txtBg8.Name = "txtBg8"
        '
        'txtBg7
        '
        Me.txtBg7.AccessibleDescription = Nothing
        Me.txtBg7.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg7, "txtBg7")
        Me.txtBg7.BackColor = System.Drawing.Color.Ivory
        Me.txtBg7.BackgroundImage = Nothing
        Me.txtBg7.ForeColor = System.Drawing.Color.Navy
        Me.txtBg7.Name = "txtBg7"
        '
        'txtBg6
        '
        Me.txtBg6.AccessibleDescription = Nothing
        Me.txtBg6.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg6, "txtBg6")
        Me.txtBg6.BackColor = System.Drawing.Color.Ivory
        Me.txtBg6.BackgroundImage = Nothing
        Me.txtBg6.ForeColor = System.Drawing.Color.Navy
        Me.txtBg6.Name = "txtBg6"
        '
        'txtBg5
        '
        Me.txtBg5.AccessibleDescription = Nothing
        Me.txtBg5.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg5, "txtBg5")
        Me.txtBg5.BackColor = System.Drawing.Color.Ivory
        Me.txtBg5.BackgroundImage = Nothing
        Me.txtBg5.ForeColor = System.Drawing.Color.Navy
        Me.txtBg5.Name = "txtBg5"
        Me.txtBg5.ReadOnly = True
        '
        'txtBg4
        '
        Me.txtBg4.AccessibleDescription = Nothing
        Me.txtBg4.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg4, "txtBg4")
        Me.txtBg4.BackColor = System.Drawing.Color.Ivory
        Me.txtBg4.BackgroundImage = Nothing
        Me.txtBg4.ForeColor = System.Drawing.Color.Navy
        Me.txtBg4.Name = "txtBg4"
        '
        'txtBg2
        '
        Me.txtBg2.AccessibleDescription = Nothing
        Me.txtBg2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg2, "txtBg2")
        Me.txtBg2.BackColor = System.Drawing.Color.Ivory
        Me.txtBg2.BackgroundImage = Nothing
        Me.txtBg2.ForeColor = System.Drawing.Color.Navy
        Me.txtBg2.Name = "txtBg2"
        '
        'txtBg1
        '
        Me.txtBg1.AccessibleDescription = Nothing
        Me.txtBg1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg1, "txtBg1")
        Me.txtBg1.BackColor = System.Drawing.Color.Ivory
        Me.txtBg1.BackgroundImage = Nothing
        Me.txtBg1.ForeColor = System.Drawing.Color.Navy
        Me.txtBg1.Name = "txtBg1"
        '
        'txtBg3
        '
        Me.txtBg3.AccessibleDescription = Nothing
        Me.txtBg3.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg3, "txtBg3")
        Me.txtBg3.BackColor = System.Drawing.Color.Ivory
        Me.txtBg3.BackgroundImage = Nothing
        Me.txtBg3.ForeColor = System.Drawing.Color.Navy
        Me.txtBg3.Name = "txtBg3"
        '
        'txtBg0
        '
        Me.txtBg0.AccessibleDescription = Nothing
        Me.txtBg0.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBg0, "txtBg0")
        Me.txtBg0.BackColor = System.Drawing.Color.Ivory
        Me.txtBg0.BackgroundImage = Nothing
        Me.txtBg0.ForeColor = System.Drawing.Color.Navy
        Me.txtBg0.Name = "txtBg0"
        '
        'lblGrad_Bg
        '
        Me.lblGrad_Bg.AccessibleDescription = Nothing
        Me.lblGrad_Bg.AccessibleName = Nothing
        resources.ApplyResources(Me.lblGrad_Bg, "lblGrad_Bg")
        Me.lblGrad_Bg.BackColor = System.Drawing.Color.Transparent
        Me.lblGrad_Bg.ForeColor = System.Drawing.Color.Navy
        Me.lblGrad_Bg.Name = "lblGrad_Bg"
        Me.lblGrad_Bg.StandardBackColor = True
        Me.lblGrad_Bg.StandardFont = True
        Me.lblGrad_Bg.StandardForeColor = True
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
        'ucPositionInput
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.txtLg1)
        Me.Controls.Add(Me.txtLg10)
        Me.Controls.Add(Me.txtLg9)
        Me.Controls.Add(Me.txtLg8)
        Me.Controls.Add(Me.txtLg7)
        Me.Controls.Add(Me.txtLg6)
        Me.Controls.Add(Me.txtLg5)
        Me.Controls.Add(Me.txtLg3)
        Me.Controls.Add(Me.txtLg2)
        Me.Controls.Add(Me.txtLg4)
        Me.Controls.Add(Me.txtLg0)
        Me.Controls.Add(Me.txtBg9)
        Me.Controls.Add(Me.txtBg8)
        Me.Controls.Add(Me.txtBg7)
        Me.Controls.Add(Me.txtBg6)
        Me.Controls.Add(Me.txtBg5)
        Me.Controls.Add(Me.txtBg4)
        Me.Controls.Add(Me.txtBg2)
        Me.Controls.Add(Me.txtBg1)
        Me.Controls.Add(Me.txtBg3)
        Me.Controls.Add(Me.txtBg0)
        Me.Controls.Add(Me.lblGrad_Bg)
        Me.Controls.Add(Me.Label_DK1)
        Me.Name = "ucPositionInput"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLg1 As BelneNix.TextBox_DK
    Friend WithEvents txtLg10 As BelneNix.TextBox_DK
    Friend WithEvents txtLg9 As BelneNix.TextBox_DK
    Friend WithEvents txtLg8 As BelneNix.TextBox_DK
    Friend WithEvents txtLg7 As BelneNix.TextBox_DK
    Friend WithEvents txtLg6 As BelneNix.TextBox_DK
    Friend WithEvents txtLg5 As BelneNix.TextBox_DK
    Friend WithEvents txtLg3 As BelneNix.TextBox_DK
    Friend WithEvents txtLg2 As BelneNix.TextBox_DK
    Friend WithEvents txtLg4 As BelneNix.TextBox_DK
    Friend WithEvents txtLg0 As BelneNix.TextBox_DK
    Friend WithEvents txtBg9 As BelneNix.TextBox_DK
    Friend WithEvents txtBg8 As BelneNix.TextBox_DK
    Friend WithEvents txtBg7 As BelneNix.TextBox_DK
    Friend WithEvents txtBg6 As BelneNix.TextBox_DK
    Friend WithEvents txtBg5 As BelneNix.TextBox_DK
    Friend WithEvents txtBg4 As BelneNix.TextBox_DK
    Friend WithEvents txtBg2 As BelneNix.TextBox_DK
    Friend WithEvents txtBg1 As BelneNix.TextBox_DK
    Friend WithEvents txtBg3 As BelneNix.TextBox_DK
    Friend WithEvents txtBg0 As BelneNix.TextBox_DK
    Friend WithEvents lblGrad_Bg As BelneNix.Label_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK

End Class
