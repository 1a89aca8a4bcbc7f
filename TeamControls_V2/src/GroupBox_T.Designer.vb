Partial Class GroupBox_T

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'GroupBox_T
        '
        Me._OpenSide = ControlPaint.enmOpenSide.None
        Me._CornerSize = 20
        Me._BorderWidth = 1
        Me._BorderStyle = enmBorderStyle.Style3D
        Me._BorderColor = System.Drawing.Color.Black
        Me._InsideColor = System.Drawing.Color.Transparent
        Me._TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ResumeLayout(False)

    End Sub

End Class
