Namespace vistanaut.ChartEngine

    Partial Public Class cTrack

        ''' <summary>
        ''' Überträgt die gespeicherten Punkte, vom ältesten zum jüngsten, als Kartenpixel in das
        ''' Polygon. Der älteste Punkt liegt intPunkteAnzahl Plätze vor dem nächsten Schreibplatz.
        ''' </summary>
        Private Sub Update_PixelPos()
            If intPunkteAnzahl = 0 Then oPolygon.NoPoints = 0 : Exit Sub
            oPolygon.NoPoints = intPunkteAnzahl - 1
            Dim intIdx As Integer = intIdxNaechster - intPunkteAnzahl
            If intIdx < 0 Then intIdx += cintMaxPunkte
            For i As Integer = 0 To intPunkteAnzahl - 1
                oPolygon.Point_Pos_Pixel(i) = oEngine.mapPix_Geo(posGeo((intIdx + i) Mod cintMaxPunkte))
            Next
        End Sub

    End Class

End Namespace
