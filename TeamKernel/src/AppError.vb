' Reports exceptions to the user and to the application log, while holding back repeats of the
' same exception within a time window. Every Message and Protocol overload passes into one of two
' workers. Each worker first asks ErrorRetry whether this exception text was already seen within
' RetryTime seconds, then logs the error and shows it through either a caller-installed
' ErrorDialog delegate or the built-in message box. ErrorRetry keeps five shared slots, each
' holding an exception's ToString text, when it was last reported and how often it occurred, and a
' new kind of error replaces the slot with the oldest timestamp. If reporting itself throws, each
' worker falls back to showing the original exception with no extra text and a count of 0.
Imports System.Windows.Forms.MessageBox

'Häufige Abfangfehler:
'  Threading.ThreadAbortException, RemotingException, SocketException

Public Class AppError

#Region " Declaration "
    ''' <summary>
    ''' Signature for a custom reporter installed through ErrorDialog; ErrorCount is how often the
    ''' same text has occurred in the retry slots, or 0 on the fallback path and when retry tracking
    ''' is off.
    ''' </summary>
    Public Delegate Function ErrorDialogDelegate( _
                    ByVal ex As Exception, _
                    ByVal AddText As String, _
                     ByVal ErrorCount As Integer, _
                    ByVal ProgrammEnde As Boolean _
                    ) As Boolean 'True=Programm beenden

    ''' <summary>
    ''' One remembered error: its ToString text (type, message and stack trace), the time it was
    ''' last reported and how many times it has occurred.
    ''' </summary>
    Private Structure RetryStructure
        Dim ErrorTime As Date
        Dim LastError As String
        Dim ErrorCount As Integer
    End Structure

    ''' <summary>
    ''' There are five slots, index 0 to ErrorStack.
    ''' </summary>
    Private Shared Retry() As RetryStructure = New RetryStructure(ErrorStack) {}

    ''' <summary>
    ''' Suppression window in seconds, used until RetryTime is assigned.
    ''' </summary>
    Private Const RetryTimeDefault As Integer = 60 'Default-Wert
    ''' <summary>
    ''' Highest slot index of Retry, so five distinct errors are tracked at once; both loops in
    ''' ErrorRetry run over 0 To ErrorStack.
    ''' </summary>
    Private Const ErrorStack As Integer = 4 'Fehlerzähler für ein Errorstack

    ''' <summary>
    ''' While True, the Log getter returns True regardless of _Log; the first assignment to Log
    ''' clears it for good.
    ''' </summary>
    Private Shared _LogDefault As Boolean = True
    Private Shared _Log As Boolean

    ''' <summary>
    ''' Same pattern as _LogDefault: the RetryTime getter returns the constant until the setter has
    ''' run once.
    ''' </summary>
    Private Shared _RetryTimeDefault As Boolean = True
    Private Shared _RetryTime As Integer

    ''' <summary>
    ''' Nothing means ErrorDialogStandard is used.
    ''' </summary>
    Private Shared _ErrorDialogDelegate As ErrorDialogDelegate
#End Region

