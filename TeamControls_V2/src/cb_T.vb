' Button_T variant that also stores an X and a Y cell position. Both start at -1, and
' Button_T_Editor shows any negative coordinate as a blank.
Imports System.Windows.Forms
Imports System.ComponentModel.Design
Public Class cb_T
    Inherits Button_T

    Public Sub New()
        MyBase.New()
    End Sub

    Private intX As Integer = -1
    Public Property X() As Integer
        Get
            Return intX
        End Get
        Set(ByVal Value As Integer)
            intX = Value
        End Set
    End Property

    Private intY As Integer = -1
    Public Property Y() As Integer
        Get
            Return intY
        End Get
        Set(ByVal Value As Integer)
            intY = Value
        End Set
    End Property

End Class
