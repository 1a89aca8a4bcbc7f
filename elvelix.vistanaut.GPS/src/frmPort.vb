Option Strict On

Public Class frmPort
    Private oPort As GPS.clsPort
    Private colPorts As New Collection

    ''' <summary>
    ''' Konstruktor des Formulars
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal oPortInit As clsPort, ByVal blnErweiterteEinstellungen As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oPort = oPortInit
        FillComboPort()
    End Sub

    ''' <summary>
    ''' COM-Ports ermitteln und ins Control schreiben. Der momentan in der Config eingestellte wird gleich selektiert
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillComboPort()
        'ports
        Dim AllComPorts() As String
        Dim x As Integer
        'Alle Comports am Rechner feststellen, deren Namen feststellen und cmbPort mit diesen Namen befüllen
        'Versuchen dieses Port zu öffnen. Falls Fehler oder keiner Vorhanden, diesen auch eintragen

        Try
            ' The port is closed before probing; if closing fails, the error is ignored and the
            ' list is still built.
            oPort.Close()
        Catch ex As Exception

        End Try
        ' The entry with name "-1" stands for "no port" and always comes first.
        colPorts.Add(New clsPorts("-1", My.Resources.PortFrei))

        Dim Errormeldung As String = ""
        ' The probe loop below overwrites oPort.PortName for every port, so the configured name is
        ' saved here and restored after the loop.
        Dim OriginalPortName As String = oPort.PortName

        AllComPorts = clsPort.GetPortNames()
        ' If no ports are found, GetUpperBound returns -1, the loop is skipped and only the "-1"
        ' entry is listed.
        For x = 0 To AllComPorts.GetUpperBound(0)
            Dim AktName = AllComPorts(x).Trim
            'BT-Ports enthalten ebenfalls "COM", dürfen aber nicht in der Liste erscheinen. 
            'Daher prüfen, ob es sich um einen echten COM-Port handelt
            AktName = AktName.ToUpper
            ' Only names starting with COM, in any case, are listed; the untrimmed original name
            ' is stored.
            If AktName.Substring(0, 3) = "COM" Then 'OK
                oPort.PortName = AllComPorts(x)
                Dim anzeigeName As String = AllComPorts(x)
                If oPort.canOpen(Errormeldung) = False Then
                    anzeigeName = anzeigeName & " (" & Errormeldung & ")"
                End If
                colPorts.Add(New clsPorts(AllComPorts(x), anzeigeName))
            End If
        Next
        cmbPort.DataSource = colPorts
        ' These strings must match the clsPorts property names, or the binding fails.
        cmbPort.DisplayMember = "AnzeigeText"
        cmbPort.ValueMember = "Name"

        oPort.PortName = OriginalPortName
        ' If the configured port is not in the list, nothing stays selected; otherwise the last
        ' match wins.
        cmbPort.SelectedIndex = -1
        For x = 0 To cmbPort.Items.Count - 1
            If OriginalPortName = CType(cmbPort.Items.Item(x), clsPorts).Name = True Or (OriginalPortName = "-1" And CType(cmbPort.Items.Item(x), clsPorts).Name = My.Resources.PortFrei) Then
                cmbPort.SelectedIndex = x
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ausgewählten Port öffnen und übernehmen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' With nothing selected the dialog stays open.
            If cmbPort.SelectedIndex < 0 Then Exit Sub

            If CType(cmbPort.SelectedItem, clsPorts).Name = "-1" Then
                oPort.Close()
                oPort.PortName = "-1"
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            End If

            oPort.PortName = CType(cmbPort.SelectedItem, clsPorts).Name
            ' If opening fails, the dialog stays open so another port can be chosen.
            If oPort.Open <> enumPortOpen_Result.ok Then
                Dim exmsg As String = My.Resources.Msg_PortOeffnenFehler
                exmsg = exmsg.Replace("%1", oPort.PortName)

                BelneNix.Msg_DK.Message(exmsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                cmbPort.Focus()
                Exit Sub
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnErweiterteEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErweiterteEinstellungen.Click
        ' The Click handler runs after the button's own DialogResult (OK) is applied, so Retry
        ' replaces it.
        Me.DialogResult = Windows.Forms.DialogResult.Retry
    End Sub
  
    ''' <summary>
    ''' Port-Objekt wird in den Listven anzeigen "Name - Errormeldung
    ''' </summary>
    ''' <remarks></remarks>
    Private Class clsPorts
        Private strName As String
        Private strAnzeigeText As String

        Public Sub New(ByVal strNameInit As String, ByVal strAnzeigeTextInit As String)
            strName = strNameInit
            strAnzeigeText = strAnzeigeTextInit
        End Sub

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

    ''' <summary>
    ''' Formular kann nicht schließen, wenn kein anderer Port als AUs, Ok für Setting, Cancel für Programm
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Close nur, wenn OK, AUS oder Retry(ausgelöst durch Einstellungsbutton)</remarks>
    Private Sub frmPort_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'ist der port noch offen, erstmal schließen
        If Not oPort Is Nothing Then
            ' An empty port name blocks closing unless Retry was chosen; "-1" counts as a choice.
            If oPort.PortName = "" And Not Me.DialogResult = Windows.Forms.DialogResult.Retry Then
                e.Cancel = True
                Exit Sub
            End If
            oPort.Close()
        End If
    End Sub

    Private Sub frmPort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
