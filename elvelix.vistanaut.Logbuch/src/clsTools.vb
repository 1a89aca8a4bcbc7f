''' <summary>
''' Shared helpers: two of them build SQL WHERE fragments that compare a field to a DateTime, one by
''' calendar day with DateValue and a dd.MM.yyyy string, the other by exact timestamp as a
''' #MM/dd/yyyy HH:mm:ss# literal. The third maps the status codes "1" to "4" to their localized
''' resource texts, returning an empty string for any other code.
''' </summary>
Public Class clsTools

#Region "SQL"

    Public Shared Function DatumSQLWhere(ByVal datDatum As DateTime, Optional ByVal strDatumFeldname As String = "Datum") As String
        Return "DateValue(" & strDatumFeldname & ") = DateValue('" & Format(datDatum, "dd.MM.yyyy") & "')"
    End Function

    Public Shared Function TimeStampSQLWhere(ByVal TimeStamp As DateTime, Optional ByVal strTimeStampFeldname As String = "TimeStamp") As String
        Return strTimeStampFeldname & " = #" & Format(TimeStamp, "MM\/dd\/yyyy HH:mm:ss") & "#"
    End Function

#End Region

    Public Shared Function ConvertNautikStatus_Num2TextLang(ByVal strNum As String) As String
        Select Case strNum
            Case "1"
                Return My.Resources.Warten
            Case "2"
                Return My.Resources.Ankern
            Case "3"
                Return My.Resources.Liegeplatz
            Case "4"
                Return My.Resources.Sonstiges
            Case Else
                Return ""
        End Select
    End Function

End Class
