' Fehlender Teil der Partial Class Geometrie2D (aus den Aufrufern geschrieben)
Imports System.Math

Partial Public Class Geometrie2D
#Region "Geradenschnitt"
    ''' <summary>
    ''' Schnittpunkt zweier (unbegrenzter) Geraden ax + by + c = 0 nach der Cramerschen Regel.
    ''' Liefert False und den Nullvektor, wenn die Geraden parallel oder gleich sind.
    ''' </summary>
    Public Shared Function GeradenSchnittpunkt(ByVal Gerade1 As Gerade2D, ByVal Gerade2 As Gerade2D, ByRef Schnittpunkt As Vektor2D) As Boolean
        Dim dblDet As Double = Gerade1.a * Gerade2.b - Gerade2.a * Gerade1.b
        If Abs(dblDet) < MIN_ABSOLUTBETRAG Then
            Schnittpunkt = Nothing
            Return False
        End If
        Schnittpunkt = New Vektor2D((Gerade1.b * Gerade2.c - Gerade2.b * Gerade1.c) / dblDet, _
                                    (Gerade2.a * Gerade1.c - Gerade1.a * Gerade2.c) / dblDet)
        Return True
    End Function
#End Region
End Class
