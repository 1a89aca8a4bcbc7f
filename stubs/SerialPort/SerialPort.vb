' Stand-in for System.IO.Ports (SerialPort and its enums/EventArgs) of System.dll, only what the GPS part calls.
' Port COMn is the file or FIFO "COMn" in the folder named by the environment variable VN_COMDIR.
' A reader thread reads it at the pace of the baud rate (data appended to a file is read on, like
' "tail -f") and raises DataReceived; Write appends to "COMn.out" in the same folder; GetPortNames lists the COMn there.
Imports System.ComponentModel
Imports System.Threading

Namespace System.IO.Ports

    Public Enum Parity
        None = 0
        Odd = 1
        Even = 2
        Mark = 3
        Space = 4
    End Enum

    Public Enum StopBits
        None = 0
        One = 1
        Two = 2
        OnePointFive = 3
    End Enum

    Public Enum Handshake
        None = 0
        XOnXOff = 1
        RequestToSend = 2
        RequestToSendXOnXOff = 3
    End Enum

    Public Enum SerialData
        Chars = 1
        Eof = 2
    End Enum

    Public Enum SerialError
        TXFull = 256
        RXOver = 1
        Overrun = 2
        RXParity = 4
        Frame = 8
    End Enum

    Public Enum SerialPinChange
        CtsChanged = 8
        DsrChanged = 16
        CDChanged = 32
        Ring = 256
        Break = 64
    End Enum

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
        Private meTyp As SerialData
        Friend Sub New(ByVal eTyp As SerialData)
            meTyp = eTyp
        End Sub
        Public ReadOnly Property EventType() As SerialData
            Get
                Return meTyp
            End Get
        End Property
    End Class

    Public Class SerialErrorReceivedEventArgs
        Inherits EventArgs
        Private meTyp As SerialError
        Friend Sub New(ByVal eTyp As SerialError)
            meTyp = eTyp
        End Sub
        Public ReadOnly Property EventType() As SerialError
            Get
                Return meTyp
            End Get
        End Property
    End Class

    Public Class SerialPinChangedEventArgs
        Inherits EventArgs
        Private meTyp As SerialPinChange
        Friend Sub New(ByVal eTyp As SerialPinChange)
            meTyp = eTyp
        End Sub
        Public ReadOnly Property EventType() As SerialPinChange
            Get
                Return meTyp
            End Get
        End Property
    End Class

    Public Delegate Sub SerialDataReceivedEventHandler(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
    Public Delegate Sub SerialErrorReceivedEventHandler(ByVal sender As Object, ByVal e As SerialErrorReceivedEventArgs)
    Public Delegate Sub SerialPinChangedEventHandler(ByVal sender As Object, ByVal e As SerialPinChangedEventArgs)

    Public Class SerialPort
        Inherits Component

#Region "Events"
        Public Event DataReceived As SerialDataReceivedEventHandler
        Public Event ErrorReceived As SerialErrorReceivedEventHandler
        ''' <summary>
        ''' This stub never raises PinChanged, while the framework's SerialPort raises it when a
        ''' control line such as CTS, DSR or CD changes.
        ''' </summary>
        Public Event PinChanged As SerialPinChangedEventHandler
#End Region

#Region "Felder"
        Private mstrPortName As String = "COM1"
        Private moEncoding As Text.Encoding = Text.Encoding.ASCII
        Private moStream As FileStream
        Private moThread As Thread
        Private mblnOpen As Boolean = False
        Private mblnExit As Boolean = False
        Private mintWartend As Integer = 0
        Private ReadOnly moEingang As New List(Of Byte)
        Private ReadOnly moSperre As New Object
#End Region

#Region "Propertys"
        ''' <summary>
        ''' BaudRate, DataBits, Parity, StopBits and Handshake are neither checked nor applied here,
        ''' and BaudRate only paces the reader. The framework class throws
        ''' ArgumentOutOfRangeException for a BaudRate of zero or less or for DataBits outside 5 to
        ''' 8.
        ''' </summary>
        Public Property BaudRate As Integer = 9600
        Public Property DataBits As Integer = 8
        Public Property Parity As Parity = Parity.None
        Public Property StopBits As StopBits = StopBits.One
        Public Property Handshake As Handshake = Handshake.None
        Public Property RtsEnable As Boolean
        ''' <summary>
        ''' These are stored but never used, whereas the framework class sizes its driver buffers
        ''' from them when the port opens.
        ''' </summary>
        Public Property ReadBufferSize As Integer = 4096
        Public Property WriteBufferSize As Integer = 2048
        Public Property ReadTimeout As Integer = -1
        ''' <summary>
        ''' Zero or less is accepted here; the framework class throws ArgumentOutOfRangeException
        ''' for it.
        ''' </summary>
        Public Property ReceivedBytesThreshold As Integer = 1

        Public Property Encoding() As Text.Encoding
            Get
                Return moEncoding
            End Get
            Set(ByVal Value As Text.Encoding)
                If Value Is Nothing Then Throw New ArgumentNullException("Encoding")
                moEncoding = Value
            End Set
        End Property

        Public Property PortName() As String
            Get
                Return mstrPortName
            End Get
            Set(ByVal Value As String)
                If String.IsNullOrEmpty(Value) Then Throw New ArgumentException("PortName")
                If mblnOpen Then Throw New InvalidOperationException("Port ist offen")
                mstrPortName = Value
            End Set
        End Property

        Public ReadOnly Property IsOpen() As Boolean
            Get
                Return mblnOpen
            End Get
        End Property

        Public ReadOnly Property BytesToRead() As Integer
            Get
                SyncLock moSperre
                    Return moEingang.Count
                End SyncLock
            End Get
        End Property
#End Region

#Region "Konstruktor"
        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
#End Region

#Region "Ordner"
        ''' <summary>Folder of the port files (VN_COMDIR); Nothing if unset.</summary>
        Private Shared Function Ordner() As String
            Dim strDir As String = Environment.GetEnvironmentVariable("VN_COMDIR")
            If String.IsNullOrEmpty(strDir) OrElse Not Directory.Exists(strDir) Then Return Nothing
            Return strDir
        End Function

        Public Shared Function GetPortNames() As String()
            Dim strDir As String = Ordner()
            Dim lstNamen As New List(Of String)
            If strDir Is Nothing Then Return lstNamen.ToArray
            For Each strDatei As String In Directory.GetFileSystemEntries(strDir, "COM*")
                Dim strName As String = Path.GetFileName(strDatei)
                If Text.RegularExpressions.Regex.IsMatch(strName, "^COM[0-9]+$", Text.RegularExpressions.RegexOptions.IgnoreCase) Then lstNamen.Add(strName)
            Next
            lstNamen.Sort()
            Return lstNamen.ToArray
        End Function

        Private Function Datei(Optional ByVal strEndung As String = "") As String
            Dim strDir As String = Ordner()
            If strDir Is Nothing OrElse Not File.Exists(Path.Combine(strDir, mstrPortName)) Then
                Throw New IOException("The port '" & mstrPortName & "' does not exist.")
            End If
            Return Path.Combine(strDir, mstrPortName & strEndung)
        End Function
#End Region

#Region "Methoden"
        Public Sub Open()
            If mblnOpen Then Throw New InvalidOperationException("Port ist bereits offen")
            Dim strDatei As String = Datei()
            SyncLock moSperre
                moEingang.Clear()
            End SyncLock
            mblnExit = False
            mblnOpen = True
            ' Own thread: opening a FIFO blocks until a writer appears.
            moThread = New Thread(AddressOf Lesen)
            moThread.IsBackground = True
            moThread.Name = "SerialPort " & mstrPortName
            moThread.Start(strDatei)
        End Sub

        Public Sub Close()
            If Not mblnOpen Then Exit Sub
            mblnOpen = False
            mblnExit = True
            Dim oStream As FileStream = moStream
            If oStream Is Nothing Then
                ' A thread waiting in open() of a FIFO is released by opening its other end.
                Try
                    Using oTemp As New FileStream(Path.Combine(Ordner(), mstrPortName), FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
                    End Using
                Catch ex As Exception
                End Try
            End If
            If moThread IsNot Nothing AndAlso Thread.CurrentThread IsNot moThread Then moThread.Join(1000)
            moThread = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Lesen(ByVal objDatei As Object)
            Dim bytPuffer(4095) As Byte
            Try
                moStream = New FileStream(CStr(objDatei), FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete, 1)
                Do Until mblnExit
                    ' Paced like the line: BaudRate/10 bytes per second, read in 50 ms steps.
                    Dim intAnz As Integer = moStream.Read(bytPuffer, 0, Math.Min(bytPuffer.Length, Math.Max(1, BaudRate \ 200)))
                    If mblnExit Then Exit Do
                    If intAnz <= 0 Then
                        ' End of file (or FIFO without writer): wait for more.
                        Thread.Sleep(50)
                        Continue Do
                    End If
                    Dim intNeu As Integer
                    SyncLock moSperre
                        For i As Integer = 0 To intAnz - 1
                            moEingang.Add(bytPuffer(i))
                        Next
                        intNeu = moEingang.Count
                        Monitor.PulseAll(moSperre)
                        ' As with a device, a waiting ReadByte gets its byte before DataReceived runs.
                        Do While mintWartend > 0 AndAlso Not mblnExit
                            Monitor.Wait(moSperre, 100)
                        Loop
                    End SyncLock
                    If intNeu >= ReceivedBytesThreshold Then RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs(SerialData.Chars))
                    Thread.Sleep(50)
                Loop
            Catch ex As Exception
                ' Any failure of the reader thread, a missing file included, is reported as a
                ' Frame error, which the framework class raises only for a framing error on the
                ' line.
                If Not mblnExit Then RaiseEvent ErrorReceived(Me, New SerialErrorReceivedEventArgs(SerialError.Frame))
            Finally
                If moStream IsNot Nothing Then moStream.Dispose()
                moStream = Nothing
            End Try
        End Sub

        Private Sub PruefeOffen()
            If Not mblnOpen Then Throw New InvalidOperationException("Port ist geschlossen")
        End Sub

        Public Function ReadExisting() As String
            PruefeOffen()
            Dim bytDaten() As Byte
            SyncLock moSperre
                bytDaten = moEingang.ToArray
                moEingang.Clear()
            End SyncLock
            Return moEncoding.GetString(bytDaten)
        End Function

        ''' <summary>Waits up to ReadTimeout ms for one byte; else TimeoutException.</summary>
        Public Function ReadByte() As Integer
            PruefeOffen()
            Dim datEnde As Date = Date.Now.AddMilliseconds(If(ReadTimeout < 0, Integer.MaxValue / 2, ReadTimeout))
            SyncLock moSperre
                mintWartend += 1
                Try
                    Do While moEingang.Count = 0
                        Dim intRest As Integer = CInt(Math.Min(Integer.MaxValue, (datEnde - Date.Now).TotalMilliseconds))
                        If intRest <= 0 OrElse Not mblnOpen Then Throw New TimeoutException("Keine Daten an " & mstrPortName)
                        Monitor.Wait(moSperre, Math.Min(intRest, 100))
                    Loop
                    Dim bytWert As Byte = moEingang(0)
                    moEingang.RemoveAt(0)
                    Return bytWert
                Finally
                    mintWartend -= 1
                    Monitor.PulseAll(moSperre)
                End Try
            End SyncLock
        End Function

        Public Sub DiscardInBuffer()
            PruefeOffen()
            SyncLock moSperre
                moEingang.Clear()
            End SyncLock
        End Sub

        ''' <summary>
        ''' Empty apart from the open check, since Write appends to the file at once; the framework
        ''' class clears its transmit buffer here.
        ''' </summary>
        Public Sub DiscardOutBuffer()
            PruefeOffen()
        End Sub

        Public Sub Write(ByVal strText As String)
            PruefeOffen()
            If strText Is Nothing Then Throw New ArgumentNullException("text")
            Dim bytDaten() As Byte = moEncoding.GetBytes(strText)
            Using oStream As New FileStream(Datei(".out"), FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                oStream.Write(bytDaten, 0, bytDaten.Length)
            End Using
        End Sub
#End Region
    End Class
End Namespace
