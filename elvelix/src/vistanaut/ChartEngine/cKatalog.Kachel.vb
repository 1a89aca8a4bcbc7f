Namespace vistanaut.ChartEngine
Partial Public Class cKatalog

    ''' <summary>
    ''' Trägt für eine Einzelkachel den Maßstab der Gesamtkarte und die Pixelgröße aus dem
    ''' Dateikopf in die Tabelle Karten ein. Kann der Kopf nicht gelesen werden (z.B. TGF ohne
    ''' Entschlüsselung), bleibt die eingetragene Größe stehen. Fehler geben False.
    ''' </summary>
    Private Shared Function KachelUpdate(ByVal strKartenname As String, ByVal strGesKartenname As String, _
                                         ByVal intMassstab As Integer, ByVal strKachelpfad As String) As Boolean
        Try
            Dim oBmp As New cBitmap
            Dim intBreite As Integer = 0, intHoehe As Integer = 0
            Using fs As New System.IO.FileStream(strKachelpfad, IO.FileMode.Open, IO.FileAccess.Read)
                oBmp.ReadFileHeaderFromStream(fs)
                If oBmp.bfType = cBitmap.BFTYPE_BMP AndAlso oBmp.ReadBitmapInfoFromStream(fs) Then
                    intBreite = oBmp.biWidth : intHoehe = Math.Abs(oBmp.biHeight)
                End If
            End Using

            Dim dbCmd As New System.Data.OleDb.OleDbCommand("", VistaCore.Databases.dbKarten.Connection)
            If intBreite > 0 And intHoehe > 0 Then
                dbCmd.CommandText = "UPDATE Karten SET Massstab = ?, GroesseXinPix = ?, GroesseYinPix = ? WHERE KartenName = ? AND GesamtKartenname = ?"
                dbCmd.Parameters.AddWithValue("@Massstab", intMassstab)
                dbCmd.Parameters.AddWithValue("@GroesseXinPix", intBreite)
                dbCmd.Parameters.AddWithValue("@GroesseYinPix", intHoehe)
            Else
                dbCmd.CommandText = "UPDATE Karten SET Massstab = ? WHERE KartenName = ? AND GesamtKartenname = ?"
                dbCmd.Parameters.AddWithValue("@Massstab", intMassstab)
            End If
            dbCmd.Parameters.AddWithValue("@KartenName", strKartenname)
            dbCmd.Parameters.AddWithValue("@GesamtKartenname", strGesKartenname)
            dbCmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
End Namespace
