' Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameter, OleDbParameterCollection and OleDbType:
' the Jet SQL text is translated by JetSql and run as an SQLite command; parameters bind by position.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Enum OleDbType
        Empty = 0 : SmallInt = 2 : [Integer] = 3 : [Single] = 4 : [Double] = 5 : Currency = 6 : [Date] = 7
        BSTR = 8 : IDispatch = 9 : [Error] = 10 : [Boolean] = 11 : [Variant] = 12 : IUnknown = 13 : [Decimal] = 14
        TinyInt = 16 : UnsignedTinyInt = 17 : UnsignedSmallInt = 18 : UnsignedInt = 19 : BigInt = 20 : UnsignedBigInt = 21
        Filetime = 64 : Guid = 72 : Binary = 128 : [Char] = 129 : WChar = 130 : Numeric = 131 : DBDate = 133
        DBTime = 134 : DBTimeStamp = 135 : PropVariant = 138 : VarNumeric = 139 : VarChar = 200 : LongVarChar = 201
        VarWChar = 202 : LongVarWChar = 203 : VarBinary = 204 : LongVarBinary = 205
    End Enum

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable

        Private strText As String = ""
        Private enTyp As CommandType = CommandType.Text
        Private intTimeout As Integer = 30
        Private oConn As OleDbConnection
        Private oTrans As OleDbTransaction
        Private ReadOnly oParams As New OleDbParameterCollection()
        Private enRowSource As UpdateRowSource = UpdateRowSource.Both
        Private blnVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            strText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            strText = cmdText
            oConn = connection
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            oTrans = transaction
        End Sub

#Region "Eigenschaften"
        Public Overrides Property CommandText As String
            Get
                Return strText
            End Get
            Set(ByVal value As String)
                strText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return intTimeout
            End Get
            Set(ByVal value As Integer)
                ' Any value is accepted here, including negative ones, whereas OleDbCommand throws
                ' an ArgumentException when CommandTimeout is set below 0.
                intTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return enTyp
            End Get
            Set(ByVal value As CommandType)
                enTyp = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return oConn
            End Get
            Set(ByVal value As OleDbConnection)
                oConn = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return oConn
            End Get
            Set(ByVal value As DbConnection)
                oConn = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return oParams
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return oParams
            End Get
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return oTrans
            End Get
            Set(ByVal value As OleDbTransaction)
                oTrans = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return oTrans
            End Get
            Set(ByVal value As DbTransaction)
                oTrans = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return blnVisible
            End Get
            Set(ByVal value As Boolean)
                blnVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return enRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                enRowSource = value
            End Set
        End Property
#End Region

#Region "Ausführen"
        ''' <summary>Übersetzt den Befehl und bindet die Parameter nach ihrer Reihenfolge (@p0, @p1 ...).</summary>
        Private Function SqliteBefehl() As SqliteCommand
            If oConn Is Nothing Then Throw New InvalidOperationException("Connection wurde nicht festgelegt.")
            If oConn.State <> ConnectionState.Open Then Throw New InvalidOperationException("Die Verbindung ist nicht geöffnet.")
            Dim intAnzahl As Integer
            Dim dicTypen As Dictionary(Of Integer, String) = Nothing
            Dim strSql As String = JetSql.Uebersetzen(strText, enTyp, oConn.Abfragen(), intAnzahl, dicTypen)
            ' The real class reports a missing parameter value through an OleDbException raised by
            ' the provider; this stub throws an InvalidOperationException instead, so a catch for
            ' OleDbException will not see it.
            If intAnzahl > oParams.Count Then Throw New InvalidOperationException("Für mindestens einen erforderlichen Parameter wurde kein Wert angegeben.")
            Dim cmd As New SqliteCommand(strSql, oConn.oSqlite)
            cmd.CommandTimeout = intTimeout
            ' A command with no Transaction runs outside it here, whereas OleDbCommand throws an
            ' InvalidOperationException when its connection has a pending local transaction and
            ' the command's Transaction has not been set.
            If oTrans IsNot Nothing Then cmd.Transaction = oTrans.oSqlite
            For i As Integer = 0 To intAnzahl - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & i.ToString(), JetSql.Wert(oParams(i), If(dicTypen.ContainsKey(i), dicTypen(i), ""))))
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = SqliteBefehl()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using rd As OleDbDataReader = ExecuteReader()
                If rd.Read() AndAlso rd.FieldCount > 0 Then Return rd.GetValue(0)
                Return Nothing
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim cmd As SqliteCommand = SqliteBefehl()
            Return New OleDbDataReader(cmd.ExecuteReader(behavior), cmd)
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return CType(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return CType(ExecuteDbDataReader(behavior), OleDbDataReader)
        End Function

        ''' <summary>
        ''' Prepare and Cancel do nothing in this stub; OleDbCommand prepares the command on the
        ''' provider or tries to cancel it there.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Sub Cancel()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim cmd As New OleDbCommand(strText, oConn, oTrans)
            cmd.CommandType = enTyp
            cmd.CommandTimeout = intTimeout
            For Each p As OleDbParameter In oParams
                cmd.Parameters.Add(CType(p.Clone(), OleDbParameter))
            Next
            Return cmd
        End Function
