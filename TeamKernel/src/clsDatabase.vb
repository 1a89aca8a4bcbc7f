''' <summary>
''' Each instance holds one connection that is opened on first use and mostly left open between
''' calls. GetDataset and ExecuteCommand close it, and the next call reopens it.
''' </summary>
Public Class clsDatabase
    Private WithEvents dr As OleDb.OleDbCommand
    Dim cnn As OleDb.OleDbConnection
    Dim strConnect As String
    Dim NEWID As Integer


    ''' <summary>
    ''' The connection is not opened here; OpenConnection does that on first use.
    ''' </summary>
    Public Sub New(ByVal strDatabasefilename As String, Optional ByVal strWorkgroupfilename As String = "", _
                   Optional ByVal strUsername As String = "", Optional ByVal strPassword As String = "", _
                   Optional ByVal blnReadOnly As Boolean = False, Optional ByVal blnExclusiv As Boolean = False)

        Try
            ' ReadOnly
            Dim strShareMode As String = "Share Deny None"

            ' blnExclusiv takes precedence over blnReadOnly, and ReadWrite is only requested when
            ' neither flag is set.
            If blnExclusiv = True Then
                strShareMode = "Share Exclusive"
            ElseIf blnReadOnly = False Then
                strShareMode = "ReadWrite|Share Deny None"
            End If

            ' User name and password are only passed when a workgroup file is given; otherwise
            ' they are ignored.
            If Len(strWorkgroupfilename) > 0 Then
                ' System database
                strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + strDatabasefilename + _
                             ";Mode=" + strShareMode + ";Jet OLEDB:Database Locking Mode=1" + _
                             ";User ID=" + strUsername + "; Password=" + strPassword + _
                             ";Jet OLEDB:System database=" + strWorkgroupfilename
            Else
                strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + strDatabasefilename + _
                              ";Mode=" + strShareMode + ";Jet OLEDB:Database Locking Mode=1"
            End If


        Catch ex As Exception
            AppError.Message(ex, strDatabasefilename, 0, True)
        End Try
    End Sub

    Public Function OpenConnection() As Boolean
        Try
            If Not cnn Is Nothing AndAlso cnn.State = ConnectionState.Open Then Return True
            'Connection erstellen
            If cnn Is Nothing Then
                cnn = New OleDb.OleDbConnection(strConnect)
            Else
                ' ConnectionString may only be assigned while the connection is not open, which
                ' holds here because an open connection returned above.
                cnn.ConnectionString = strConnect
            End If
            cnn.Open()
            Return True
        Catch ex As Exception
            AppError.Message(ex, strConnect, 0, True)
            ' Errors are reported through AppError and turned into False. Callers in this class do
            ' not check the result, so a failed open surfaces as an error in the following
            ' command.
            Return False
        End Try
    End Function
    Public ReadOnly Property isOpen() As Boolean
        Get
            Try
                ' Any state other than Closed counts as open.
                If cnn Is Nothing Then
                    Return False
                End If
                If cnn.State = ConnectionState.Closed Then
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Returns a dataadapter with connection initialized. sql statement can use placeholders as params.
    ''' </summary>
    ''' <param name="strSQL"></param>
    ''' <returns></returns>
    Public Function GetOleDbDataAdapter(ByVal strSQL As String) As OleDb.OleDbDataAdapter
        Try
            Dim dt As New DataSet
            Dim oOleDbDataAdapter As OleDb.OleDbDataAdapter
            Dim dr As OleDb.OleDbCommand

            ' Connection öffnen
            OpenConnection()
            ' Datareader erstellen
            dr = New OleDb.OleDbCommand(strSQL, cnn)
            'Dataadapter direkt initialisieren: ok, kann dann aber 
            'nicht mit einem Table sondern nur mit einem neuen Dataset gefüllt werden.
            oOleDbDataAdapter = New OleDb.OleDbDataAdapter(dr)

            OpenConnection()
            ' Fill leaves a connection open if it was open before, so the connection stays open
            ' after this call. The filled DataSet is discarded and only the adapter is returned.
            oOleDbDataAdapter.Fill(dt)
            Return oOleDbDataAdapter
        Catch ex As Exception
            AppError.Message(ex, strSQL, 0, True)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns a dataadapter with connection initialized. sql statement can use placeholders as params.
    ''' </summary>
    ''' <param name="strSQL"></param>
    ''' <returns></returns>
    Public Function GetOleDbDataAdapter(ByVal strSQL As String, ByVal Table As String) As OleDb.OleDbDataAdapter

        Try
            Dim dt As New DataSet
            Dim oOleDbDataAdapter As OleDb.OleDbDataAdapter
            Dim dr As OleDb.OleDbCommand

            OpenConnection()
            ' Datareader erstellen
            dr = New OleDb.OleDbCommand(strSQL, cnn)

            'Dataadapter direkt initialisieren: ok, kann dann aber 
            'nicht mit einem Table sondern nur mit einem neuen Dataset gefüllt werden.
            oOleDbDataAdapter = New OleDb.OleDbDataAdapter(dr)

            OpenConnection()
            oOleDbDataAdapter.Fill(dt, Table)


            Return oOleDbDataAdapter
        Catch ex As Exception
            AppError.Message(ex, strSQL, 0, True)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Updates an existing record in a table.
    ''' </summary>
    ''' <param name="strTabelle">Tablename to be updated</param>
    ''' <param name="strWhere">SQL Where statement to restrict the rows to be updated</param>
    ''' <param name="oRow">info containing all fields to be updated and their values.</param>
    ''' <param name="strSQL">is filled after execution of functions</param>
    ''' <returns>Number if updated rows or -1 on an error. 0 if no rows were changed.</returns>
    ''' <remarks></remarks>
    Public Function UpdateRow(ByVal strTabelle As String, ByVal strWhere As String, ByVal oRow As clsRow, Optional ByRef strSQL As String = "") As Integer
        Try
            Dim cmdUpdate As New OleDb.OleDbCommand
            Dim i As Integer
            Dim strValues As String = ""
            Dim strParam As String

            OpenConnection()
            cmdUpdate.CommandType = CommandType.Text

            ' Create parameters for each column in the row.
            For i = 0 To oRow.Fields.GetUpperBound(0)
                ' DBNull values are left out of the statement, so this method cannot set a column
                ' to Null. If every value is DBNull, the SET list is empty and the statement
                ' fails, giving -1.
                If Not oRow.Value(i) Is DBNull.Value Then
                    If strValues.Length <> 0 Then
                        strValues += ", "
                    End If
                    ' OLE DB binds parameters by position, not by name, so each parameter is added
                    ' in the same order as its placeholder in the SET list. Skipped DBNull values
                    ' leave gaps in the numbering (@P0, @P2), which is harmless for the same
                    ' reason.
                    strParam = "@P" & i.ToString("0")
                    strValues = strValues + " " + oRow.Fields(i) + " = " + strParam
                    Select Case oRow.Typ(i)
                        Case clsRow.enumTyp.enDate
                            cmdUpdate.Parameters.Add(strParam, OleDb.OleDbType.Date)
                            cmdUpdate.Parameters(strParam).Value = CType(oRow.Value(i), Date)
                        Case clsRow.enumTyp.enInteger
                            cmdUpdate.Parameters.Add(strParam, OleDb.OleDbType.Integer)
                            cmdUpdate.Parameters(strParam).Value = CType(oRow.Value(i), Integer)
                        Case clsRow.enumTyp.enDecimal
                            cmdUpdate.Parameters.Add(strParam, OleDb.OleDbType.Double)
                            cmdUpdate.Parameters(strParam).Value = CType(oRow.Value(i), Double)
                        Case clsRow.enumTyp.enText
                            cmdUpdate.Parameters.Add(strParam, OleDb.OleDbType.Char, 2000)
                            cmdUpdate.Parameters(strParam).Value = CType(oRow.Value(i).ToString, String)
                        Case clsRow.enumTyp.enBoolean
                            cmdUpdate.Parameters.Add(strParam, OleDb.OleDbType.Boolean)
                            cmdUpdate.Parameters(strParam).Value = CType(oRow.Value(i), Boolean)
                        Case Else
                            cmdUpdate.Parameters.Add(strParam, OleDb.OleDbType.Char, 2000)
                            cmdUpdate.Parameters(strParam).Value = CType(oRow.Value(i).ToString, String)
                    End Select
                End If
            Next
            If strWhere <> "" Then
                strWhere = " WHERE  " + strWhere
            End If

            strSQL = "UPDATE " + strTabelle + " Set " + strValues + " " + strWhere

            cmdUpdate.Connection = cnn
            cmdUpdate.CommandText = strSQL

            Dim intReturn As Integer = 0
            ' Execution errors such as duplicate keys return -1 without calling AppError, so the
            ' caller decides what to show. Only errors while building the command are reported.
            Try
                'Beim Ausführen auf Fehler testen. Insbesondere zum Eituflen von Duplicates
                intReturn = cmdUpdate.ExecuteNonQuery
            Catch ex As Exception
                Return -1
            End Try
            Return intReturn
        Catch ex As Exception
            AppError.Message(ex, strTabelle, 0, True)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Inserts a new record in a table.
    ''' </summary>
    ''' <param name="strTabelle"></param>
    ''' <param name="oRow"></param>
    ''' <param name="strRetSQL">is filled after execution of functions</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InsertRow(ByVal strTabelle As String, ByVal oRow As clsRow, Optional ByRef strRetSQL As String = "") As Boolean
        Try
            Dim i As Integer
            Dim strValues As String = ""
            Dim strFields As String = ""
            Dim strParam As String

            OpenConnection()
            ' Neuen Datensatz in die Quelltabelle einfügen ...
            Dim cmdInsert As New OleDb.OleDbCommand
            cmdInsert.CommandType = CommandType.Text

            ' Create parameters for each column in the row.
            For i = 0 To oRow.Fields.GetUpperBound(0)
                ' As in UpdateRow, DBNull values are omitted, so those columns get the table's
                ' default. Placeholders follow the order of the field list because OLE DB binds by
                ' position.
                If Not oRow.Value(i) Is DBNull.Value Then
                    If strFields.Length <> 0 Then
                        strValues += ", "
                        strFields += ", "
                    End If
                    strParam = "@P" & i.ToString("0")
                    strValues += strParam
                    strFields += oRow.Fields(i)
                    Select Case oRow.Typ(i)
                        Case clsRow.enumTyp.enDate
                            cmdInsert.Parameters.Add(strParam, OleDb.OleDbType.Date)
                            cmdInsert.Parameters(strParam).Value = CType(oRow.Value(i), Date)
                        Case clsRow.enumTyp.enInteger
                            cmdInsert.Parameters.Add(strParam, OleDb.OleDbType.Integer)
                            cmdInsert.Parameters(strParam).Value = CType(oRow.Value(i), Integer)
                        Case clsRow.enumTyp.enDecimal
                            cmdInsert.Parameters.Add(strParam, OleDb.OleDbType.Double)
                            cmdInsert.Parameters(strParam).Value = CType(oRow.Value(i), Double)
                        Case clsRow.enumTyp.enText
                            cmdInsert.Parameters.Add(strParam, OleDb.OleDbType.Char, 2000)
                            cmdInsert.Parameters(strParam).Value = CType(oRow.Value(i).ToString, String)
                        Case clsRow.enumTyp.enBoolean
                            cmdInsert.Parameters.Add(strParam, OleDb.OleDbType.Boolean)
                            cmdInsert.Parameters(strParam).Value = CType(oRow.Value(i), Boolean)
                        Case Else
                            cmdInsert.Parameters.Add(strParam, OleDb.OleDbType.Char, 2000)
                            cmdInsert.Parameters(strParam).Value = CType(oRow.Value(i).ToString, String)
                    End Select
                End If
            Next

            strRetSQL = "INSERT INTO " + strTabelle + "  (" + strFields + ") VALUES (" + strValues + ")"

            cmdInsert.Connection = cnn
            cmdInsert.CommandText = strRetSQL

            ' A failed insert, e.g. a duplicate key, returns False without a message. strRetSQL
            ' already holds the statement at this point.
            Try
                'Beim Ausführen auf Fehler testen. Insbesondere zum Eituflen von Duplicates
                cmdInsert.ExecuteNonQuery()
            Catch ex As Exception
                Return False
            End Try
            Return True
        Catch ex As Exception
            AppError.Message(ex, strTabelle, 0, True)
            Return False
        End Try

    End Function
    Public Function InsertRows(ByVal strTabelle As String, ByVal aoRows() As clsRow) As Boolean
        Try
            OpenConnection()

            Dim X As OleDb.OleDbDataAdapter
            Dim cb As OleDb.OleDbCommandBuilder
            Dim ds As DataSet
            Dim dt As DataTable
            Dim dr As DataRow
            Dim i, n As Integer
            Dim test As Object = Nothing

            ' The full table is loaded only for its schema. The existing rows remain Unchanged, so
            ' Update sends just the added rows.
            X = New OleDb.OleDbDataAdapter("SELECT * FROM " & strTabelle, cnn)
            cb = New OleDb.OleDbCommandBuilder(X)
            ds = New DataSet
            X.Fill(ds, strTabelle)
            dt = ds.Tables(strTabelle)
            'Zeilen einfügen:
            For i = 0 To aoRows.GetUpperBound(0)
                dr = dt.NewRow
                'felder setzen
                For n = 0 To aoRows(0).Fields.GetUpperBound(0)
                    If aoRows(0).Typ(n) = clsRow.enumTyp.enDate Then
                        dr(aoRows(0).Fields(n)) = CType(aoRows(i).Value(n), Date)
                    Else
                        dr(aoRows(0).Fields(n)) = aoRows(i).Value(n)
                    End If
                Next
                'zeile einfügen:
                dt.Rows.Add(dr)
            Next

            AddHandler X.RowUpdating, AddressOf OnRowUpdating
            X.Update(dt)
            RemoveHandler X.RowUpdating, AddressOf OnRowUpdating

            ds.Dispose()
            Return True
        Catch ex As Exception
            AppError.Message(ex, strTabelle, 0, True)
            Return False
        End Try
    End Function
    Public Function InsertRows(ByVal strTabelle As String, ByVal astrFields() As String, ByVal aoValues(,) As Object) As Boolean
        Try
            OpenConnection()

            Dim X As OleDb.OleDbDataAdapter
            Dim ds As DataSet
            Dim dt As DataTable
            Dim dr As DataRow
            Dim i, n As Integer

            X = New OleDb.OleDbDataAdapter("SELECT * FROM " & strTabelle, cnn)
            Dim cb As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(X)

            ds = New DataSet
            X.Fill(ds, strTabelle)

            dt = ds.Tables(strTabelle)
            'Zeilen einfügen:
            For i = 0 To aoValues.GetUpperBound(1)
                dr = dt.NewRow
                'felder setzen
                For n = 0 To astrFields.GetUpperBound(0)
                    dr(astrFields(n)) = aoValues(n, i)
                Next
                'zeile einfügen:
                dt.Rows.Add(dr)
            Next

            AddHandler X.RowUpdating, AddressOf OnRowUpdating
            X.Update(dt)
            RemoveHandler X.RowUpdating, AddressOf OnRowUpdating

            ds.Dispose()
            Return True
        Catch ex As Exception
            AppError.Message(ex, strTabelle, 0, True)
            Return False
        End Try
    End Function
    Public Function InsertRows_SQL(ByVal strTabelle As String, ByVal aoRows() As clsRow) As Boolean
        ' Inserts a set of values with one SQL command per insert.
        Try
            OpenConnection()

            Dim n As Integer
            ' The result of each InsertRow is not checked, so True means only that the loop ran to
            ' the end. A failed row does not stop the following ones.
            For n = 0 To aoRows.GetUpperBound(0)
                InsertRow(strTabelle, aoRows(n))
            Next
            Return True
        Catch ex As Exception
            AppError.Message(ex, strTabelle, 0, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts a new row into table, returns the value of an integer autofield of the new record
    ''' </summary>
    ''' <param name="strTabelle"></param>
    ''' <param name="oRow"></param>
    ''' <param name="strAutoWertField"></param>
    ''' <param name="intAutoWertValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InsertRow(ByVal strTabelle As String, ByVal oRow As clsRow, ByVal strAutoWertField As String, ByRef intAutoWertValue As Integer) As Boolean
        ' Insert neuen Datensatz ab Version 2
        'mit Dataadapter samt automatischer Codeerstellung

        Try
            OpenConnection()
            Dim X As OleDb.OleDbDataAdapter
            Dim cb As OleDb.OleDbCommandBuilder
            Dim ds As DataSet
            Dim dt As DataTable
            Dim dr As DataRow
            Dim i As Integer

            ' SELECT * loads the whole table to get its schema for NewRow and the CommandBuilder.
            ' The loaded rows stay Unchanged, so Update sends only the new row as an INSERT.
            X = New OleDb.OleDbDataAdapter("SELECT * FROM " & strTabelle, cnn)
            cb = New OleDb.OleDbCommandBuilder(X)
            ds = New DataSet
            X.Fill(ds, strTabelle)
            dt = ds.Tables(strTabelle)
            'Neue Zeile einfügen
            dr = dt.NewRow
            'felder setzen
            For i = 0 To oRow.Fields.GetUpperBound(0)
                ' Unlike the parameter-based InsertRow, every value is copied, including DBNull.
                ' enDate values go through CType to Date, so a DBNull there raises an error that
                ' ends in the Catch and returns False.
                If oRow.Typ(i) = clsRow.enumTyp.enDate Then
                    dr(oRow.Fields(i)) = CType(oRow.Value(i), Date)
                Else
                    dr(oRow.Fields(i)) = oRow.Value(i)
                End If

            Next
            'zeile einfügen:
            dt.Rows.Add(dr)
            'Update durchführen:
            If strAutoWertField <> "" Then
                ' Zero Value bzw. Autofield..
                'Neu ab 1.1.41:
                AddHandler X.RowUpdated, AddressOf OnRowUpdated
                X.Update(dt)
                RemoveHandler X.RowUpdated, AddressOf OnRowUpdated
                ' NEWID is an instance field written by OnRowUpdated. With the single new row
                ' added above, it holds that row's auto-number.
                intAutoWertValue = NEWID
            Else
                X.Update(dt)
            End If

            ds.Dispose()
            Return True
        Catch ex As Exception
            AppError.Message(ex, strTabelle, 0, True)
            Return False
        End Try
    End Function
    'Neu ab 1.1.41Event after row was inserted
    Private Sub OnRowUpdated(ByVal sender As System.Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        'Return the autovalue
        Dim cmdnewID As New OleDb.OleDbCommand("SELECT @@IDENTITY", cnn)
        ' @@IDENTITY is read on the same connection right after each inserted row, so it returns
        ' the auto-number Jet just generated for that row. Only insert statements update NEWID.
        If args.StatementType = StatementType.Insert Then
            NEWID = CInt(cmdnewID.ExecuteScalar())
        End If
    End Sub


    Private Sub OnRowUpdating(ByVal sender As System.Object, ByVal args As System.Data.OleDb.OleDbRowUpdatingEventArgs)
        Dim test As String = args.Command.CommandText
    End Sub
    Public Function GetDataset(ByVal strSQL As String) As DataSet
        Try
            Dim dt As New DataSet
            Dim dr As OleDb.OleDbCommand
            Dim oOleDbDataAdapter As OleDb.OleDbDataAdapter
            ' Connection öffnen
            OpenConnection()
            ' Datareader erstellen
            dr = New OleDb.OleDbCommand(strSQL, cnn)
            'Dataadapter direkt initialisieren: ok, kann dann aber 
            'nicht mit einem Table sondern nur mit einem neuen Dataset gefüllt werden.
            oOleDbDataAdapter = New OleDb.OleDbDataAdapter(dr)

            OpenConnection()
            oOleDbDataAdapter.Fill(dt)

            ' The shared connection is closed after filling, so the returned DataSet is
            ' disconnected. Any reader still open on this instance stops working.
            CloseConnection()
            Return dt
        Catch ex As Exception
            AppError.Message(ex, strSQL, 0, True)
            Return Nothing
        End Try
    End Function


    'in der Regel sind das zwar nur 2 möglich, aber mit Namen merkt man sich
    'leichter welcher wert welches field belegt.
    Public Function GetOleDatareader(ByVal strSQL As String, Optional ByVal strParamName1 As String = "", _
                                     Optional ByVal strParamValue1 As Object = Nothing, _
                                     Optional ByVal strParamName2 As String = "", _
                                     Optional ByVal strParamValue2 As Object = Nothing) As OleDb.OleDbDataReader
        Try
            OpenConnection()
            Dim dr As New OleDb.OleDbCommand(strSQL, cnn)
            ' Parameter 1 must be the first placeholder in strSQL and parameter 2 the second,
            ' because OLE DB binds by position; the names only label them.
            If strParamName1 <> "" Then
                '1. Parameter am Recordset füllen:
                dr.Parameters.AddWithValue(strParamName1, strParamValue1)
            End If
            If strParamName2 <> "" Then
                '2. Parameter am Recordset füllen:
                dr.Parameters.AddWithValue(strParamName2, strParamValue2)
            End If

            Dim oOleDbDataReader As OleDb.OleDbDataReader
            ' The reader needs the shared connection to stay open. The caller must close the
            ' reader, and CloseConnection, GetDataset or ExecuteCommand must not run while it is
            ' in use.
            oOleDbDataReader = dr.ExecuteReader()
            Return oOleDbDataReader
        Catch ex As Exception
            AppError.Message(ex, strSQL, 0, True)
            Return Nothing
        End Try
    End Function

    'in der Regel sind das zwar nur 2 möglich, aber mit Namen merkt man sich
    'leichter welcher wert welches field belegt.
    Public Function GetOleDatareader(ByVal strSQL As String, ByVal astrParamName() As String, ByVal aobjParamValue() As Object, _
                                     Optional ByVal strWhere As String = "", Optional ByVal strOrder As String = "") As OleDb.OleDbDataReader

        'dafür brauchts noch einen WHERE Clause nach folgendem Schema:
        strSQL = strSQL & " "
        ' strWhere and strOrder are appended as raw SQL text. For example, "SELECT * FROM T" with
        ' "Id = ?" and "Name" gives "SELECT * FROM T Where Id = ? Order By Name ".
        If Len(strWhere) > 0 Then strSQL = strSQL & "Where " & strWhere & " "
        If Len(strOrder) > 0 Then strSQL = strSQL & "Order By " & strOrder & " "

        Try
            Dim i As Integer
            OpenConnection()
            Dim dr As New OleDb.OleDbCommand(strSQL, cnn)
            ' Parameters are bound by position, so astrParamName and aobjParamValue must have the
            ' same length and follow the order of the placeholders in the statement.
            If Not aobjParamValue Is Nothing Then
                'Parameter am Recordset füllen:
                For i = astrParamName.GetLowerBound(0) To astrParamName.GetUpperBound(0)
                    dr.Parameters.AddWithValue(astrParamName(i), aobjParamValue(i))
                Next
            End If

            Dim oOleDbDataReader As OleDb.OleDbDataReader
            oOleDbDataReader = dr.ExecuteReader()
            Return oOleDbDataReader
        Catch ex As Exception
            AppError.Message(ex, True)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Executes a sql command against the database
    ''' </summary>
    ''' <param name="strCommand"></param>
    ''' <param name="intAnzahl">returns number of affected records</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteCommand(ByVal strCommand As String, _
                                   Optional ByRef intAnzahl As Integer = -1) As Boolean
        Try
            OpenConnection()
            Dim cmd As New OleDb.OleDbCommand(strCommand, cnn)
            'A Try / Catch block might not be required for Open.
            ' If the operation fails, ADO.NET always throws an exception.
            Dim txn As OleDb.OleDbTransaction = cnn.BeginTransaction(IsolationLevel.ReadCommitted)
            'A Database try / catch block is required. If you need the transaction to be
            'rolled back because of the error, you can handle it here instead of the Catch block.
            Using cmd
                cmd.Transaction = txn
                Try
                    'Return the number of rows affected
                    intAnzahl = cmd.ExecuteNonQuery()
                    txn.Commit()
                Catch
                    txn.Rollback()
                    CloseConnection()
                    Throw
                Finally
                    txn.Dispose()
                End Try
                ' This closes the shared connection, so an open reader from GetOleDatareader on
                ' the same instance cannot be used afterwards.
                CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Converts a string to numeric value using currentculture localized decimal and thousand separators.
    ''' </summary>
    ''' <param name="strValue"></param>
    ''' <param name="oDefault">value to be returned if conversion is not possible</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertTextToDBNumeric(ByVal strValue As String, ByVal oDefault As Object) As Object
        'Lokale Dezimal und Tausendertrennzeichen berücksichtigen:
        If IsNumeric(strValue) Then
            ' IsNumeric and CDbl both use the current culture. Under a culture with "," as decimal
            ' separator, "1.234,5" yields 1234.5 as a Double, while "abc" or "" returns oDefault.
            Return CDbl(strValue)
        End If
        Return oDefault
    End Function

    ''' <summary>
    ''' Removes numerical seperators (currentregion) from text to be used as numeric values in sql statements.
    ''' </summary>
    ''' <param name="strValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReplaceNumericalSeperators(ByVal strValue As String) As String
        ' The order matters: the group separator must be removed first. With group "." and decimal
        ' ",", "1.234,5" becomes "1234,5" and then "1234.5". Reversing the steps would give
        ' "1.234.5" and then strip both points to "12345".
        strValue = strValue.Replace(TeamTools.NumberGroupSeparator, "")
        strValue = strValue.Replace(TeamTools.NumberDecimalSeparator, ".")
        Return strValue
    End Function

    Public Shared Function DBValueToText(ByVal oValue As Object, Optional ByVal strZusatz As String = "", Optional ByVal strFormat As String = "", Optional ByVal blnDate As Boolean = False) As String
        Dim strTemp As String = ""
        ' DBNull and Nothing give "" without strZusatz, so a suffix such as a unit only appears
        ' next to a value.
        If oValue Is DBNull.Value Then Return ""
        If oValue Is Nothing Then Return ""

        If strFormat.Length = 0 Then
            Try
                strTemp = oValue.ToString
            Catch ex As Exception
                Return ""
            End Try
        Else
            If blnDate Then
                ' With blnDate the value is cast to Date first so that date format codes apply. A
                ' value that cannot be cast raises an error, since there is no Try around this
                ' branch.
                strTemp = Format(CType(oValue, Date), strFormat)
            Else
                strTemp = Format(oValue, strFormat)
            End If
        End If

        strTemp = strTemp & strZusatz
        Return strTemp
    End Function
    Public Shared Function DBValueToSingle(ByVal oValue As Object, Optional ByVal sngDefault As Single = 0) As Single
        Dim strTemp As String
        strTemp = DBValueToText(oValue)
        ' A value whose text is empty or not numeric in the current culture yields sngDefault.
        If strTemp = "" Then Return sngDefault
        If IsNumeric(strTemp) = False Then Return sngDefault
        Return CType(strTemp, Single)
    End Function
    Public Shared Function DBValueToDouble(ByVal oValue As Object, Optional ByVal dblDefault As Double = 0) As Double
        Dim strTemp As String
        strTemp = DBValueToText(oValue)
        If strTemp = "" Then Return dblDefault
        If IsNumeric(strTemp) = False Then Return dblDefault
        Return CType(strTemp, Double)
    End Function

    Public Shared Function DBValueToInteger(ByVal oValue As Object, Optional ByVal intDefault As Integer = 0) As Integer
        Dim strTemp As String
        strTemp = DBValueToText(oValue)
        If strTemp = "" Then Return intDefault
        If IsNumeric(strTemp) = False Then Return intDefault
        ' The Try catches values that are numeric but outside the Integer range, e.g.
        ' "3000000000", and returns intDefault. With "." as decimal separator, fractions are
        ' rounded to even: "2.5" gives 2 and "3.5" gives 4.
        Try
            Return CType(strTemp, Integer)
        Catch ex As Exception
            Return intDefault
        End Try
    End Function

    Public Shared Function DBValueToText_Numeric(ByVal oValue As Object, Optional ByVal strZusatz As String = "", Optional ByVal strFormat As String = "") As String
        Dim strTemp As String = ""
        Dim dblTemp As Double
        If oValue Is DBNull.Value Then Return ""
        If oValue Is Nothing Then Return ""

        strTemp = oValue.ToString()
        'NumberDecimalSeparator abfangen
        strTemp = strTemp.Replace(".", TeamTools.NumberDecimalSeparator)
        If Not IsNumeric(strTemp) Then Return ""
        dblTemp = CDbl(strTemp)

        If strFormat.Length = 0 Then
            Try
                strTemp = dblTemp.ToString()
            Catch ex As Exception
                Return ""
            End Try
        Else
            strTemp = Format(dblTemp, strFormat)
        End If

        strTemp = strTemp & strZusatz
        Return strTemp
    End Function


    ''' <summary>
    ''' Errors are swallowed, including when no connection was ever created, so this can be called
    ''' at any time.
    ''' </summary>
    Public Sub CloseConnection()
        Try
            If cnn.State <> ConnectionState.Closed Then
                cnn.Close()
            End If
            Exit Sub
        Catch ex As Exception

        Finally

        End Try
    End Sub
    ''' <summary>
    ''' This is the same shared connection every method uses; closing or changing it affects the
    ''' whole instance.
    ''' </summary>
    Public ReadOnly Property Connection() As OleDb.OleDbConnection
        Get
            Return cnn
        End Get
    End Property
    ''' <summary>
    ''' Fields, Value and Typ are parallel arrays: index i of each describes the same column, and
    ''' every consumer relies on them having equal length.
    ''' </summary>
    Public Class clsRow
        'beinhaltet Infos über einen Zeile die einfügt/upgedated werden soll

        Private astrFields() As String
        Private aoValues() As Object
        Private aoTyp() As enumTyp
        Public Enum enumTyp
            enDecimal = 1
            enText = 2
            enDate = 3
            enBoolean = 4
            enInteger = 5
        End Enum
        Public Sub Add(ByVal strField As String, ByVal oValue As Object, ByVal oTyp As enumTyp)
            'kleines Hilfstool zum Zusammenstellen einer zeile aus einzelnen werten
            'Wert zu Arrays hinzufügen

            Dim intUB As Integer
            ' Add grows all three arrays by one, so the first call creates index 0.
            If aoValues Is Nothing Then
                intUB = 0
            Else
                intUB = aoValues.GetUpperBound(0) + 1
            End If
            ReDim Preserve aoValues(intUB)
            ReDim Preserve astrFields(intUB)
            ReDim Preserve aoTyp(intUB)
            aoValues(intUB) = oValue
            astrFields(intUB) = strField
            aoTyp(intUB) = oTyp
        End Sub
        ''' <summary>
        ''' SetFields and SetValues resize the other arrays to the new length and keep existing
        ''' entries. New type slots hold 0, which is no enumTyp member, so UpdateRow and InsertRow
        ''' bind such columns as text.
        ''' </summary>
        Public Sub SetFields(ByVal ParamArray astrFieldsInit() As String)
            'komplett neues Array anlegen
            astrFields = astrFieldsInit
            'evt. values vergrössern
            ReDim Preserve aoValues(astrFields.GetUpperBound(0))
            ReDim Preserve aoTyp(astrFields.GetUpperBound(0))
        End Sub
        Public Sub SetValues(ByVal ParamArray aoValuesInit() As Object)
            'komplett neues Array anlegen
            aoValues = aoValuesInit
            'evt. felder vergrössern.
            ReDim Preserve astrFields(aoValues.GetUpperBound(0))
            ReDim Preserve aoTyp(aoValues.GetUpperBound(0))
        End Sub
        ''' <summary>
        ''' Nothing is resized here, so the array passed must have as many entries as Fields.
        ''' </summary>
        Public Sub SetTypes(ByVal ParamArray aoTypInit() As enumTyp)
            'komplett neues Array anlegen
            aoTyp = aoTypInit
        End Sub
        ''' <summary>
        ''' Only the first field with a matching name is changed; an unknown name changes nothing.
        ''' </summary>
        Public Sub SetTyp(ByVal strField As String, ByVal oTyp As enumTyp)
            Dim i As Integer
            For i = 0 To astrFields.GetUpperBound(0)
                If astrFields(i) = strField Then
                    aoTyp(i) = oTyp
                    Exit Sub
                End If
            Next
        End Sub
        Public ReadOnly Property Typ() As enumTyp()
            Get
                Return aoTyp
            End Get
        End Property

        Public ReadOnly Property Typ(ByVal idx As Integer) As enumTyp
            Get
                Return aoTyp(idx)
            End Get
        End Property

        Public ReadOnly Property Fields() As String()
            Get
                Return astrFields
            End Get
        End Property
        Public ReadOnly Property Value() As Object()
            Get
                Return aoValues
            End Get
        End Property
        Public ReadOnly Property Value(ByVal idx As Integer) As Object
            Get
                Return aoValues(idx)
            End Get
        End Property
    End Class
End Class
