' Stand-in for Microsoft.DirectX.Vector2 (Managed DirectX 1.1, Microsoft.DirectX.dll):
' the 2D vector that VistaCore's cKoordinate keeps its x/y in and that the chart engine
' fills for its point lists. Only the members the files call.
Namespace Microsoft.DirectX

    Public Structure Vector2
        Public X As Single
        Public Y As Single

        Public Sub New(ByVal valueX As Single, ByVal valueY As Single)
            X = valueX
            Y = valueY
        End Sub

        ' Euklidische Länge des Vektors
        Public Function Length() As Single
            Return CSng(Math.Sqrt(CDbl(X) * X + CDbl(Y) * Y))
        End Function
    End Structure

End Namespace
