Option Strict On
Option Explicit On
Imports Microsoft.DirectX

''' <summary>
''' Konstruktoren zu cKoordinate (cKoord.vb); cGeoPos und cPixPos rufen MyBase.New(x, y).
''' </summary>
Partial Public Class cKoordinate

  Sub New()
  End Sub

  Sub New(ByVal x As Single, ByVal y As Single)
    vec = New Vector2(x, y)
  End Sub

End Class