#Region " Properties "
	Public Shared Property ErrorDialog() As ErrorDialogDelegate
        Get
            Return _ErrorDialogDelegate
        End Get
        Set(ByVal Value As ErrorDialogDelegate)
            _ErrorDialogDelegate = Value
        End Set
    End Property

    Public Shared Property Log() As Boolean
        Get
            If _LogDefault Then
                Return True
            Else
                Return _Log
            End If
        End Get
        Set(ByVal Value As Boolean)
            _Log = Value
            _LogDefault = False
        End Set
    End Property

    ''' <summary>
    ''' Seconds within which a repeated identical error is counted but not shown; ErrorRetry reads
    ''' this shared value, not the RetryTime argument passed to Message or Protocol, which only
    ''' decides whether tracking runs at all.
    ''' </summary>
    Public Shared Property RetryTime() As Integer
        Get
            If _RetryTimeDefault Then
                '1 Minute=60s
                Return RetryTimeDefault
            Else
                Return _RetryTime
            End If
        End Get
        Set(ByVal Value As Integer)
            _RetryTime = Value
            _RetryTimeDefault = False
        End Set
    End Property

#End Region

#Region " Dialog "
    ''' <summary>
    ''' Returns True when the caller should end the program, as decided by the dialog; a RetryTime
    ''' of 0 or less skips tracking, so every call is shown and ErrorCount stays 0.
    ''' </summary>
    Public Shared Function Message(ByVal ex As Exception, ByVal AddText As String, ByVal RetryTime As Integer, Optional ByVal ProgrammEnde As Boolean = True) As Boolean
        Dim ErrorCount As Integer

        Try
            If RetryTime > 0 Then
                ' A suppressed repeat is neither logged nor shown.
                If ErrorRetry(ex, ErrorCount) Then
                    'Retry, Fehler nicht anzeigen
                    Return False
                End If
            End If

            ' Logging happens only for errors that actually get reported.
            If Log Then My.Application.Log.WriteException(ex)

            If _ErrorDialogDelegate Is Nothing Then
                'Standardausgabe
                Return ErrorDialogStandard(ex, AddText, ErrorCount, ProgrammEnde)
            Else
                'Programmeigene Ausgabe
                Return _ErrorDialogDelegate(ex, AddText, ErrorCount, ProgrammEnde)
            End If
        Catch exOnCatch As Exception
            'Beim Fehltersignal gab es nochmals einen Fehler. Das Signal
            'ist anders anzusteuern
            If _ErrorDialogDelegate Is Nothing Then
                'Standardausgabe
                Return ErrorDialogStandard(ex, "", 0, ProgrammEnde)
            Else
                'Programmeigene Ausgabe
                Return _ErrorDialogDelegate(ex, "", 0, ProgrammEnde)
            End If
        End Try
    End Function


    Public Shared Function Message(ByVal ex As Exception, ByVal RetryTime As Integer, Optional ByVal ProgrammEnde As Boolean = True) As Boolean
        Return Message(ex, "", RetryTime, ProgrammEnde)
    End Function

    ''' <summary>
    ''' Uses the shared RetryTime property, which is 60 seconds unless it has been set.
    ''' </summary>
    Public Shared Function Message(ByVal ex As Exception, Optional ByVal ProgrammEnde As Boolean = True) As Boolean
        Return Message(ex, "", RetryTime, ProgrammEnde)
    End Function

    Public Shared Function Message(ByVal ex As Exception, ByVal AddText As String, Optional ByVal ProgrammEnde As Boolean = True) As Boolean
        Return Message(ex, AddText, RetryTime, ProgrammEnde)
    End Function

#End Region

#Region " Protocol "
    'ProgrammEnde spielt keine Rolle und ist deshalb nicht vorhanden

    Public Shared Sub Protocol(ByVal ex As Exception, ByVal AddText As String, ByVal RetryTime As Integer)
        Dim ErrorCount As Integer

        Try
            If RetryTime > 0 Then
                If ErrorRetry(ex, ErrorCount) Then
                    'Retry, Fehler nicht anzeigen
                    Return
                End If
            End If

            ' Written whether or not Log is enabled; the entry uses the same text as the dialog,
            ' including the repeat count.
            My.Application.Log.WriteEntry(ErrorMessage(ex, AddText, ErrorCount))
        Catch exOnCatch As Exception
            'Beim Fehltersignal gab es nochmals einen Fehler.  Das Signal
            'ist anders anzusteuern
            If _ErrorDialogDelegate Is Nothing Then
                'Standardausgabe
                ErrorDialogStandard(ex, "", 0, False)
            Else
                'Programmeigene Ausgabe
                _ErrorDialogDelegate(ex, "", 0, False)
            End If
        End Try
    End Sub


    Public Shared Sub Protocol(ByVal ex As Exception, ByVal AddText As String)
        Protocol(ex, AddText, RetryTime)
    End Sub

    Public Shared Sub Protocol(ByVal ex As Exception)
        Protocol(ex, "", RetryTime)
    End Sub

#End Region

