' Stand-in für Microsoft.DirectX.Direct3D.Line, Font, Sprite, SpriteFlags und DrawTextFormat
' (Managed DirectX 1.1). Sie merken sich ihre Einstellungen und zeichnen nichts.
Namespace Microsoft.DirectX.Direct3D

    <Flags()> Public Enum SpriteFlags
        None = 0
        AlphaBlend = &H10
    End Enum

    <Flags()> Public Enum DrawTextFormat
        Top = 0
        Left = 0
        Center = 1
        Right = 2
        VerticalCenter = 4
        Bottom = 8
    End Enum

    Public Class Line
        Inherits Resource

        Public Width As Single = 1.0F
        Public Antialias As Boolean

        Public Sub New(ByVal device As Device)
        End Sub

        Public Sub Begin()
        End Sub

        Public Sub DrawTransform(ByVal vertexList() As Vector3, ByVal transform As Matrix, ByVal color As Integer)
        End Sub

        Public Sub [End]()
        End Sub
    End Class

    Public Class Sprite
        Inherits Resource

        Public Sub New(ByVal device As Device)
        End Sub

        Public Sub Begin(ByVal flags As SpriteFlags)
        End Sub

        Public Sub [End]()
        End Sub
    End Class

    Public Class Font
        Inherits Resource

        Public Sub New(ByVal device As Device, ByVal font As System.Drawing.Font)
        End Sub

        Public Function DrawText(ByVal sprite As Sprite, ByVal text As String, ByVal rect As System.Drawing.Rectangle, _
                                 ByVal format As DrawTextFormat, ByVal color As System.Drawing.Color) As Integer
            ' DrawText always returns 0 here, whereas Managed DirectX returns the height of the
            ' drawn text.
            Return 0
        End Function
    End Class

End Namespace
