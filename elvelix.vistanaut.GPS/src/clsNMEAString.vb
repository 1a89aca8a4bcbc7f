' Serves as the base of the NMEA sentence parsers: each subclass splits one comma-separated
' sentence in AnalyseInput, fills its data fields and sets State and LastInput. The shared helpers
' here turn field text into dates and doubles, cut off the checksum and map a status letter to
' enumState. State and LastInput are the shared instance state, and checkTimestamp reads them
' afterwards to mark a parser enNo once no sentence has arrived within the timeout.
Imports elvelix.Vistanaut.Math


Public MustInherit Class clsNMEAString
    ''' <summary>
    ''' Only the exact letter "A" counts as valid; "V", an empty field or a lower-case "a" all give
    ''' enInvalid.
    ''' </summary>
    Protected Friend Shared Function CheckState(ByVal strState As String) As enumState
        If strState = "A" Then
            Return enumState.enValid
        Else
            Return enumState.enInvalid
        End If
    End Function
    Public Shared Function ConvertToDatum(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal intDay As Integer, ByVal strHour As String, ByVal strMinute As String, ByVal strSecond As String, Optional ByVal datDefault As DateTime = Nothing) As DateTime
        Dim dat As DateTime
        Try
            dat = New DateTime(intYear, intMonth, intDay, CInt(strHour), CInt(strMinute), CInt(strSecond))
            Return dat
        Catch ex As Exception
            ' An omitted datDefault arrives as Nothing, which for DateTime equals MinValue, so a
            ' caller without a fallback gets the conversion error rethrown instead of a date.
            If datDefault = DateTime.MinValue Then
                Throw ex
            Else
                Return datDefault
            End If
        End Try
    End Function
    Public Shared Function ConvertToDatum(ByVal strYear As String, ByVal strMonth As String, ByVal strDay As String, ByVal strHour As String, ByVal strMinute As String, ByVal strSecond As String, Optional ByVal datDefault As DateTime = Nothing) As DateTime
        Dim intYear As Integer
        Dim dat As DateTime
        Try
            ' Two-digit years are placed in 2000 to 2099, so "07" becomes 2007 while "1999" stays
            ' as given; an empty or non-numeric field makes CInt throw and lands in the Catch.
            If CInt(strYear) < 100 Then
                intYear = 2000 + CInt(strYear)
            Else
                intYear = CInt(strYear)
            End If

            dat = New DateTime(intYear, CInt(strMonth), CInt(strDay), CInt(strHour), CInt(strMinute), CInt(strSecond))
            Return dat
        Catch ex As Exception
            If datDefault = DateTime.MinValue Then
                Throw ex
            Else
                Return datDefault
            End If
        End Try
    End Function
    Public Shared Function ConvertToDatum(ByVal strYear As String, ByVal strMonth As String, ByVal strDay As String, ByVal intHour As Integer, ByVal intMinute As Integer, ByVal intSecond As Integer, Optional ByVal datDefault As DateTime = Nothing) As DateTime
        Dim intYear As Integer
        Dim dat As DateTime
        Try
            If CInt(strYear) < 100 Then
                intYear = 2000 + CInt(strYear)
            Else
                intYear = CInt(strYear)
            End If

            dat = New DateTime(intYear, CInt(strMonth), CInt(strDay), intHour, intMinute, intSecond)
            Return dat
        Catch ex As Exception
            If datDefault = DateTime.MinValue Then
                Throw ex
            Else
                Return datDefault
            End If
        End Try
    End Function
    Public Shared Function ConvertToDbl_(ByVal strVal As String) As Double
        Try
            ' Formatting 3.3 under the current culture gives e.g. "3,3", whose second character is
            ' that culture's decimal separator; NMEA writes ".", so "12.5" becomes "12,5" before
            ' CDbl parses it with the same culture. Any unparsable text returns 0.0.
            Dim strComma As String = 3.3.ToString
            Dim strComma_C As String = strComma.Substring(1, 1)
            strVal = strVal.Replace(".", strComma_C)

            Return CDbl(strVal)
        Catch ex As Exception
            Return 0.0
        End Try
    End Function
    Public Shared Function checkNumeric(ByVal strVal As String) As Boolean
        Try
            Dim strComma As String = 3.3.ToString
            Dim strComma_C As String = strComma.Substring(1, 1)
            strVal = strVal.Replace(".", strComma_C)

            If IsNumeric(strVal) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Everything from the first "*" on is dropped, so "A*62" becomes "A"; text without an asterisk
    ''' comes back unchanged.
    ''' </summary>
    Public Shared Function CutChecksum(ByVal strInput As String) As String
        Dim intAsterikPos As Integer

        intAsterikPos = strInput.IndexOf("*")
        If intAsterikPos >= 0 Then
            Return strInput.Substring(0, intAsterikPos)
        Else
            Return strInput
        End If
    End Function

    ''' <summary>
    ''' Seconds allowed between successful parses before checkTimestamp reports stale data;
    ''' subclasses can change it through TimeoutTimestamp, as the wind parser does in its
    ''' constructor.
    ''' </summary>
    Private Const cintTimeoutTimestamp As Integer = 6
    Private intTimeoutTimestamp As Integer = cintTimeoutTimestamp
    Public WriteOnly Property TimeoutTimestamp() As Integer
        Set(ByVal Value As Integer)
            Me.intTimeoutTimestamp = Value
        End Set
    End Property

    Public Function checkTimestamp() As Boolean
        ' DateDiff counts whole seconds from the last parse to now: with the default 6, a sentence
        ' parsed 7 s ago sets State to enNo and returns False. If LastInput was never set it is
        ' MinValue, so the check fails at once.
        If DateDiff("s", Me.datLastInput, System.DateTime.Now) > Me.intTimeoutTimestamp Then
            Me.State = enumState.enNo
            Return False
        End If
        Return True
    End Function

    Private strSatz As String


#Region " structure definitions "

    Public Enum enumState
        enNo
        enValid
        enInvalid
        enError
    End Enum
#End Region
    Private udtState As enumState = enumState.enNo
    Public Property State() As enumState
        Get
            Return udtState
        End Get
        Set(ByVal Value As enumState)
            udtState = Value
        End Set
    End Property

    Private datLastInput As DateTime
    Public Property LastInput() As DateTime
        Get
            Return Me.datLastInput
        End Get
        Set(ByVal Value As DateTime)
            Me.datLastInput = Value
        End Set
    End Property

    Public MustOverride ReadOnly Property Kennung() As String

    Public MustOverride Sub AnalyseInput(ByVal strInput As String)

    Public MustOverride Function CreateOutput() As String

    Public MustOverride ReadOnly Property IsComplete() As Boolean

End Class
