' Runs SELECT queries on the connection held by Databases.dbKarten and returns the rows either
' filled into a DataSet or as an open OleDbDataReader. The GetDataset overloads differ in how the
' SQL is formed: built from separate clauses, passed whole, or passed whole with positional
' parameters. Any failure returns Nothing instead of throwing, so callers must check the result.
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
Public Class cDatabase
 Private strMyConnectionString As String = ""

 Public Function GetDataset(ByVal strTabelle As String, ByVal strSelect As String, Optional ByVal strWhere As String = "", Optional ByVal strOrder As String = "") As System.Data.DataSet
  Try
   Dim dset As New System.Data.DataSet
   ' Each clause ends in a space so the next can be appended: table "T", select "a, b" and where
   ' "a > 1" give "SELECT a, b From T Where a > 1 ".
   Dim strSql As String = "SELECT " & strSelect & " From " & strTabelle & " "
   If Len(strWhere) > 0 Then strSql = strSql & "Where " & strWhere & " "
   If Len(strOrder) > 0 Then strSql = strSql & "Order By " & strOrder & " "
   Dim dbc As System.Data.OleDb.OleDbConnection = Databases.dbKarten.Connection
   Dim cmd As New System.Data.OleDb.OleDbCommand(strSql, dbc)
   Dim dta As New System.Data.OleDb.OleDbDataAdapter(cmd)
   ' Fill opens the connection if it is closed and closes it again afterwards.
   dta.Fill(dset)
   GetDataset = dset
  Catch ex As Exception
   GetDataset = Nothing
  End Try
 End Function

 Public Function GetDataset(ByVal strSelect As String) As System.Data.DataSet
  Try
   Dim dset As New System.Data.DataSet
   Dim strSql As String
   strSql = strSelect
   Dim dbc As System.Data.OleDb.OleDbConnection = Databases.dbKarten.Connection
   Dim cmd As New System.Data.OleDb.OleDbCommand(strSql, dbc)
   Dim dta As New System.Data.OleDb.OleDbDataAdapter(cmd)
   dta.Fill(dset)
   GetDataset = dset
  Catch ex As Exception
   GetDataset = Nothing
  End Try
 End Function

 Public Function GetDataset(ByVal strSelect As String, ByVal astrParamName() As String, ByVal aobjParamValue() As Object) As System.Data.DataSet
  Try
   Dim dset As New System.Data.DataSet
   Dim strSql As String
   strSql = strSelect
   Dim dbc As System.Data.OleDb.OleDbConnection = Databases.dbKarten.Connection
   Dim cmd As New System.Data.OleDb.OleDbCommand(strSelect, dbc)
   If Not aobjParamValue Is Nothing Then
    ' Names and values are paired by index, so both arrays need the same bounds. A shorter name
    ' array throws, and the method then returns Nothing. OleDb binds parameters by position, so
    ' their order must match the ? placeholders.
    For index As Integer = aobjParamValue.GetLowerBound(0) To aobjParamValue.GetUpperBound(0)
     cmd.Parameters.AddWithValue(astrParamName(index), aobjParamValue(index))
    Next
   End If
   Dim dta As New System.Data.OleDb.OleDbDataAdapter(cmd)
   dta.Fill(dset)
   GetDataset = dset
  Catch ex As Exception
   GetDataset = Nothing
  End Try
 End Function

 Public Function GetDatareader(ByVal strSelect As String, ByVal astrParamName() As String, ByVal aobjParamValue() As Object) As System.Data.OleDb.OleDbDataReader
  Try
   Dim strSql As String
   strSql = strSelect
   Dim dbc As System.Data.OleDb.OleDbConnection = Databases.dbKarten.Connection
   Dim cmd As New System.Data.OleDb.OleDbCommand(strSelect, dbc)
   If Not aobjParamValue Is Nothing Then
    For index As Integer = aobjParamValue.GetLowerBound(0) To aobjParamValue.GetUpperBound(0)
     cmd.Parameters.AddWithValue(astrParamName(index), aobjParamValue(index))
    Next
   End If
   ' ExecuteReader needs the connection already open. The caller owns the returned reader and must
   ' close it.
   Dim rdr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
   GetDatareader = rdr
  Catch ex As Exception
   ' Unlike the GetDataset overloads, this one shows the exception text in a message box before
   ' returning Nothing.
   MsgBox(ex.ToString)
   GetDatareader = Nothing
  End Try
 End Function

End Class
End Namespace
