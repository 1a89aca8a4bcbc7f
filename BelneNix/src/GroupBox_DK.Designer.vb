Partial Class GroupBox_DK

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'GroupBox_EvdaTra
        '
        Me.WorkArea = True
        Me._CornerSize = My.Settings.GroupBoxRoudness
        Me._BorderStyle = TeamControls_V2.GroupBox_T.enmBorderStyle.None
        Me._BorderColor = DKConst.FormBorderColor
        Me._ForeColor = DKConst.ForeColorLabel
        Me._TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ResumeLayout(False)
    End Sub

End Class
