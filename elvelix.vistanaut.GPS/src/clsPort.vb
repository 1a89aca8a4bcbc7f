' Wraps a SerialPort for a GPS receiver. Incoming text is gathered on the port's event thread into
' a bounded string buffer, and callers take it through InputBuffer after OnNewData fires.
' Construct with a port name and baud rate, then call Open, which checks the name, retries and
' clears stale input. PortName and BaudRate can be changed afterwards, and each raises its own
' event.
Imports System.IO.Ports

Public Class clsPort
#Region "Events"
    Public Event OnStateChange(ByVal sender As clsPort)
    Public Event OnDataReceived(ByVal sender As clsPort, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
    Public Event OnErrorReceived(ByVal sender As clsPort, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs)
    Public Event OnNewData()
    Public Event OnPortChanged(ByVal sender As clsPort)
    Public Event OnBaudrateChanged(ByVal sender As clsPort)
    Public Event OnInputBufferOverrun(ByVal sender As clsPort, ByVal intBuffreSize As Integer)
#End Region

#Region "Felder"
    Private myPort As SerialPort
    Private mstrPortname As String = ""
    Private mintBaudrate As Integer = 4800
    Private portDataBits As Integer = 8
    Private portParity As Parity = Parity.None
    Private portHandshake As Handshake = Handshake.None
    Private portStopBits As StopBits = StopBits.One
    Private portRTSEnable As Boolean = True
    Private blnDatenEmpfangen As Boolean = False
    Private blnExitThread As Boolean = False
    Private receiveThread As Threading.Thread
    Private strInputBuffer As String = ""
    ''' <summary>
    ''' Guards strInputBuffer, which Handler_DataReceived writes on the serial event thread while
    ''' InputBuffer empties it on the caller's thread.
    ''' </summary>
    Private ReadOnly objBufferLock As New Object
    Const cintBufferLen As Integer = 5000
#End Region

#Region "Propertys"
    ''' <summary>
    ''' The Catch also covers myPort being Nothing after Dispose, so the property reports False
    ''' instead of throwing.
    ''' </summary>
    Public ReadOnly Property IsOpen() As Boolean
        Get
            Dim blnTemp As Boolean = False

            Try
                blnTemp = myPort.IsOpen
            Catch ex As Exception
                Dim stError As String = ex.ToString
                blnTemp = False
            End Try

            Return blnTemp
        End Get
    End Property

    Public ReadOnly Property DatenEmpfangen() As Boolean
        Get
            Return blnDatenEmpfangen
        End Get
    End Property

    ''' <summary>
    ''' Reading takes and clears the text in one locked step, so each received character is handed
    ''' out once. A second read returns "" until more data arrives.
    ''' </summary>
    Public ReadOnly Property InputBuffer() As String
        Get
            Dim stTemp As String
            SyncLock objBufferLock
                stTemp = strInputBuffer
                strInputBuffer = ""
            End SyncLock
            Return stTemp
        End Get
    End Property

    Public Shared ReadOnly Property GetPortNames() As String()
        Get
            Return SerialPort.GetPortNames()
        End Get
    End Property
#End Region

#Region "Event-Handler Port"
    Private Sub Handler_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        ' Set while a call is running. A call that finds it set returns without reading, and the
        ' unread bytes wait in the SerialPort buffer for a later event.
        Static blnBusy As Boolean

        Try
            If blnBusy Then Exit Sub
            blnBusy = True

            Dim strTemp As String = ""
            strTemp = myPort.ReadExisting
            If strTemp.Length < 1 Then Exit Sub
            blnDatenEmpfangen = True
            Dim intTempLen As Integer = strTemp.Length
            Dim intInputLen As Integer = strInputBuffer.Length
            ' On overflow the oldest text is dropped. With 4800 characters buffered and 300 new
            ' ones, 5100 exceeds 5000, so 300 + 3333 = 3633 characters are removed, leaving 1167
            ' before the 300 are appended. A buffer shorter than the amount to remove is emptied.
            If intTempLen + intInputLen > cintBufferLen Then
                RaiseEvent OnInputBufferOverrun(Me, intTempLen + intInputLen)
                Dim intInputBufferRemove As Integer = 3333
                SyncLock objBufferLock
                    If intTempLen + intInputBufferRemove > strInputBuffer.Length Then
                        strInputBuffer = ""
                    Else
                        strInputBuffer = strInputBuffer.Remove(0, intTempLen + intInputBufferRemove)
                    End If
                End SyncLock
            End If
            SyncLock objBufferLock
                strInputBuffer &= strTemp
            End SyncLock
            ' Raised on the serial event thread after the new text is in the buffer. Handlers pick
            ' the text up through InputBuffer.
            RaiseEvent OnNewData()
        Catch ex As Exception

        Finally
            blnBusy = False
        End Try
    End Sub

    Private Sub Handler_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs)
        RaiseEvent OnErrorReceived(Me, e)
    End Sub

    Private Sub Handler_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs)

    End Sub