#End Region
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private strName As String = ""
        Private oWert As Object
        ''' <summary>
        ''' Unlike OleDbParameter, which infers OleDbType from the value it is given (an Integer
        ''' value makes it OleDbType.Integer), this stub keeps VarWChar until the type is set, so
        ''' DbType reads String for untyped parameters whatever their value.
        ''' </summary>
        Private enTyp As OleDbType = OleDbType.VarWChar
        Private blnTypGesetzt As Boolean
        Private intSize As Integer
        Private enRichtung As ParameterDirection = ParameterDirection.Input
        Private blnNullable As Boolean
        Private strQuelle As String = ""
        Private blnNullMapping As Boolean
        Private enVersion As DataRowVersion = DataRowVersion.Current

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            strName = name
            oWert = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            strName = name
            OleDbType = dataType
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer)
            Me.New(name, dataType)
            intSize = size
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            Me.New(name, dataType, size)
            strQuelle = srcColumn
        End Sub

        ''' <summary>Ausdrücklich gesetzter Typ; nur dann wird der Wert beim Binden umgewandelt.</summary>
        Public Property OleDbType As OleDbType
            Get
                Return enTyp
            End Get
            Set(ByVal value As OleDbType)
                enTyp = value
                blnTypGesetzt = True
            End Set
        End Property

        Friend ReadOnly Property TypGesetzt As Boolean
            Get
                Return blnTypGesetzt
            End Get
        End Property

        Public Overrides Property DbType As DbType
            Get
                Select Case enTyp
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.SmallInt : Return DbType.Int16
                    Case OleDbType.BigInt : Return DbType.Int64
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Single : Return DbType.Single
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp : Return DbType.DateTime
                    ' OleDbParameter maps OleDbType.Currency to DbType.Currency and back; here
                    ' Currency reads as DbType.Decimal, and DbType.Currency is stored as
                    ' OleDbType.Decimal.
                    Case OleDbType.Currency, OleDbType.Decimal, OleDbType.Numeric : Return DbType.Decimal
                    Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary : Return DbType.Binary
                    Case Else : Return DbType.String
                End Select
            End Get
            Set(ByVal value As DbType)
                Select Case value
                    Case DbType.Int32 : OleDbType = OleDbType.Integer
                    Case DbType.Int16 : OleDbType = OleDbType.SmallInt
                    Case DbType.Int64 : OleDbType = OleDbType.BigInt
                    Case DbType.Double : OleDbType = OleDbType.Double
                    Case DbType.Single : OleDbType = OleDbType.Single
                    Case DbType.Boolean : OleDbType = OleDbType.Boolean
                    Case DbType.Date, DbType.DateTime : OleDbType = OleDbType.Date
                    Case DbType.Decimal, DbType.Currency : OleDbType = OleDbType.Decimal
                    Case DbType.Binary : OleDbType = OleDbType.Binary
                    Case Else : OleDbType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            enTyp = OleDbType.VarWChar
            blnTypGesetzt = False
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return enRichtung
            End Get
            Set(ByVal value As ParameterDirection)
                enRichtung = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return blnNullable
            End Get
            Set(ByVal value As Boolean)
                blnNullable = value
            End Set
        End Property

        Public Overrides Property ParameterName As String
            Get
                Return strName
            End Get
            Set(ByVal value As String)
                strName = If(value, "")
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return intSize
            End Get
            Set(ByVal value As Integer)
                intSize = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return strQuelle
            End Get
            Set(ByVal value As String)
                strQuelle = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return blnNullMapping
            End Get
            Set(ByVal value As Boolean)
                blnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return enVersion
            End Get
            Set(ByVal value As DataRowVersion)
                enVersion = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return oWert
            End Get
            Set(ByVal value As Object)
                oWert = value
            End Set
        End Property

        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly lstParams As New List(Of OleDbParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return lstParams.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return lstParams
            End Get
        End Property

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return lstParams(index)
            End Get
            Set(ByVal value As OleDbParameter)
                lstParams(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Dim i As Integer = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("Parameter nicht gefunden: " & parameterName)
                Return lstParams(i)
            End Get
            Set(ByVal value As OleDbParameter)
                ' For an unknown name IndexOf gives -1, so List(Of T) throws an
                ' ArgumentOutOfRangeException here and in RemoveAt and SetParameter by name,
                ' whereas OleDbParameterCollection throws an IndexOutOfRangeException.
                lstParams(IndexOf(parameterName)) = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing is added to the list as it is here, whereas OleDbParameterCollection.Add(Object)
        ''' throws an ArgumentNullException for a null value.
        ''' </summary>
        Public Overrides Function Add(ByVal value As Object) As Integer
            lstParams.Add(CType(value, OleDbParameter))
            Return lstParams.Count - 1
        End Function

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            lstParams.Add(value)
            Return value
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each o As Object In values
                Add(o)
            Next
        End Sub

        Public Overrides Sub Clear()
            lstParams.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return lstParams.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(lstParams, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return lstParams.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return lstParams(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return lstParams.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return lstParams.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            lstParams.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            lstParams.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            lstParams.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            lstParams.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            lstParams(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            lstParams(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

End Namespace
