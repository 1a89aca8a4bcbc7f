' Startup splash form that runs a one-time chain of checks shortly after it loads: minimum screen
' resolution, path setup and system files, and language choice on a new installation. Its result
' is reported only through DialogResult, which FormClosing sets from blnExitApp: Cancel while it
' is True, OK otherwise. The flag starts True and is cleared only once the language check passes,
' so an early close reports Cancel. The registration and end buttons set it back to True, while
' the demo button and the automatic close keep OK.
Imports elvelix.vistanaut.VistaCore
Imports BelneNix


Public Class frmStart

#Region "Membervariablen"

    ''' <summary>
    ''' Defaults to True so that any close before initialisation finishes yields Cancel.
    ''' </summary>
    Dim blnExitApp As Boolean = True

#End Region

#Region "Initialisierung"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        lblVistanaut.Text = DKConst.ApplicationName_lang

    End Sub

#End Region

#Region "Eigenschaften"
#End Region

#Region "Methoden"
#End Region

#Region "Ereignisse"

    Private Sub frmStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click

    End Sub

    Private Sub frmStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If (blnExitApp) Then
            Me.DialogResult = DialogResult.Cancel
        Else
            Me.DialogResult = DialogResult.OK
        End If

        ' im Designer "ControlBox = False" schalten 
        ' so an- und abmelden blockiert

    End Sub

    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A 100 ms delay lets the form paint before the blocking checks in the tick handler run.
        tmrInit.Interval = 100
        tmrInit.Enabled = True

    End Sub


    Private Sub tmrInit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInit.Tick

        Dim b, c As Boolean
        Dim strMsg As String
        Dim intTage As Integer

        ' The timer is disabled first so the checks run only once, even though the message boxes
        ' below pump events.
        tmrInit.Enabled = False
        Me.Refresh()

        ' Mindestauflösung prüfen
        If (Screen.PrimaryScreen.Bounds.Width < 1024 Or Screen.PrimaryScreen.Bounds.Height < 768) Then
            Msg_DK.Message(My.Resources.AufloesungZuKlein.Replace("%i", DKConst.ApplicationName_kurz), MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End If

        ' Pfade ermitteln
        Call Path.Init(Application.StartupPath)

        ' A missing system file only warns and does not stop startup.
        If Not Path.CheckFiles() Then
            strMsg = My.Resources.Msg_FehlerSystemdateien
            Call Msg_DK.Warning(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End If

        ' Neuinstallation?
        If Path.IsNewInstallation Then
            ' Sprachauswahl
            Call clsYNP4.FormSprachwahl()

            ' Sprachauswahl abgebrochen?
            If Config.clsDaten.Sprache <> DKConst.Sprache_DE_DE Then
                blnExitApp = True

                Me.Close()
                Exit Sub
            End If
        End If


        c = False
        b = False
        intTage = 0


        ' From here a close yields OK unless a button sets the flag back.
        blnExitApp = False

        ' Entweder Demo-Modus erlauben
        ' ODER ohne Nachfrage starten
        If c Or b Then

            ' The 70 extra pixels make room for the buttons and the demo label.
            Me.Height = Me.Height + 70

            btnRegistrierung.Visible = True

            btnDemo.Visible = c
            btnEnde.Visible = b

            ' Demo-Info
            If c Then
                lblDemoInfo.Text = Replace(My.Resources.Start_DemoInfo, "%TAGE", intTage.ToString)
            Else
                lblDemoInfo.Text = Replace(My.Resources.Start_DemoInfo, "%TAGE", "--")
            End If
            lblDemoInfo.Visible = True
            Me.Refresh()
        Else

            ' Refresh and DoEvents paint the form before the 1.2 second sleep blocks the UI
            ' thread, and then the form closes with OK.
            Me.Refresh()
            Application.DoEvents()
            System.Threading.Thread.Sleep(1200)

            Me.Close()

        End If

    End Sub

    Private Sub btnDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDemo.Click

        Me.Close()

    End Sub

    Private Sub btnRegistrierung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistrierung.Click

        blnExitApp = True

        ' Registration is started, but the form still closes with Cancel.
        clsYNP4.StartRegistrierung()

        Me.Close()

    End Sub

    Private Sub btnEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnde.Click

        blnExitApp = True

        Me.Close()

    End Sub

#End Region

End Class
