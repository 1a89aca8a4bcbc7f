' Stand-in for System.Data.OleDb.OleDbDataReader: reads an SQLite result and hands values out as Jet does
' (whole numbers as Integer, Yes/No as Boolean, date/time as Date).
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly rd As SqliteDataReader
        Private ReadOnly cmd As SqliteCommand

        Friend Sub New(ByVal reader As SqliteDataReader, ByVal command As SqliteCommand)
            rd = reader
            cmd = command
        End Sub

#Region "Werte"
        ''' <summary>SQLite liefert ganze Zahlen als Long, Jet als Integer (Long Integer, AutoWert).</summary>
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim o As Object = rd.GetValue(ordinal)
            ' The conversion works value by value, so one column can give Integer for some rows
            ' and Long for values outside the Integer range, while OleDbDataReader gives one type
            ' per column, as its schema states.
            If TypeOf o Is Long AndAlso CLng(o) >= Integer.MinValue AndAlso CLng(o) <= Integer.MaxValue Then Return CInt(o)
            Return o
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Dim t As Type = rd.GetFieldType(ordinal)
            If t Is GetType(Long) Then Return GetType(Integer)
            Return t
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return rd.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            ' This getter and the typed getters below use VB conversion functions, which accept
            ' any convertible value such as the string "True" or a Double, whereas
            ' OleDbDataReader's typed getters throw InvalidCastException when the column's type
            ' does not match.
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return rd.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return CChar(GetString(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return rd.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return rd.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function
#End Region

#Region "Aufbau"
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return rd.FieldCount
            End Get
        End Property

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return rd.GetName(ordinal)
        End Function

        ''' <summary>Jet findet Feldnamen ohne Beachtung der Groß-/Kleinschreibung.</summary>
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            ' The first case-insensitive match is returned, whereas OleDbDataReader prefers an
            ' exact-case match before it falls back to a case-insensitive lookup.
            For i As Integer = 0 To rd.FieldCount - 1
                If String.Equals(rd.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return rd.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim dt As DataTable = rd.GetSchemaTable()
            If dt IsNot Nothing AndAlso dt.Columns.Contains("DataType") Then
                dt.Columns("DataType").ReadOnly = False
                For Each r As DataRow In dt.Rows
                    If Object.Equals(r("DataType"), GetType(Long)) Then r("DataType") = GetType(Integer)
                Next
            End If
            Return dt
        End Function

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return rd.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return rd.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return rd.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return rd.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return rd.NextResult()
        End Function

        Public Overrides Sub Close()
            rd.Close()
            cmd.Dispose()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
#End Region
    End Class

End Namespace
