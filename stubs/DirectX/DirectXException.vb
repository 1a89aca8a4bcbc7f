' Stand-in für Microsoft.DirectX.DirectXException (Managed DirectX 1.1).
Namespace Microsoft.DirectX

    Public Class DirectXException
        Inherits Exception

        Public Sub New()
            MyBase.New("DirectX")
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