#End Region

#Region "Low-Level-Methoden"
    Public Sub Dispose()
        If myPort IsNot Nothing Then myPort.Dispose()
        myPort = Nothing
    End Sub

    ''' <summary>
    ''' Tries up to three times, pausing 500 ms after each failure, and returns False if all three
    ''' fail. myPort must not be Nothing.
    ''' </summary>
    Public Function Close() As Boolean
        If myPort.IsOpen = False Then Return True
        Dim stError As String = ""

        For i As Integer = 0 To 2
            Try
                myPort.Close()
                Return True
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
                stError = ex.ToString
            End Try
        Next

        Return False
    End Function

    Public Function ReOpen() As Boolean
        Try
            Close()
            Open()
            Return IsOpen
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Probes a port by opening it and closing it again. A port that is already open returns True
    ''' without a probe. strInfotext is set for errorBelegt and errorSonstige and stays empty for
    ''' errorInvalidPort.
    ''' </summary>
    Public Function canOpen(Optional ByRef strInfotext As String = "") As Boolean
        If IsOpen Then Return True
        strInfotext = ""
        Dim tempresult As enumPortOpen_Result = Open()
        If tempresult = enumPortOpen_Result.errorBelegt Then
            strInfotext = "belegt/ungültig"
        ElseIf tempresult = enumPortOpen_Result.errorSonstige Then
            strInfotext = "Fehler"
        End If
        If IsOpen Then
            Close()
        End If

        Return (tempresult = enumPortOpen_Result.ok)
    End Function

    ''' <summary>
    ''' An empty string counts as success without touching the port. Any write exception is returned
    ''' as False.
    ''' </summary>
    Public Function Send(ByVal strOutput As String) As Boolean
        Try
            If strOutput.Length < 1 Then Return True

            myPort.Write(strOutput)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "Konstruktor"
    ''' <summary>
    ''' A baud rate of zero or less falls back to 4800. With an empty name, the port stays
    ''' unconfigured until PortName is set.
    ''' </summary>
    Public Sub New(ByVal strPortName As String, ByVal intBaudRate As Integer)
        mstrPortname = strPortName
        If intBaudRate <= 0 Then intBaudRate = 4800
        mintBaudrate = intBaudRate

        myPort = New SerialPort
        AddHandler myPort.DataReceived, AddressOf Me.Handler_DataReceived
        AddHandler myPort.ErrorReceived, AddressOf Me.Handler_ErrorReceived
        AddHandler myPort.PinChanged, AddressOf Me.Handler_PinChanged

        If strPortName.Length > 0 Then ConfigPort_GPS()
    End Sub

    ''' <summary>
    ''' Sets 8 data bits, no parity, one stop bit, no handshake and ASCII text. A threshold of 1
    ''' raises DataReceived as soon as one byte is available.
    ''' </summary>
    Private Sub ConfigPort_GPS()
        myPort.Encoding = System.Text.Encoding.ASCII
        myPort.PortName = mstrPortname
        myPort.BaudRate = mintBaudrate
        myPort.DataBits = portDataBits
        myPort.Parity = portParity
        myPort.Handshake = portHandshake
        myPort.StopBits = portStopBits
        myPort.ReadBufferSize = 8192
        myPort.ReadTimeout = 1500
        myPort.WriteBufferSize = 2048
        myPort.ReceivedBytesThreshold = 1
    End Sub
#End Region

#Region "High-Level-Funktionen"
    Public Property BaudRate() As Integer
        Get
            Return mintBaudrate
        End Get
        Set(ByVal Value As Integer)
            Try
                ' OnBaudrateChanged is raised before the value changes, so handlers still read the
                ' old rate. Port errors are swallowed, possibly after mintBaudrate was already
                ' updated.
                If Value <> mintBaudrate Then
                    RaiseEvent OnBaudrateChanged(Me)
                    mintBaudrate = Value
                    myPort.BaudRate = mintBaudrate
                End If
            Catch ex As Exception
                Dim strTemp As String = ex.ToString
            End Try
        End Set
    End Property

    Public Property PortName() As String
        Get
            Return mstrPortname
        End Get
        Set(ByVal Value As String)
            Try
                Dim blnResult As Boolean = mstrPortname <> Value
                mstrPortname = Value

                ' The values "", "-1" and "1000" are stored but leave the SerialPort untouched.
                ' Any other name closes an open port and reconfigures it. OnPortChanged fires only
                ' when the name differs.
                If mstrPortname <> "" And mstrPortname <> "-1" And mstrPortname <> "1000" Then
                    If IsOpen Then Close()
                    myPort.PortName = Value
                    ConfigPort_GPS()
                End If
                If blnResult Then RaiseEvent OnPortChanged(Me)
            Catch ex As Exception
                Dim stError As String = ex.ToString
            End Try
        End Set
    End Property

    Public Function Open() As enumPortOpen_Result
        ' The name must have at least three characters and start with COM in any case, e.g.
        ' "com3". Otherwise the port is closed and errorInvalidPort is returned.
        If mstrPortname.Length < 3 Then
            Close()
            Return enumPortOpen_Result.errorInvalidPort
        End If

        If mstrPortname.Substring(0, 3).ToUpper <> "COM" Then
            Close()
            Return enumPortOpen_Result.errorInvalidPort
        End If

        ' An open port with the same rate and name is kept as it is. Any difference closes it for
        ' a fresh open.
        If IsOpen Then
            If myPort.BaudRate = mintBaudrate And myPort.PortName = mstrPortname Then
                Return enumPortOpen_Result.ok
            End If
            Close()
        End If

        Dim stError As String = ""

        ' Makes two attempts. An IOException closes the port, waits 500 ms and retries.
        ' UnauthorizedAccessException returns errorBelegt at once, and any other exception returns
        ' errorSonstige.
        For i As Integer = 0 To 1
            Try
                myPort.Open()
                myPort.RtsEnable = portRTSEnable
                myPort.DiscardOutBuffer()
                myPort.DiscardInBuffer()
                myPort.ReadExisting()
                ' ReadByte waits up to the 1500 ms ReadTimeout for one byte from the device. That
                ' byte is dropped along with the cleared buffers.
                myPort.ReadByte()
                blnDatenEmpfangen = False
                strInputBuffer = ""

                Return enumPortOpen_Result.ok
            Catch ex As IO.IOException
                Close()
                System.Threading.Thread.Sleep(500)
                stError = ex.ToString
            Catch ex As UnauthorizedAccessException
                Return enumPortOpen_Result.errorBelegt
            Catch ex As Exception
                stError = ex.ToString
                stError = "Open Port " & mstrPortname & vbCrLf & stError
                Return enumPortOpen_Result.errorSonstige
            End Try
        Next

        stError = "Open Port " & mstrPortname & vbCrLf & stError
        Return enumPortOpen_Result.errorSonstige
    End Function
#End Region
End Class