#Region " Retry Private "
    ''' <summary>
    ''' Returns True when ex matches a slot still inside the window. Example with RetryTime 60: the
    ''' same exception at 0s, 20s and 70s gives counts 1, 2 and 3; the 20s call is suppressed, and
    ''' the 70s call is reported as (3) and restarts the window from 70s.
    ''' </summary>
    Private Shared Function ErrorRetry(ByVal ex As Exception, ByRef ErrorCount As Integer) As Boolean
        'ErrorRetry returns True when the error should just be retried without reporting it
        Dim icr As Integer
        Dim ims As Long
        Dim imsMax As Integer
        Dim WT As TimeSpan
        Dim Result As Boolean

        Try
            Result = True

            For icr = 0 To ErrorStack
                If IsNothing(Retry(icr)) Then Continue For
                With Retry(icr)
                    WT = Now.Subtract(.ErrorTime)
                    ' The comparison uses the full ToString text, so the same exception type
                    ' thrown from another place counts as a different error.
                    If .LastError = ex.ToString Then
                        'Bekannte Fehler
                        .ErrorCount = .ErrorCount + 1

                        ErrorCount = .ErrorCount
                        If WT.TotalSeconds < RetryTime Then
                            'Retry, keine Meldung
                            Return True
                        Else
                            'Die Zeit ist abgelaufen, Meldung durchführen, aber
                            'Fehlerspeicher NICHT verändern
                            .ErrorTime = Now
                            ' Keeps the slot and its count; this only stops a new slot from being
                            ' taken below.
                            Result = False
                        End If
                    End If
                End With
            Next

            If Result Then
                'Der Zähler für die neue Fehlerart suchen 
                For icr = ErrorStack To 0 Step -1
                    If IsNothing(Retry(icr)) Then
                        imsMax = icr
                        ims = Long.MaxValue
                    Else
                        WT = Now.Subtract(Retry(icr).ErrorTime)
                        If WT.Ticks > ims Then
                            imsMax = icr
                            ims = WT.Ticks
                        End If
                    End If
                Next

                'Den Ältesten überschreiben
                With Retry(imsMax)
                    .ErrorTime = Now
                    .LastError = ex.ToString
                    .ErrorCount = 1
                    ErrorCount = .ErrorCount
                End With
            End If
            ' Reached both for a timed-out repeat and for a newly stored error; either way the
            ' caller reports it.
            Return False
        Catch exOnCatch As Exception
            'Beim Fehltersignal gab es nochmals einen Fehler.  Das Signal
            'ist anders anzusteuern
            If _ErrorDialogDelegate Is Nothing Then
                'Standardausgabe
                ErrorDialogStandard(ex, "", 0, False)
            Else
                'Programmeigene Ausgabe
                _ErrorDialogDelegate(ex, "", 0, False)
            End If
        End Try
    End Function

#End Region

#Region " Standard "

    Private Shared Function ErrorDialogStandard( _
                   ByVal ex As Exception, _
                   ByVal AddText As String, _
                   ByVal ErrorCount As Integer, _
                   ByVal ProgrammEnde As Boolean _
                       ) As Boolean 'True=Programm beenden
        Try
            ' With ProgrammEnde the user is asked whether to quit; True is returned only when
            ' Application.Exit itself throws, otherwise False after Exit has been requested.
            If ProgrammEnde Then
                If (Show(ErrorMessage(ex, AddText, ErrorCount) & vbCrLf & vbCrLf & _
                    "Wollen Sie das Programm beenden?", _
                      ex.Source, _
                      MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes) Then
                    Try
                        'Programm beenden
                        Windows.Forms.Application.Exit()
                    Catch exOnCatch As Exception
                        Return True
                    End Try
                End If
            Else
                ' Informational box only; this path always ends with False.
                Show(ErrorMessage(ex, AddText, ErrorCount), ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            Return False
        Catch exOnCatch As Exception
            'Letzter Retter!
            Show(exOnCatch.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the message, optional context, source and full type name with the repeat count, then
    ''' the stack trace. Example: Message "Timeout", AddText "Send", ErrorCount 3 gives "Timeout
    ''' (Send)", a blank line, "Source: TypeName (3)", a blank line, then the stack trace.
    ''' </summary>
    Private Shared Function ErrorMessage(ByVal ex As Exception, ByVal AddText As String, ByVal ErrorCount As Integer) As String
        Dim p1 As String
        Dim p2 As String
        Dim et As System.Type = ex.GetType

        ' A count of 1 or less, including 0 from the fallback path, adds nothing.
        If ErrorCount > 1 Then p1 = " (" & ErrorCount & ")" Else p1 = ""
        If AddText = "" Then p2 = ex.Message Else p2 = ex.Message & " (" & AddText & ")"

        Return p2 & vbCrLf & vbCrLf & ex.Source & ": " & et.FullName & p1 & vbCrLf & vbCrLf & ex.StackTrace
    End Function

#End Region

End Class
