''' <summary>
''' Settings dialog for choosing the serial port and baud rate of a GPS and an AIS receiver, the GPS
''' type, and which sentences and autopilot options are sent. The constructor takes snapshots of
''' both passed port objects and the GPS type, then fills the combo boxes, which closes both ports
''' while probing them, and loads the send options from Config.clsDaten. btnOK applies the choices
''' to the same port objects and opens them, and only writes the configuration once the needed ports
''' have opened. FormClosing puts back the snapshot values unless DialogResult is OK, then reopens
''' each port that was open when the dialog started. After the dialog closes, the caller reads the
''' chosen type through GPSTyp.
''' </summary>
Public Class frmEinstellungen
    Inherits BelneNix.Form_DK

    ' Klasse zur Speicherung der Porteinstellungen
    Private Class clsPorts
        ''' <summary>
        ''' Raw port name used as the combo ValueMember; "-1" stands for no port and, in the AIS
        ''' list only, "1000" stands for the same port as GPS.
        ''' </summary>
        Private strName As String
        Private strAnzeigeText As String

        Public Sub New(ByVal strNameInit As String, ByVal strAnzeigeTextInit As String)
            strName = strNameInit
            strAnzeigeText = strAnzeigeTextInit
        End Sub

        ''' <summary>
        ''' The combos bind to this property and AnzeigeText by name as strings, so renaming either
        ''' breaks the data binding without a compile error.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Return strName
            End Get
        End Property

        Public ReadOnly Property AnzeigeText() As String
            Get
                Return strAnzeigeText
            End Get
        End Property
    End Class

    ' Klasse zur Speicherung der Baudrate
    Private Class clsBaudrate
        ''' <summary>
        ''' Rate in baud, matched against the port's BaudRate when a combo entry is selected.
        ''' </summary>
        Private intBaudrate As Integer
        Private strAnzeigeText As String

        Public Sub New(ByVal intBaudrateInit As Integer, ByVal strAnzeigeTextInit As String)
            intBaudrate = intBaudrateInit
            strAnzeigeText = strAnzeigeTextInit
        End Sub

        Public ReadOnly Property Baudrate() As Integer
            Get
                Return intBaudrate
            End Get
        End Property

        Public ReadOnly Property AnzeigeText() As String
            Get
                Return strAnzeigeText
            End Get
        End Property
    End Class

    ' Klasse zur Speicherung der GPS-Typen
    Private Class clsGPS_Typ
        ''' <summary>
        ''' Enum value bound as ValueMember of cmbGPSTyp.
        ''' </summary>
        Private enGPSTyp As clsGPSTyp.enumGPSTyp
        Private strAnzeigeText As String

        Public Sub New(ByVal enGPSTypInit As clsGPSTyp.enumGPSTyp, ByVal strAnzeigeTextInit As String)
            enGPSTyp = enGPSTypInit
            strAnzeigeText = strAnzeigeTextInit
        End Sub

        Public ReadOnly Property GPSTyp() As clsGPSTyp.enumGPSTyp
            Get
                Return enGPSTyp
            End Get
        End Property

        Public ReadOnly Property AnzeigeText() As String
            Get
                Return strAnzeigeText
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Current GPS type returned by GPSTyp; set from the combo on OK and put back to enGPSTyp_Init
    ''' by FormClosing on any other close.
    ''' </summary>
    Private enGPSTyp As clsGPSTyp.enumGPSTyp = clsGPSTyp.enumGPSTyp.gpsNone

    Private oPort_GPS As clsPort
    Private enGPSTyp_Init As clsGPSTyp.enumGPSTyp
    Private oPort_AIS As clsPort
    ''' <summary>
    ''' Open state of each port at dialog start, read before FillComboPorts closes the ports, so
    ''' FormClosing can reopen them.
    ''' </summary>
    Private blnPortOpen_GPS As Boolean = False
    Private blnPortOpen_AIS As Boolean = False
    ''' <summary>
    ''' Snapshot port settings, restored after a failed open in btnOK and on every close without OK.
    ''' </summary>
    Private strPortname_GPSInit As String
    Private intBaudrate_GPSInit As Integer
    Private strPortname_AISInit As String
    Private intBaudrate_AISInit As Integer

    ''' <summary>
    ''' Each combo gets its own collection as DataSource; every Fill method clears its collection
    ''' before refilling it.
    ''' </summary>
    Private colPorts_GPS As New Collection
    Private colBaudrates_GPS As New Collection
    Private colGPSTypen As New Collection

    Private colPorts_AIS As New Collection
    Private colBaudrates_AIS As New Collection

    ''' <summary>
    ''' True while autopilot "yes" is chosen; rbSenden_Sonstige_CheckedChanged reads it to decide
    ''' whether XTE, BWC and RMC are locked.
    ''' </summary>
    Private blnAP As Boolean = False

    Public Sub New(ByVal oPortGPS_Init As clsPort, ByVal enGPSTypInit As clsGPSTyp.enumGPSTyp, ByVal oPortAIS_Init As clsPort)
        InitializeComponent()
        oPort_GPS = oPortGPS_Init
        oPort_AIS = oPortAIS_Init
        ' IsOpen has to be read before FillComboPorts runs, because that method closes both ports.
        blnPortOpen_GPS = oPort_GPS.IsOpen
        blnPortOpen_AIS = oPort_AIS.IsOpen
        strPortname_GPSInit = oPort_GPS.PortName
        intBaudrate_GPSInit = oPort_GPS.BaudRate
        enGPSTyp_Init = enGPSTypInit
        enGPSTyp = enGPSTypInit
        strPortname_AISInit = oPort_AIS.PortName
        intBaudrate_AISInit = oPort_AIS.BaudRate

        ' Order matters: FillComboPorts closes both ports and restores their names, and
        ' FillComboBaudrates then reads the rates still set on the port objects.
        FillComboPorts()
        FillComboBaudrates()
        FillComboGPSTyp()

        If Config.clsDaten.GPSSenden_Immer Then
            rbSenden_Immer.Checked = True
        Else
            rbSenden_Autopilot.Checked = True
        End If
        chkSenden_XTE.Checked = Config.clsDaten.GPSSenden_XTE
        chkSenden_MWV.Checked = Config.clsDaten.GPSSenden_MWV
        chkSenden_BWC.Checked = Config.clsDaten.GPSSenden_BWC
        chkSenden_RMB.Checked = Config.clsDaten.GPSSenden_RMB
        chkSenden_RMC.Checked = Config.clsDaten.GPSSenden_RMC

        ' Setting these radio buttons raises their CheckedChanged handlers, so blnAP and the
        ' enabled state of the autopilot buttons follow the loaded configuration.
        rbAP_ja.Checked = Config.clsDaten.GPS_Autopilot
        rbAP_nein.Checked = Not (Config.clsDaten.GPS_Autopilot)

        ' Sonstige is checked before APA and APB so it remains the choice when neither is
        ' configured; when its check state changes while blnAP is True, its handler forces XTE,
        ' BWC and RMC on.
        rbSenden_Sonstige.Checked = True
        rbSenden_APA.Checked = Config.clsDaten.GPS_Autopilot_APA
        rbSenden_APB.Checked = Config.clsDaten.GPS_Autopilot_APB

        ' The send and autopilot panels and both AIS combos are shown with their values but cannot
        ' be edited in this dialog.
        panSenden.Enabled = False
        panAutopilot.Enabled = False
        cmbPortAIS.Enabled = False
        cmbBaudrateAIS.Enabled = False

    End Sub

    Public ReadOnly Property GPSTyp() As clsGPSTyp.enumGPSTyp
        Get
            Return enGPSTyp
        End Get
    End Property

    ''' <summary>
    ''' Probes every system port by trying to open it, and marks entries that report busy or another
    ''' error. The probing overwrites PortName, so the initial name is saved and put back
    ''' afterwards.
    ''' </summary>
    Private Sub FillComboPorts()
        oPort_GPS.Close()
        oPort_AIS.Close()
        Dim ser() As String
        Dim strSer As String
        Dim intResult As enumPortOpen_Result
        Dim I As Integer

        ser = clsPort.GetPortNames
        ' Saved because the probing loop below overwrites oPort_GPS.PortName.
        Dim strPort_Init As String = oPort_GPS.PortName

        ' GPS-Port
        colPorts_GPS.Clear()
        ' First entry means no port; btnOK does not try to open a port when this entry is chosen.
        colPorts_GPS.Add(New clsPorts("-1", My.Resources.PortFrei))

        For I = 0 To ser.GetUpperBound(0)
            oPort_GPS.PortName = ser(I)
            strSer = ser(I).Trim
            ' Only names starting with "COM" (case-insensitive) are listed; the value keeps the
            ' untrimmed name and the display text uses the trimmed one.
            If strSer.ToUpper.Substring(0, 3) = "COM" Then
                ' A successful open leaves the plain name; a busy or other error adds a bracketed
                ' note. Each port is closed again straight away.
                intResult = oPort_GPS.Open
                If intResult = enumPortOpen_Result.errorBelegt Then
                    strSer &= " (" & My.Resources.Error_PortBelegt & ")"
                ElseIf intResult = enumPortOpen_Result.errorSonstige Then
                    strSer &= " (" & My.Resources.Error_PortSonstige & ")"
                End If
                oPort_GPS.Close()
                colPorts_GPS.Add(New clsPorts(ser(I), strSer))
            End If
        Next I

        cmbPort.DataSource = colPorts_GPS
        cmbPort.DisplayMember = "AnzeigeText"
        cmbPort.ValueMember = "Name"
        oPort_GPS.PortName = strPort_Init

        ' Selects the entry whose name equals the initial port. For example, with ports COM1 and
        ' COM3 and initial COM3 the list is [-1, COM1, COM3] and index 2 is chosen. If nothing
        ' matches, the binding's default selection stays.
        For I = 0 To cmbPort.Items.Count - 1
            If strPort_Init = CType(cmbPort.Items(I), clsPorts).Name Then
                cmbPort.SelectedIndex = I
            End If
        Next


        ' ais-Port
        strPort_Init = oPort_AIS.PortName
        colPorts_AIS.Clear()
        colPorts_AIS.Add(New clsPorts("-1", My.Resources.PortFrei))

        For I = 0 To ser.GetUpperBound(0)
            oPort_AIS.PortName = ser(I)
            strSer = ser(I).Trim
            If strSer.ToUpper.Substring(0, 3) = "COM" Then
                intResult = oPort_AIS.Open
                If intResult = enumPortOpen_Result.errorBelegt Then
                    strSer &= " (" & My.Resources.Error_PortBelegt & ")"
                ElseIf intResult = enumPortOpen_Result.errorSonstige Then
                    strSer &= " (" & My.Resources.Error_PortSonstige & ")"
                End If
                oPort_AIS.Close()
                colPorts_AIS.Add(New clsPorts(ser(I), strSer))
            End If
        Next I

        ' wie GPS-Port
        colPorts_AIS.Add(New clsPorts("1000", My.Resources.PortWieGPS))
        ' The AIS list ends with the "1000" entry, which btnOK does not open and which makes
        ' cmbPortAIS_SelectedIndexChanged copy the GPS baud selection.
        cmbPortAIS.DataSource = colPorts_AIS
        cmbPortAIS.DisplayMember = "AnzeigeText"
        cmbPortAIS.ValueMember = "Name"

        oPort_AIS.PortName = strPort_Init
        For I = 0 To cmbPortAIS.Items.Count - 1
            If strPort_Init = CType(cmbPortAIS.Items(I), clsPorts).Name Then
                cmbPortAIS.SelectedIndex = I
            End If
        Next


    End Sub

    ''' <summary>
    ''' Offers the same six fixed rates for GPS and AIS and selects each port's current rate; a rate
    ''' outside the six, such as 2400, matches no entry and leaves the default selection.
    ''' </summary>
    Private Sub FillComboBaudrates()
        Dim intBaudrate_Init As Integer = oPort_GPS.BaudRate
        Dim intBaudrate_InitAIS As Integer = oPort_AIS.BaudRate

        colBaudrates_GPS.Clear()
        colBaudrates_GPS.Add(New clsBaudrate(4800, "4800 Baud"))
        colBaudrates_GPS.Add(New clsBaudrate(9600, "9600 Baud"))
        colBaudrates_GPS.Add(New clsBaudrate(19200, "19200 Baud"))
        colBaudrates_GPS.Add(New clsBaudrate(38400, "38400 Baud"))
        colBaudrates_GPS.Add(New clsBaudrate(57600, "57600 Baud"))
        colBaudrates_GPS.Add(New clsBaudrate(115200, "115200 Baud"))

        cmbBaudrate.DataSource = colBaudrates_GPS
        cmbBaudrate.DisplayMember = "AnzeigeText"
        cmbBaudrate.ValueMember = "Baudrate"

        ' A separate collection gives the AIS combo its own currency manager; with a shared
        ' DataSource both combos would move their selection together.
        colBaudrates_AIS.Clear()
        colBaudrates_AIS.Add(New clsBaudrate(4800, "4800 Baud"))
        colBaudrates_AIS.Add(New clsBaudrate(9600, "9600 Baud"))
        colBaudrates_AIS.Add(New clsBaudrate(19200, "19200 Baud"))
        colBaudrates_AIS.Add(New clsBaudrate(38400, "38400 Baud"))
        colBaudrates_AIS.Add(New clsBaudrate(57600, "57600 Baud"))
        colBaudrates_AIS.Add(New clsBaudrate(115200, "115200 Baud"))

        cmbBaudrateAIS.DataSource = colBaudrates_AIS
        cmbBaudrateAIS.DisplayMember = "AnzeigeText"
        cmbBaudrateAIS.ValueMember = "Baudrate"


        oPort_GPS.BaudRate = intBaudrate_Init
        Dim I As Integer
        For I = 0 To cmbBaudrate.Items.Count - 1
            If intBaudrate_Init = CType(cmbBaudrate.Items(I), clsBaudrate).Baudrate Then
                cmbBaudrate.SelectedIndex = I
            End If
        Next

        oPort_AIS.BaudRate = intBaudrate_InitAIS
        For I = 0 To cmbBaudrateAIS.Items.Count - 1
            If intBaudrate_InitAIS = CType(cmbBaudrateAIS.Items(I), clsBaudrate).Baudrate Then
                cmbBaudrateAIS.SelectedIndex = I
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lists enum values 1 through clsGPSTyp.Anzahl() under the names from clsGPSTyp.Typname. A
    ''' value below 1 or above that count is never listed and leaves the default selection.
    ''' </summary>
    Private Sub FillComboGPSTyp()
        colGPSTypen.Clear()

        Dim I As Integer
        For I = 1 To clsGPSTyp.Anzahl()
            colGPSTypen.Add(New clsGPS_Typ(CType(I, clsGPSTyp.enumGPSTyp), clsGPSTyp.Typname(CType(I, clsGPSTyp.enumGPSTyp))))
        Next I

        cmbGPSTyp.DataSource = colGPSTypen
        cmbGPSTyp.DisplayMember = "AnzeigeText"
        cmbGPSTyp.ValueMember = "GPSTyp"

        For I = 0 To cmbGPSTyp.Items.Count - 1
            If enGPSTyp = CType(cmbGPSTyp.Items(I), clsGPS_Typ).GPSTyp Then
                cmbGPSTyp.SelectedIndex = I
            End If
        Next

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes a modally shown form, and FormClosing then restores the
        ' initial settings because the result is not OK.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Applies and opens the GPS port first and then the AIS port. On any failure it shows a
    ''' message, restores the failed port's initial settings and returns, leaving the dialog open.
    ''' Configuration is written only after both steps pass.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        oPort_GPS.PortName = CType(cmbPort.SelectedItem, clsPorts).Name
        oPort_GPS.BaudRate = CType(cmbBaudrate.SelectedItem, clsBaudrate).Baudrate

        Dim intResult As enumPortOpen_Result
        Dim blnOpen As Boolean = True

        If oPort_GPS.PortName <> "-1" Then
            intResult = oPort_GPS.Open
            blnOpen = (intResult = enumPortOpen_Result.ok)
        End If

        If Not blnOpen Then
            Dim strMeldung As String = My.Resources.Msg_PortOeffnenFehler
            ' "%1" in the resource text is replaced with the port name, for example "COM3".
            strMeldung = strMeldung.Replace("%1", oPort_GPS.PortName)
            BelneNix.Msg_DK.Message(strMeldung)
            cmbPort.Focus()
            oPort_GPS.PortName = strPortname_GPSInit
            oPort_GPS.BaudRate = intBaudrate_GPSInit
            Return
        End If

        oPort_AIS.PortName = CType(cmbPortAIS.SelectedItem, clsPorts).Name
        oPort_AIS.BaudRate = CType(cmbBaudrateAIS.SelectedItem, clsBaudrate).Baudrate

        blnOpen = True

        ' AIS is opened only for a real port: "-1" means none and "1000" means it shares the GPS
        ' port.
        If Not (oPort_AIS.PortName = "-1") And Not (oPort_AIS.PortName = "1000") Then
            ' The same physical port cannot be opened twice. For example, GPS COM3 and AIS COM3
            ' gives the "identical" message.
            If oPort_AIS.PortName = oPort_GPS.PortName Then
                BelneNix.Msg_DK.Message(My.Resources.Msg_PortsIdentisch)
                blnOpen = False
            Else
                blnOpen = oPort_AIS.Open = enumPortOpen_Result.ok
                If Not blnOpen Then
                    Dim strMeldung As String = My.Resources.Msg_PortOeffnenFehler
                    strMeldung = strMeldung.Replace("%1", oPort_AIS.PortName)
                    BelneNix.Msg_DK.Message(strMeldung)
                End If
            End If
            If Not (blnOpen) Then
                ' Closes the GPS port opened above so that a failed AIS step does not leave it
                ' open.
                oPort_GPS.Close()
                cmbPortAIS.Focus()
                oPort_AIS.PortName = strPortname_AISInit
                oPort_AIS.BaudRate = intBaudrate_AISInit
                Return
            End If
        End If

        If blnOpen And blnOpen Then

            ' DialogResult must be OK before Close, otherwise FormClosing would undo the new port
            ' settings and the GPS type.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            ' The GPS type is taken only here; the caller reads it through the GPSTyp property
            ' after the dialog closes.
            enGPSTyp = CType(cmbGPSTyp.SelectedItem, clsGPS_Typ).GPSTyp

            Config.clsDaten.GPSSenden_Immer = rbSenden_Immer.Checked
            Config.clsDaten.GPSSenden_XTE = chkSenden_XTE.Checked
            Config.clsDaten.GPSSenden_MWV = chkSenden_MWV.Checked
            Config.clsDaten.GPSSenden_BWC = chkSenden_BWC.Checked
            Config.clsDaten.GPSSenden_RMB = chkSenden_RMB.Checked
            Config.clsDaten.GPSSenden_RMC = chkSenden_RMC.Checked

            Config.clsDaten.GPS_Autopilot = rbAP_ja.Checked
            Config.clsDaten.GPS_Autopilot_APA = rbSenden_APA.Checked
            Config.clsDaten.GPS_Autopilot_APB = rbSenden_APB.Checked


            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs clsGPS.AutofindPort and, on success, selects the port and rate it reports, then shows
    ''' them, for example "COM4 4800 Baud". A reported port or rate that is not in the lists leaves
    ''' that combo unchanged.
    ''' </summary>
    Private Sub btnSuchePort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchePort.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim intBaudrate As Integer
        Dim strPort As String = ""
        If clsGPS.AutofindPort(strPort, intBaudrate) Then
            ' The wait cursor is reset in both branches before any message box is shown.
            Me.Cursor = Windows.Forms.Cursors.Default
            Dim I As Integer
            For I = 0 To cmbPort.Items.Count - 1
                If strPort = CType(cmbPort.Items(I), clsPorts).Name Then
                    cmbPort.SelectedIndex = I
                End If
            Next

            For I = 0 To cmbBaudrate.Items.Count - 1
                If intBaudrate = CType(cmbBaudrate.Items(I), clsBaudrate).Baudrate Then
                    cmbBaudrate.SelectedIndex = I
                End If
            Next

            Dim strMeldung As String = My.Resources.Msg_PortGefunden
            strMeldung &= vbCrLf & strPort & " " & intBaudrate.ToString & " Baud"
            BelneNix.Msg_DK.Message(strMeldung)
        Else
            Me.Cursor = Windows.Forms.Cursors.Default
            BelneNix.Msg_DK.Message(My.Resources.Msg_PortNichtGefunden)
        End If
    End Sub

    ''' <summary>
    ''' Handles every way of closing. Any result other than OK restores the snapshot port names,
    ''' rates and GPS type. The ports that were open at the start are then reopened with whichever
    ''' settings are now on them, because FillComboPorts closed them.
    ''' </summary>
    Private Sub frmEinstellungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            oPort_GPS.PortName = strPortname_GPSInit
            oPort_GPS.BaudRate = intBaudrate_GPSInit
            enGPSTyp = enGPSTyp_Init
            oPort_AIS.PortName = strPortname_AISInit
            oPort_AIS.BaudRate = intBaudrate_AISInit
        End If

        If blnPortOpen_GPS Then
            oPort_GPS.Open()
        End If

        If blnPortOpen_AIS Then
            oPort_AIS.Open()
        End If

    End Sub

    Private Sub frmEinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' With "1000" (same as GPS) the AIS rate copies the GPS combo's index, which works because
    ''' both lists hold the same six rates in the same order: GPS 9600 at index 1 gives AIS index 1,
    ''' which is also 9600. The Try covers events raised during data binding, when SelectedItem may
    ''' be Nothing.
    ''' </summary>
    Private Sub cmbPortAIS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPortAIS.SelectedIndexChanged
        Try
            Dim strPort As String = CType(cmbPortAIS.SelectedItem, clsPorts).Name
            If strPort = "1000" Then
                cmbBaudrateAIS.SelectedIndex = cmbBaudrate.SelectedIndex
                cmbBaudrateAIS.Enabled = False
            Else
                cmbBaudrateAIS.Enabled = False
            End If
        Catch ex As Exception
            cmbBaudrateAIS.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Choosing "no" sets blnAP to False before clearing APA, APB and Sonstige. Clearing Sonstige
    ''' runs its handler, which then sees False and unlocks XTE, BWC and RMC. The last three lines
    ''' set the enabled state for both branches.
    ''' </summary>
    Private Sub rbAP_nein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAP_nein.CheckedChanged
        If rbAP_nein.Checked Then
            blnAP = False
            rbSenden_APA.Checked = False
            rbSenden_APB.Checked = False
            rbSenden_Sonstige.Checked = False
        Else
            blnAP = True
            rbSenden_APA.Enabled = True
            rbSenden_APB.Enabled = True
            rbSenden_Sonstige.Enabled = True
        End If
        rbSenden_APA.Enabled = blnAP
        rbSenden_APB.Enabled = blnAP
        rbSenden_Sonstige.Enabled = blnAP
    End Sub

    Private Sub rbAP_ja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAP_ja.CheckedChanged
        ' Keeps blnAP in step when "yes" is chosen directly.
        blnAP = rbAP_ja.Checked
    End Sub

    Private Sub rbSenden_Sonstige_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSenden_Sonstige.CheckedChanged
        ' With autopilot on and Sonstige chosen, XTE, BWC and RMC are forced on and locked.
        ' Otherwise they are unlocked but keep their values. MWV and RMB are never touched.
        If blnAP And rbSenden_Sonstige.Checked Then
            chkSenden_XTE.Checked = True
            chkSenden_BWC.Checked = True
            chkSenden_RMC.Checked = True
            chkSenden_XTE.Enabled = False
            chkSenden_BWC.Enabled = False
            chkSenden_RMC.Enabled = False
        Else
            chkSenden_XTE.Enabled = True
            chkSenden_BWC.Enabled = True
            chkSenden_RMC.Enabled = True
        End If
    End Sub
End Class
