' A dialog that collects the parameters for optimizing a route (start time, plus optional constant
' wind and current given as speed and direction), runs the optimization held in oOpt and stores
' the result on the route as its OptimalTrack. The constructor fills the controls from any
' existing OptimalTrack. The optimize button copies the waypoints, calls Init and then Optimize,
' and the code treats the return of Optimize as the end of the run. While it runs,
' ProcessStatusGesamt events drive the progress display, and the blnRunning field stops the form
' from closing.
Imports BelneNix
Imports TeamKernel
Imports TeamKernel.TeamTools
Imports elvelix.vistanaut.Config

Public Class frmRoutenOptParam : Inherits Form_DK

    Rem =====================================================================
    Rem   GLOBALE OBJEKTE, VARIABLEN, KONSTANTEN
    Rem =====================================================================

    Public oRoute As ChartEngine.cRoute            ' Die zu optimierende Route
    ''' <summary>
    ''' Passed on to Optimize; the route calculation takes place there.
    ''' </summary>
    Private oEngine As ChartEngine.cEngine         ' Die CHartengine
    ''' <summary>
    ''' WithEvents is what lets oOpt_ProcessStatus receive its progress events.
    ''' </summary>
    Private WithEvents oOpt As cToernOptimierung   ' Die Optimierung als eigener thread
    ''' <summary>
    ''' Read by FormClosing to refuse closing during a run; set only in btnOptimierung_Click.
    ''' </summary>
    Private blnRunning As Boolean = False          ' TRUE, wenn der Thread des Optimierers gerade läuft.
    Private intSchrittNr As Integer = 1

    Rem =====================================================================
    Rem   KONSTRUKTOR
    Rem =====================================================================

    ''' <summary>
    ''' Standard-Konstruktor
    ''' </summary>
    ''' <param name="oRouteInit"></param>
    ''' <param name="oEngineInit"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal oRouteInit As ChartEngine.cRoute, ByVal oEngineInit As ChartEngine.cEngine)
        MyBase.New()

        Call InitializeComponent()

        Rem .. Variablen initialisieren
        oRoute = oRouteInit
        oEngine = oEngineInit
        oOpt = New cToernOptimierung

        Rem .. Parameter initialisieren (mit den aktuellen Parametern)
        Dim datStartZeit As Date = UTCToDatesetting(Date.UtcNow, clsDaten.ZeitzoneKennung)
        ' Subtracts the current seconds so the picker starts on a whole minute, e.g. 14:32:47
        ' becomes 14:32:00.
        datStartZeit = datStartZeit.AddSeconds(-datStartZeit.Second)
        Me.datStart.Value = datStartZeit
        ' Both panels start disabled; Load later enables them to match the checkboxes.
        Me.panFlow.Enabled = False
        Me.panWind.Enabled = False
        Me.lblStatus.Text = ""

        ' Both branches end with the idle control layout; only the else branch restores previous
        ' parameters.
        If (oRoute.OptimalTrack Is Nothing) Then
            Call ControlsAnpassen(False)

        Else
            Rem ... Parameter der Optimalen Route anzeigen
            With oRoute.OptimalTrack
                Me.chkFlowConst.Checked = .blnConstantFlow
                Me.chkWindConst.Checked = .blnConstantWind
                Me.nudPhiFlow.Value = CDec(.sngPhiFlowConst)
                Me.nudPhiWind.Value = CDec(.sngPhiWindConst)
                Me.nudVFlow.Value = CDec(.sngVFlowConst)
                Me.nudVWind.Value = CDec(.sngVWindConst)
            End With

            Call ControlsAnpassen(False)

        End If

    End Sub

    Rem =====================================================================
    Rem   METHODEN und FUNKTIONEN
    Rem =====================================================================

    ''' <summary>
    ''' Statusänderung der Optimierung
    ''' </summary>
    ''' <param name="strStatus">Name des aktuellen Optimierungsschrittes</param>
    ''' <param name="sngValue">Aktueller Wert (in % vom Gesamtfortschritt)</param>
    ''' <remarks></remarks>
    Private Sub oOpt_ProcessStatus(ByVal strStatus As String, ByVal sngValue As Single) Handles oOpt.ProcessStatusGesamt
        Me.lblSchrittNr.Visible = True
        Me.lblSchrittNr.Text = strStatus

        ' Clamps the percentage to 0..100 before it reaches the progress bar, e.g. 104.3 becomes
        ' 100 and -2 becomes 0; CInt then rounds, so 99.6 shows as 100.
        sngValue = Math.Max(0, sngValue)
        sngValue = Math.Min(100, sngValue)

        Me.lblStatus.Text = My.Resources.RoutenOpt_Run
        Me.progBar.Value = CInt(sngValue)
        Me.progBar.Refresh()
        ' Processes pending window messages so the bar repaints and a click on the cancel button
        ' can be handled during the run.
        Application.DoEvents()

    End Sub

    Rem =====================================================================
    Rem   FORMULARMETHODEN
    Rem =====================================================================

    ''' <summary>
    ''' Startet die Optimierung
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOptimierung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptimierung.Click
        Try

            Rem .. Initialisieren
            Me.intSchrittNr = 0

            Rem .. Kein Ziel vorhanden -> Exit
            If (oRoute Is Nothing) Then Return

            ' At least two waypoints are needed; with fewer the click does nothing and the
            ' controls stay unlocked.
            Dim intAnzWps As Integer = oRoute.AnzahlWegpunkte
            If intAnzWps < 2 Then Return

            ' Zero-based array with exactly one slot per waypoint, filled in route order.
            Dim ptWps(intAnzWps - 1) As ChartEngine.cPunkt
            Dim intLoop As Integer
            For intLoop = 0 To intAnzWps - 1
                ptWps(intLoop) = oRoute.Wegpunkt(intLoop)
            Next

            Rem .. Optimierung initialisieren
            Call oOpt.Init(intAnzWps, ptWps, Me.chkWindConst.Checked, Me.chkFlowConst.Checked, _
                                             CSng(Me.nudVWind.Value), CSng(Me.nudPhiWind.Value), _
                                             CSng(Me.nudVFlow.Value), CSng(Me.nudPhiFlow.Value))


            Rem .. Controls sperren
            blnRunning = True
            ' Locks the parameter panel, Cancel and the start button, and shows the progress panel
            ' with its own cancel button.
            Call ControlsAnpassen(True)

            Rem .. Thread starten
            Dim blnRes As Boolean = oOpt.Optimize(oEngine, CDate(Me.datStart.Value))
            ' Cleared straight after Optimize returns so the form may close again.
            blnRunning = False

            Dim oOptRoute As ChartEngine.cRouteOptimiert
            ' On success the current control values plus the optimizer's points are stored
            ' together, so reopening the dialog shows the parameters that produced this track.
            If (blnRes) Then
                oOptRoute = New ChartEngine.cRouteOptimiert
                With oOptRoute
                    .datStartDate = CDate(Me.datStart.Value)
                    .blnConstantFlow = Me.chkFlowConst.Checked
                    .blnConstantWind = Me.chkWindConst.Checked
                    .sngPhiFlowConst = CSng(Me.nudPhiFlow.Value)
                    .sngPhiWindConst = CSng(Me.nudPhiWind.Value)
                    .sngVFlowConst = CSng(Me.nudVFlow.Value)
                    .sngVWindConst = CSng(Me.nudVWind.Value)
                    .aoPkt = oOpt.OptRouten_Punkte
                End With
                oRoute.OptimalTrack = oOptRoute

            Else
                ' When Optimize returns False, any earlier optimal track is removed and the
                ' controls are unlocked for another try.
                oRoute.OptimalTrack = CType(Nothing, ChartEngine.cRouteOptimiert)
                Call ControlsAnpassen(False)

            End If

            If (blnRes) Then
                ' The controls stay locked on success; setting DialogResult closes the form when
                ' it is shown modally.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            ' Any exception resets the running flag and the controls so the dialog can be used or
            ' closed again.
            blnRunning = False
            Call AppError.Message(ex, True)
            Call ControlsAnpassen(False)

        Finally


        End Try
    End Sub

    ''' <summary>
    ''' Passt die Controls an, abhängig vom Status 'läuft' und 'läuft nicht
    ''' </summary>
    ''' <param name="blnRunning"></param>
    ''' <remarks></remarks>
    Private Sub ControlsAnpassen(ByVal blnRunning As Boolean)
        ' The parameter shadows the field of the same name; only the control layout changes here,
        ' not the closing guard.
        Me.progBar.Visible = blnRunning
        Me.panOpt.Enabled = Not blnRunning
        Me.panProgress.Visible = blnRunning
        Me.btnCancel.Enabled = Not blnRunning
        Me.btnOptimierung.Enabled = Not blnRunning
    End Sub

    ''' <summary>
    ''' Each panel of constant values is editable only while its checkbox is ticked.
    ''' </summary>
    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFlowConst.CheckedChanged, chkWindConst.CheckedChanged
        Me.panFlow.Enabled = Me.chkFlowConst.Checked
        Me.panWind.Enabled = Me.chkWindConst.Checked
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmRoutenOptParam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Sets Cancel while a run is in progress, so closing is refused.
        e.Cancel = Me.blnRunning    ' Formular kann nicht geschlossen werden, wenn die Optimierung noch läuft.
    End Sub

    Private Sub btnOpt_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpt_Cancel.Click
        ' Requests the running optimization to stop by setting its Cancel property.
        oOpt.Cancel = True
    End Sub

    Private Sub frmRoutenOptParam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Rem .. Controls anpassen
        Me.panFlow.Enabled = Me.chkFlowConst.Checked
        ' Brings the panels in line with the checkbox values restored in the constructor.
        Me.panWind.Enabled = Me.chkWindConst.Checked

    End Sub

End Class
