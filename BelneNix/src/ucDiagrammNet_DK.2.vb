Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class ucDiagrammNet_DK

    '**************************************************
    ''' <summary>
    ''' Zeichnet die sichtbaren Kurven und Punkte in das schon skalierte und verschobene Bild.
    ''' Kurven laufen als Linienzug durch ihre Werte, mit KurvenSpannung &gt; 0 als Spline; eine
    ''' Kurve aus einem Wert wird ein Punkt in Stiftbreite. Ein Punkt ist ein Kreis mit dem Stift
    ''' des Punktes, dblD in Weltkoordinaten als Radius (das Logbuch zeichnet so die Geschwindigkeitsringe),
    ''' sein Text steht um ein Zehntel des Randes versetzt rechts oberhalb. Auf logarithmischen
    ''' Achsen werden Werte &lt;= 0 ausgelassen.
    ''' </summary>
    Private Sub ZeichneObjekte(ByRef g As Graphics, ByVal dblRandX As Double, ByVal dblRandY As Double)
        Dim i, j As Integer
        Dim aPunkte As List(Of PointF)
        Dim dblX, dblY As Double
        Dim sngR As Single
        Try
            'Kurven
            For i = 0 To intKAnzahl - 1
                With audtK(i)
                    If .blnVisible AndAlso .adblX IsNot Nothing AndAlso .penDraw IsNot Nothing Then
                        aPunkte = New List(Of PointF)
                        For j = 0 To Math.Min(.adblX.GetUpperBound(0), .adblY.GetUpperBound(0))
                            If WeltPunkt(.adblX(j), .adblY(j), dblX, dblY) Then
                                aPunkte.Add(New PointF(GetDrawX(dblX), -1 * GetDrawY(dblY)))
                            End If
                        Next
                        If aPunkte.Count = 1 Then
                            sngR = Math.Max(.penDraw.Width, 2) / 2
                            Using br As New SolidBrush(.penDraw.Color)
                                g.FillEllipse(br, aPunkte(0).X - sngR, aPunkte(0).Y - sngR, 2 * sngR, 2 * sngR)
                            End Using
                        ElseIf aPunkte.Count > 1 Then
                            If sngKurvenSpannung > 0 Then
                                g.DrawCurve(.penDraw, aPunkte.ToArray, sngKurvenSpannung)
                            Else
                                g.DrawLines(.penDraw, aPunkte.ToArray)
                            End If
                        End If
                    End If
                End With
            Next

            'Punkte
            For i = 0 To intPAnzahl - 1
                With audtP(i)
                    If .blnVisible AndAlso WeltPunkt(.dblX, .dblY, dblX, dblY) Then
                        If .dblD > 0 AndAlso .penDraw IsNot Nothing Then
                            g.DrawEllipse(.penDraw, GetDrawX(dblX - .dblD), -1 * GetDrawY(dblY + .dblD), GetDrawX(2 * .dblD), GetDrawY(2 * .dblD))
                        End If
                        If Not String.IsNullOrEmpty(.strText) Then
                            Using br As New SolidBrush(ForeColor)
                                DrawString(g, .strText, Font, br, dblX + .dblD + dblRandX / 10, dblY + dblRandY / 10)
                            End Using
                        End If
                    End If
                End With
            Next

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [ZeichneObjekte]")
        End Try
    End Sub

    ''' <summary>
    ''' Wert in Weltkoordinaten der Achsen (Log10 auf logarithmischen Achsen). False, wenn er auf
    ''' einer logarithmischen Achse nicht darstellbar ist.
    ''' </summary>
    Private Function WeltPunkt(ByVal dblWertX As Double, ByVal dblWertY As Double, ByRef dblX As Double, ByRef dblY As Double) As Boolean
        If (blnScalXLogarithm AndAlso dblWertX <= 0) OrElse (blnScalYLogarithm AndAlso dblWertY <= 0) Then Return False
        dblX = If(blnScalXLogarithm, Log10(dblWertX), dblWertX)
        dblY = If(blnScalYLogarithm, Log10(dblWertY), dblWertY)
        Return Not (Double.IsNaN(dblX) OrElse Double.IsNaN(dblY) OrElse Double.IsInfinity(dblX) OrElse Double.IsInfinity(dblY))
    End Function

End Class
