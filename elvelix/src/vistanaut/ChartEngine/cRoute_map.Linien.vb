Namespace vistanaut.ChartEngine

    Partial Public Class cRoute_map

        ''' <summary>
        ''' Überträgt die Wegpunkte der Route und die Punkte des optimierten Tracks als Kartenpixel
        ''' in ihre Polygone. Ohne Track bleibt dessen Polygon leer und wird nicht gezeichnet.
        ''' </summary>
        Private Sub UpdateLines()
            If oPolygon Is Nothing Then Exit Sub
            Dim i As Integer

            If AnzahlWegpunkte = 0 Then
                oPolygon.NoPoints = 0
            Else
                oPolygon.NoPoints = AnzahlWegpunkte - 1
                For i = 0 To AnzahlWegpunkte - 1
                    If Not Me.Wegpunkt(i).Position Is Nothing Then oPolygon.Point_Pos_Pixel(i) = oEngine.mapPix_Geo(Me.Wegpunkt(i).Position)
                Next i
            End If

            Dim oOpt As cRouteOptimiert = MyBase.OptimalTrack
            If oOpt Is Nothing OrElse oOpt.aoPkt Is Nothing Then
                oPolygon_OptTrack.NoPoints = 0
            Else
                oPolygon_OptTrack.NoPoints = oOpt.aoPkt.GetUpperBound(0)
                For i = 0 To oOpt.aoPkt.GetUpperBound(0)
                    oPolygon_OptTrack.Point_Pos_Pixel(i) = oEngine.mapPix_Geo(oOpt.aoPkt(i).geoPos)
                Next i
            End If
        End Sub

    End Class

End Namespace
