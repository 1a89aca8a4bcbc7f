' Stand-in for DAO.DBEngine (Microsoft DAO 3.6 for Jet): only the members that frmDKImport.CompactDatabase
' calls. CompactDatabase compacts the SQLite file behind the .mdb for real (VACUUM INTO the new file).
Imports Mono.Data.Sqlite

Namespace DAO

    Public Class DBEngine

        ''' <summary>Arbeitsgruppendatei, Benutzer und Kennwort: SQLite kennt keine Benutzer, sie werden nur gehalten.</summary>
        Public Property SystemDB As String = ""
        Public Property DefaultUser As String = "admin"
        Public Property DefaultPassword As String = ""

        ''' <summary>Schreibt eine verdichtete Kopie von SrcName nach DstName; DstName darf wie bei DAO noch nicht bestehen.</summary>
        Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String, Optional ByVal DstLocale As Object = Nothing,
                                   Optional ByVal Options As Object = Nothing, Optional ByVal SrcLocale As Object = Nothing)
            Dim strQuelle As String = IO.Path.GetFullPath(SrcName.Replace("\"c, "/"c))
            Dim strZiel As String = IO.Path.GetFullPath(DstName.Replace("\"c, "/"c))
            If Not IO.File.Exists(strQuelle) Then Throw New IO.FileNotFoundException("Datenbank nicht gefunden: " & SrcName, SrcName)
            If IO.File.Exists(strZiel) Then Throw New IO.IOException("Die Datenbank ist bereits vorhanden: " & DstName)
            Dim oCsb As New SqliteConnectionStringBuilder()
            oCsb.DataSource = strQuelle
            oCsb.FailIfMissing = True
            oCsb.Pooling = False
            Using con As New SqliteConnection(oCsb.ToString())
                con.Open()
                Using cmd As New SqliteCommand("VACUUM INTO @Ziel", con)
                    cmd.Parameters.AddWithValue("@Ziel", strZiel)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace
