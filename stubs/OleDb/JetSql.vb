' Stand-in for the Jet 4.0 SQL engine behind System.Data.OleDb: translates the Access dialect that the
' program's statements use into SQLite and adds the Access functions as SQLite functions.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Friend Module JetSql

        Private blnRegistriert As Boolean
        Private ReadOnly oInv As CultureInfo = CultureInfo.InvariantCulture

        ''' <summary>Parameterplätze: Namen aus PARAMETERS-Klauseln und die laufende Nummer für ? und @Name.</summary>
        Private Class Zustand
            Public Anzahl As Integer
            Public ReadOnly Namen As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Public ReadOnly Typen As New Dictionary(Of Integer, String)
            Public Abfragen As Dictionary(Of String, String)
            Public Tiefe As Integer
        End Class

#Region "Übersetzung"
        ''' <summary>
        ''' Jet-SQL nach SQLite: [Namen] bleiben, "Text" wird 'Text', #Datum# wird 'yyyy-MM-dd HH:mm:ss',
        ''' True/False werden 1/0, TOP n wird LIMIT n, &amp; wird ||, / teilt immer mit Nachkommastellen,
        ''' @@IDENTITY wird last_insert_rowid(), UPDATE .. INNER JOIN .. SET wird UPDATE .. FROM,
        ''' ?, @Name und Namen aus PARAMETERS werden @p0, @p1 ... nach ihrer Reihenfolge; gespeicherte
        ''' Abfragen (Tabelle MSysAbfragen) nach FROM/JOIN werden als Unterabfrage eingesetzt.
        ''' </summary>
        Public Function Uebersetzen(ByVal strSql As String, ByVal enTyp As CommandType, ByVal oAbfragen As Dictionary(Of String, String), ByRef intAnzahl As Integer, ByRef dicTypen As Dictionary(Of Integer, String)) As String
            If enTyp <> CommandType.Text Then strSql = "SELECT * FROM [" & strSql.Trim().Trim("["c, "]"c) & "]"
            Dim m As Match = Regex.Match(strSql, "^\s*EXEC(UTE)?\s+\[?([^\]\s]+)\]?\s*(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then strSql = "SELECT * FROM [" & m.Groups(2).Value & "]"
            Dim z As New Zustand With {.Abfragen = oAbfragen}
            Dim strErg As String = Text(strSql, z)
            intAnzahl = z.Anzahl
            dicTypen = z.Typen
            Return UpdateJoin(strErg)
        End Function

        Private Function Text(ByVal strSql As String, ByVal z As Zustand) As String
            z.Tiefe += 1
            If z.Tiefe > 16 Then Throw New InvalidOperationException("Gespeicherte Abfragen verweisen im Kreis aufeinander.")
            strSql = Parameterklausel(strSql, z)
            Dim sb As New StringBuilder()
            Dim intKlammer As Integer = 0
            Dim dicTop As New Dictionary(Of Integer, String)
            Dim lstFrom As New List(Of Boolean) From {False}
            Dim i As Integer = 0
            Dim n As Integer = strSql.Length
            While i < n
                Dim c As Char = strSql(i)
                Select Case c
                    Case "'"c
                        Dim j As Integer = StringEnde(strSql, i, "'"c)
                        sb.Append(strSql, i, j - i + 1)
                        i = j
                    Case """"c
                        Dim j As Integer = StringEnde(strSql, i, """"c)
                        Dim strInhalt As String = strSql.Substring(i + 1, Math.Max(0, j - i - 1)).Replace("""""", """")
                        sb.Append("'").Append(strInhalt.Replace("'", "''")).Append("'")
                        i = j
                    Case "#"c
                        Dim j As Integer = strSql.IndexOf("#"c, i + 1)
                        Dim dat As DateTime
                        If j > i AndAlso j - i < 32 AndAlso DateTime.TryParse(strSql.Substring(i + 1, j - i - 1), oInv, DateTimeStyles.None, dat) Then
                            sb.Append("'").Append(dat.ToString("yyyy-MM-dd HH:mm:ss", oInv)).Append("'")
                            i = j
                        Else
                            sb.Append(c)
                        End If
                    Case "["c
                        Dim j As Integer = strSql.IndexOf("]"c, i)
                        If j < 0 Then j = n
                        Dim strName As String = strSql.Substring(i + 1, Math.Max(0, j - i - 1))
                        sb.Append(Name(strName, "[" & strName & "]", z, lstFrom(intKlammer)))
                        i = j
                    Case "?"c
                        sb.Append("@p").Append(z.Anzahl)
                        z.Anzahl += 1
                    Case "@"c
                        Dim j As Integer = i + 1
                        If j < n AndAlso strSql(j) = "@"c Then j += 1
                        While j < n AndAlso (Char.IsLetterOrDigit(strSql(j)) OrElse strSql(j) = "_"c)
                            j += 1
                        End While
                        If String.Equals(strSql.Substring(i, j - i), "@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                            sb.Append("last_insert_rowid()")
                        Else
                            sb.Append("@p").Append(z.Anzahl)
                            z.Anzahl += 1
                        End If
                        i = j - 1
                    Case "&"c
                        ' Access's & treats Null as an empty string, so "a" & Null gives "a";
                        ' SQLite's || yields NULL when either side is NULL, so a concatenation
                        ' that touches a Null column comes back Null here.
                        sb.Append("||")
                    Case "/"c
                        sb.Append("* 1.0 /")
                    Case "("c
                        intKlammer += 1
                        lstFrom.Add(False)
                        sb.Append(c)
                    Case ")"c
                        If dicTop.ContainsKey(intKlammer) Then sb.Append(" LIMIT ").Append(dicTop(intKlammer)) : dicTop.Remove(intKlammer)
                        If intKlammer > 0 Then lstFrom.RemoveAt(intKlammer) : intKlammer -= 1
                        sb.Append(c)
                    Case Else
                        If Char.IsLetter(c) OrElse c = "_"c Then
                            Dim j As Integer = i
                            While j < n AndAlso (Char.IsLetterOrDigit(strSql(j)) OrElse strSql(j) = "_"c)
                                j += 1
                            End While
                            Dim strWort As String = strSql.Substring(i, j - i)
                            Select Case strWort.ToUpperInvariant()
                                Case "TRUE" : sb.Append("1")
                                Case "FALSE" : sb.Append("0")
                                Case "DISTINCTROW" : sb.Append("DISTINCT")
                                ' Jet's TOP n also returns every row that ties with the n-th row
                                ' in the ORDER BY, while the LIMIT n written in its place cuts off
                                ' at exactly n rows, so a query with ties can return fewer rows
                                ' here.
                                Case "TOP"
                                    Dim mTop As Match = Regex.Match(strSql.Substring(j), "^\s+(\d+)")
                                    If mTop.Success Then
                                        dicTop(intKlammer) = mTop.Groups(1).Value
                                        j += mTop.Length
                                    Else
                                        sb.Append(strWort)
                                    End If
                                Case "FROM", "JOIN"
                                    lstFrom(intKlammer) = True
                                    sb.Append(strWort)
                                Case "WHERE", "ORDER", "GROUP", "HAVING", "ON", "SET", "UNION", "SELECT", "VALUES"
                                    lstFrom(intKlammer) = False
                                    sb.Append(strWort)
                                Case Else
                                    If i > 0 AndAlso strSql(i - 1) = "."c Then sb.Append(strWort) Else sb.Append(Name(strWort, strWort, z, lstFrom(intKlammer)))
                            End Select
                            i = j - 1
                        ElseIf Char.IsDigit(c) Then
                            Dim j As Integer = i
                            While j < n AndAlso (Char.IsLetterOrDigit(strSql(j)) OrElse strSql(j) = "."c)
                                j += 1
                            End While
                            sb.Append(strSql, i, j - i)
                            i = j - 1
                        Else
                            sb.Append(c)
                        End If
                End Select
                i += 1
            End While
            Dim strErg As String = sb.ToString().TrimEnd()
            If dicTop.ContainsKey(0) Then strErg = strErg.TrimEnd(";"c) & " LIMIT " & dicTop(0)
            z.Tiefe -= 1
            Return strErg
        End Function

        ''' <summary>Parameter einer gespeicherten Abfrage, gespeicherte Abfrage nach FROM/JOIN oder Name selbst.</summary>
        Private Function Name(ByVal strName As String, ByVal strOriginal As String, ByVal z As Zustand, ByVal blnFrom As Boolean) As String
            If z.Namen.ContainsKey(strName) Then Return "@p" & z.Namen(strName).ToString()
            If blnFrom AndAlso z.Abfragen IsNot Nothing AndAlso z.Abfragen.ContainsKey(strName) Then
                Return "(" & Text(z.Abfragen(strName), z) & ") AS [" & strName & "]"
            End If
            Return strOriginal
        End Function

        ''' <summary>"PARAMETERS [a] Double, [b] Text;" am Anfang: die Namen in dieser Reihenfolge als Plätze vergeben.</summary>
        Private Function Parameterklausel(ByVal strSql As String, ByVal z As Zustand) As String
            Dim m As Match = Regex.Match(strSql, "^\s*PARAMETERS\s+([^;]*);", RegexOptions.IgnoreCase)
            If Not m.Success Then Return strSql
            For Each mp As Match In Regex.Matches(m.Groups(1).Value, "(?:\[([^\]]+)\]|([^\s,\[]+))\s+([^,]+)")
                Dim strName As String = If(mp.Groups(1).Success, mp.Groups(1).Value, mp.Groups(2).Value)
                If Not z.Namen.ContainsKey(strName) Then
                    z.Namen(strName) = z.Anzahl
                    z.Typen(z.Anzahl) = mp.Groups(3).Value.Trim().ToUpperInvariant()
                    z.Anzahl += 1
                End If
            Next
            Return strSql.Substring(m.Length)
        End Function

        Private Function StringEnde(ByVal s As String, ByVal i As Integer, ByVal q As Char) As Integer
            Dim j As Integer = i + 1
            While j < s.Length
                If s(j) = q Then
                    If j + 1 < s.Length AndAlso s(j + 1) = q Then
                        j += 2
                        Continue While
                    End If
                    Return j
                End If
                j += 1
            End While
            Return s.Length - 1
        End Function

        ''' <summary>Access: UPDATE a INNER JOIN b ON (..) SET a.x = b.y [WHERE ..]  →  SQLite: UPDATE a SET x = b.y FROM b WHERE (..) [AND (..)]</summary>
        Private Function UpdateJoin(ByVal strSql As String) As String
            Dim m As Match = Regex.Match(strSql, "^\s*UPDATE\s+(\[?\w+\]?)\s+INNER\s+JOIN\s+(\[?\w+\]?)\s+ON\s+(.*?)\s+SET\s+(.*?)(?:\s+WHERE\s+(.*))?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Return strSql
            Dim strTab As String = m.Groups(1).Value
            Dim strSet As String = Regex.Replace(m.Groups(4).Value, "(^|,)\s*" & Regex.Escape(strTab) & "\.", "$1 ", RegexOptions.IgnoreCase)
            Dim strWhere As String = "(" & m.Groups(3).Value & ")"
            If m.Groups(5).Success Then strWhere &= " AND (" & m.Groups(5).Value & ")"
            Return "UPDATE " & strTab & " SET " & strSet & " FROM " & m.Groups(2).Value & " WHERE " & strWhere
        End Function
#End Region

#Region "Parameterwerte"
        ''' <summary>
        ''' Wert eines OleDb-Parameters so, wie Jet ihn speichert: Datum als Text, Ja/Nein als 1/0. Wie Jet
        ''' wandelt er den Wert in den Typ, den die PARAMETERS-Klausel der gespeicherten Abfrage nennt.
        ''' </summary>
        Public Function Wert(ByVal p As OleDbParameter, ByVal strTyp As String) As Object
            Dim v As Object = p.Value
            If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
            Select Case strTyp
                Case "DATETIME", "DATE" : v = CDate(v)
                Case "DOUBLE", "SINGLE", "FLOAT", "CURRENCY", "IEEEDOUBLE", "IEEESINGLE" : v = CDbl(v)
                Case "LONG", "INTEGER", "SHORT", "BYTE" : v = CLng(v)
                Case "BIT", "YESNO" : v = CBool(v)
                Case "TEXT" : v = CStr(v)
            End Select
            If p.TypGesetzt Then
                Select Case p.OleDbType
                    Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp : v = CDate(v)
                    Case OleDbType.Boolean : v = CBool(v)
                    Case OleDbType.Integer, OleDbType.SmallInt, OleDbType.TinyInt, OleDbType.BigInt, OleDbType.UnsignedTinyInt : v = CLng(v)
                    Case OleDbType.Double, OleDbType.Single, OleDbType.Currency, OleDbType.Decimal, OleDbType.Numeric : v = CDbl(v)
                    Case OleDbType.Char, OleDbType.VarChar, OleDbType.WChar, OleDbType.VarWChar, OleDbType.LongVarChar, OleDbType.LongVarWChar, OleDbType.BSTR
                        If TypeOf v Is DateTime Then v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss", oInv) Else v = CStr(v)
                End Select
            End If
            If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", oInv)
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            If TypeOf v Is Single OrElse TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            If TypeOf v Is Char Then Return v.ToString()
            Return v
        End Function
#End Region

#Region "Access-Funktionen"
        Public Sub Registrieren()
            If blnRegistriert Then Return
            blnRegistriert = True
            For Each t As Type In New Type() {GetType(FnIIf), GetType(FnVal), GetType(FnCDbl), GetType(FnInt),
                                             GetType(FnSqr), GetType(FnSin), GetType(FnCos), GetType(FnAtn), GetType(FnMid),
                                             GetType(FnLeft), GetType(FnRight), GetType(FnLen), GetType(FnNow)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Friend Function Zahl(ByVal o As Object) As Object
            If o Is Nothing OrElse o Is DBNull.Value Then Return DBNull.Value
            If TypeOf o Is String Then
                Dim d As Double
                Dim m As Match = Regex.Match(CStr(o).Trim(), "^[-+]?\d*\.?\d*(E[-+]?\d+)?", RegexOptions.IgnoreCase)
                If Double.TryParse(m.Value, NumberStyles.Float, oInv, d) Then Return d
                Return 0.0
            End If
            Return Convert.ToDouble(o, oInv)
        End Function
#End Region
    End Module

#Region "SQLite-Funktionen mit Access-Namen"
    <SqliteFunction(Name:="IIF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FnIIf
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim blnWahr As Boolean = args(0) IsNot Nothing AndAlso args(0) IsNot DBNull.Value AndAlso CDbl(JetSql.Zahl(args(0))) <> 0
            Return If(blnWahr, args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="VAL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnVal
        Inherits SqliteFunction
        ''' <summary>
        ''' Access's Val reads the &amp;H and &amp;O prefixes as hexadecimal and octal, so
        ''' Val("&amp;HFF") is 255 there; JetSql.Zahl only reads decimal digits, so the same text
        ''' gives 0 here.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Return JetSql.Zahl(args(0).ToString().Replace(" ", ""))
        End Function
    End Class

    <SqliteFunction(Name:="CDBL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCDbl
        Inherits SqliteFunction
        ''' <summary>
        ''' Text with no leading number gives 0 here and Null gives Null, whereas Access's CDbl
        ''' raises a type-mismatch error for such text and an invalid-use-of-Null error for Null.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.Zahl(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="INT", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnInt
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim o As Object = JetSql.Zahl(args(0))
            If o Is DBNull.Value Then Return o
            Return CLng(Math.Floor(CDbl(o)))
        End Function
    End Class

    <SqliteFunction(Name:="SQR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnSqr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim o As Object = JetSql.Zahl(args(0))
            If o Is DBNull.Value Then Return o
            Return Math.Sqrt(CDbl(o))
        End Function
    End Class

    <SqliteFunction(Name:="SIN", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnSin
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim o As Object = JetSql.Zahl(args(0))
            If o Is DBNull.Value Then Return o
            Return Math.Sin(CDbl(o))
        End Function
    End Class

    <SqliteFunction(Name:="COS", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCos
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim o As Object = JetSql.Zahl(args(0))
            If o Is DBNull.Value Then Return o
            Return Math.Cos(CDbl(o))
        End Function
    End Class

    <SqliteFunction(Name:="ATN", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnAtn
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim o As Object = JetSql.Zahl(args(0))
            If o Is DBNull.Value Then Return o
            Return Math.Atan(CDbl(o))
        End Function
    End Class

    <SqliteFunction(Name:="MID", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnMid
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            If args.Length > 2 Then Return Mid(args(0).ToString(), CInt(args(1)), CInt(args(2)))
            Return Mid(args(0).ToString(), CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="LEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Return Strings.Left(args(0).ToString(), CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="RIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnRight
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Return Strings.Right(args(0).ToString(), CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnLen
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Return CLng(args(0).ToString().Length)
        End Function
    End Class

    <SqliteFunction(Name:="NOW", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FnNow
        Inherits SqliteFunction
        ''' <summary>
        ''' Access's Now returns a date value; here it is text in the same 'yyyy-MM-dd HH:mm:ss'
        ''' form that Wert and the #date# translation use, so comparisons with stored dates work as
        ''' text comparisons.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function
    End Class
#End Region

End Namespace
