Namespace vistanaut.ChartEngine

Partial Public Class dxCellButton

    ''' <summary>
    ''' Passt das Zellfeld an Rows x Cols an: vorhandene Zellen bleiben an ihrem Platz, Zellen
    ''' außerhalb werden entfernt, fehlende angelegt; danach wird alles neu angeordnet.
    ''' </summary>
    Private Sub Change()
        Dim aNeu(intRows - 1, intCols - 1) As dxButton
        If Not aBtn Is Nothing Then
            For X As Integer = 0 To aBtn.GetUpperBound(0)
                For Y As Integer = 0 To aBtn.GetUpperBound(1)
                    If aBtn(X, Y) Is Nothing Then Continue For
                    If X < intRows And Y < intCols Then
                        aNeu(X, Y) = aBtn(X, Y)
                    Else
                        RemoveButton(aBtn(X, Y))
                    End If
                Next
            Next
        End If
        For X As Integer = 0 To intRows - 1
            For Y As Integer = 0 To intCols - 1
                If aNeu(X, Y) Is Nothing Then AddButton(aNeu(X, Y), X, Y)
            Next
        Next
        aBtn = aNeu
        ControlsPositionieren()
    End Sub

End Class
End Namespace
