Option Strict On
Option Explicit On 

Public Class clsZufall
    ' Anwendung:
    '
    ' Generator kann direkt genutzt werden, oder kann mehrfach mit verschiedenen seedwerten initialisiert werden

    Private Rnd As Random

    Public Sub New()
        MyBase.New()

        ' neuen Generator erstellen mit seed aus Systemzeit
        Rnd = New Random
    End Sub

    Public Sub New(ByVal Seed As Integer)
        MyBase.New()

        ' neuen Generator erstellen mit festem seed
        Rnd = New Random(Seed)
    End Sub

    Public Function SRnd() As Single
        SRnd = CSng(Rnd.NextDouble)
    End Function

    Public Function BRnd(ByVal P As Single) As Boolean
        ' True with probability P; never for P <= 0.
        BRnd = (CSng(Rnd.NextDouble) < P)
    End Function

    Public Function NRnd() As Double
        ' Box-Muller transform: standard normal value with mean 0 and standard deviation 1.
        NRnd = Math.Sqrt(-2 * Math.Log(Rnd.NextDouble)) * Math.Sin(2 * Math.PI * Rnd.NextDouble)
    End Function

    Public Function IRnd(ByVal m1 As Integer, ByVal m2 As Integer) As Integer
        ' Both bounds inclusive; e.g. IRnd(1, 6) gives 1 to 6.
        IRnd = Rnd.Next(m1, m2 + 1)
    End Function
    Public Function IRnd0(ByVal m As Integer) As Integer
        ' 0 to m inclusive.
        IRnd0 = Rnd.Next(m + 1)
    End Function
End Class
