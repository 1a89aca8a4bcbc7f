' Stand-in for System.Data.OleDb.OleDbConnection and OleDbTransaction (Jet 4.0 provider):
' opens the .mdb file named by "Data Source" as an SQLite database through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private strConnect As String = ""
        Private strDatei As String = ""
        Private blnNurLesen As Boolean
        Private oAbfragen As Dictionary(Of String, String)
        Friend oSqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

#Region "Verbindungszeichenfolge"
        ' Jet-Schlüssel: Data Source ist die Datei, Mode=Read (ohne Write) öffnet nur lesend;
        ' wie bei Jet ist "Share Deny None" allein (ohne Read/Write) Lesen und Schreiben.
        ' User ID, Password, Jet OLEDB:System database und Sperroptionen haben in SQLite kein Gegenstück.
        Public Overrides Property ConnectionString As String
            Get
                Return strConnect
            End Get
            Set(ByVal value As String)
                If State <> ConnectionState.Closed Then Throw New InvalidOperationException("Die Verbindung ist bereits geöffnet.")
                strConnect = If(value, "")
                strDatei = ""
                blnNurLesen = False
                ' Splitting on every ";" and skipping parts without "=" differs from
                ' OleDbConnection, which honours quoted values that contain ";" and rejects a
                ' malformed string with ArgumentException; every key other than Data Source and
                ' Mode is dropped here.
                For Each strTeil As String In strConnect.Split(";"c)
                    Dim i As Integer = strTeil.IndexOf("="c)
                    If i < 0 Then Continue For
                    Dim strWert As String = strTeil.Substring(i + 1).Trim().Trim(""""c)
                    Select Case strTeil.Substring(0, i).Trim().ToLowerInvariant()
                        Case "data source" : strDatei = strWert
                        Case "mode"
                            Dim astrMode() As String = strWert.Split("|"c).Select(Function(m) m.Trim()).ToArray()
                            blnNurLesen = astrMode.Contains("Read", StringComparer.OrdinalIgnoreCase) AndAlso
                                          Not astrMode.Contains("Write", StringComparer.OrdinalIgnoreCase)
                    End Select
                Next
            End Set
        End Property
#End Region

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return strDatei
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' A fixed version string is returned even while the connection is closed, whereas
                ' OleDbConnection reports the provider's version and throws
                ' InvalidOperationException on a closed connection.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If oSqlite Is Nothing Then Return ConnectionState.Closed
                Return oSqlite.State
            End Get
        End Property

        Public Overrides Sub Open()
            If State <> ConnectionState.Closed Then Throw New InvalidOperationException("Die Verbindung ist bereits geöffnet.")
            Dim strPfad As String = DateiSuchen(strDatei)
            ' A missing file surfaces here as FileNotFoundException, where the Jet provider raises
            ' an OleDbException.
            If strPfad Is Nothing Then Throw New IO.FileNotFoundException("Datei nicht gefunden: " & strDatei, strDatei)
            JetSql.Registrieren()
            Dim oCsb As New SqliteConnectionStringBuilder()
            oCsb.DataSource = strPfad
            oCsb.FailIfMissing = True
            oCsb.Pooling = False
            oCsb.DefaultTimeout = 30
            If blnNurLesen Then oCsb.Add("Read Only", "True")
            oSqlite = New SqliteConnection(oCsb.ToString())
            oSqlite.Open()
            oAbfragen = Nothing
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If oSqlite Is Nothing Then Return
            oSqlite.Dispose()
            oSqlite = Nothing
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            ' This always throws NotSupportedException, open or not, whereas OleDbConnection hands
            ' the name to the provider on an open connection.
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("Die Verbindung ist nicht geöffnet.")
            ' The requested level is only stored for IsolationLevel to report, and the SQLite
            ' transaction starts with its own default, while OleDbConnection passes the level on
            ' to the provider.
            Return New OleDbTransaction(Me, oSqlite.BeginTransaction(), isolationLevel)
        End Function

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return CType(BeginDbTransaction(IsolationLevel.ReadCommitted), OleDbTransaction)
        End Function

        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return CType(BeginDbTransaction(isolationLevel), OleDbTransaction)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>Gespeicherte Abfragen der Datei (Tabelle MSysAbfragen: Name, SQL), einmal je Öffnen gelesen.</summary>
        Friend Function Abfragen() As Dictionary(Of String, String)
            If oAbfragen Is Nothing Then
                oAbfragen = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table' AND name='MSysAbfragen'", oSqlite)
                    If cmd.ExecuteScalar() Is Nothing Then Return oAbfragen
                    cmd.CommandText = "SELECT Name, SQL FROM MSysAbfragen"
                    Using rd As SqliteDataReader = cmd.ExecuteReader()
                        While rd.Read()
                            oAbfragen(rd.GetString(0)) = rd.GetString(1)
                        End While
                    End Using
                End Using
            End If
            Return oAbfragen
        End Function

        ''' <summary>
        ''' Windows-Pfad ("\", beliebige Groß-/Kleinschreibung) auf die vorhandene Datei abbilden;
        ''' SQLite öffnet die Datei selbst und kennt MONO_IOMAP nicht.
        ''' </summary>
        Friend Shared Function DateiSuchen(ByVal strPfad As String) As String
            If String.IsNullOrEmpty(strPfad) Then Return Nothing
            strPfad = IO.Path.GetFullPath(strPfad.Replace("\"c, "/"c))
            Dim strAkt As String = "/"
            For Each strTeil As String In strPfad.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim strNeu As String = Nothing
                Try
                    For Each strEintrag As String In IO.Directory.GetFileSystemEntries(strAkt)
                        Dim strName As String = IO.Path.GetFileName(strEintrag)
                        If strName = strTeil Then strNeu = strName : Exit For
                        If strNeu Is Nothing AndAlso String.Equals(strName, strTeil, StringComparison.OrdinalIgnoreCase) Then strNeu = strName
                    Next
                Catch ex As Exception
                    Return Nothing
                End Try
                If strNeu Is Nothing Then Return Nothing
                strAkt = IO.Path.Combine(strAkt, strNeu)
            Next
            If Not IO.File.Exists(strAkt) Then Return Nothing
            Return strAkt
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly oConn As OleDbConnection
        Private ReadOnly enIsolation As IsolationLevel
        Friend ReadOnly oSqlite As SqliteTransaction

        Friend Sub New(ByVal conn As OleDbConnection, ByVal trans As SqliteTransaction, ByVal isolation As IsolationLevel)
            oConn = conn
            oSqlite = trans
            enIsolation = isolation
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return oConn
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return oConn
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return enIsolation
            End Get
        End Property

        Public Overrides Sub Commit()
            oSqlite.Commit()
        End Sub

        Public Overrides Sub Rollback()
            oSqlite.Rollback()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then oSqlite.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
