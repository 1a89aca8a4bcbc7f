Partial Class MultipleCirleButton

    Private Sub InitializeComponent()

    End Sub

End Class
