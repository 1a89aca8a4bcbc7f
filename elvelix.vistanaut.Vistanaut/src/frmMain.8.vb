' Lays out the floating instrument panels, scales the menus to the primary screen, and handles the
' main form's load, close, resize, keyboard panning and map clicks. PositioniereInstrumente passes
' each panel to PositioniereInstrPanel, which either stacks it in the right-hand strip under
' panKPParent or places it freely on panKarte at its saved position from clsDaten. SetMenuSize
' derives a menu percentage from the screen size, stores it in clsDaten and rescales controls
' through the shared DKConst factors. The form events and handlers all act on oEngine, and every
' one of them checks it for Nothing except the mouse handler.
Imports System.Runtime.InteropServices
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.LogBuch
Imports elvelix.vistanaut.Planort
Imports elvelix.vistanaut.Schatztruhe
Imports BelneNix.DK.Suchfunktion
Imports BelneNix

Partial Public Class frmMain
    Inherits Form_DK

#Region "Konstanten"

#End Region

#Region "Variablen"

#End Region

#Region "Controls"

#End Region

#Region "Eigenschaften"

#End Region

    Private Sub PositioniereInstrumente()

        ' Static reentrancy flag: moving panels can raise layout events that call back in here,
        ' and a nested call just returns. Every exit path must reset it, or layout stays blocked
        ' for good.
        Static fncPositionierungLaeuft As Boolean

        If fncPositionierungLaeuft = True Then Exit Sub
        fncPositionierungLaeuft = True

        ' With the course pilot on the left side, this method leaves every panel where it is.
        If btnKurspilot.Checked = True And blnKurspilotRechts = False Then
            fncPositionierungLaeuft = False
            Exit Sub
        End If

        Dim blnVisible As Boolean
        Dim intAnzahlVisible As Integer
        ' The running top position: docked panels stack from y = 2, and each visible one moves the
        ' next down by its height plus 1.
        Dim intTop As Integer = 2

        ' Counts the enabled, checked panels after the nav-data panel, including Planort. It is
        ' passed ByRef and each visible docked panel decrements it, so later panels see fewer
        ' panels still to come below them.
        intAnzahlVisible = CInt(IIf(btnInstrKPAnsteuerung.Checked = True And btnInstrKPAnsteuerung.Enabled, 1, 0)) + _
                    CInt(IIf(btnInstrKPObj.Checked = True And btnInstrKPObj.Enabled, 1, 0)) + _
                    CInt(IIf(btnInstrAutobahn.Checked = True And btnInstrAutobahn.Enabled, 1, 0)) + _
                    CInt(IIf(btnInstrWindlupe.Checked = True And btnInstrWindlupe.Enabled, 1, 0)) + _
                    CInt(IIf(btnInstrPlanort.Checked = True And btnInstrPlanort.Enabled, 1, 0))

        blnVisible = btnInstrKPNav.Checked = True And btnInstrKPNav.Enabled = True
        PositioniereInstrPanel(panMoveKP_NavData, intTop, blnVisible, New Point(elvelix.vistanaut.Config.clsDaten.Instrumente_KPNavDataXPos, clsDaten.Instrumente_KPNavDataYPos), intAnzahlVisible)

        blnVisible = btnInstrKPAnsteuerung.Checked = True And btnInstrKPAnsteuerung.Enabled = True
        PositioniereInstrPanel(panMoveKP_SKK, intTop, blnVisible, New Point(clsDaten.Instrumente_KPSKKXPos, clsDaten.Instrumente_KPSKKYPos), intAnzahlVisible)

        blnVisible = btnInstrKPObj.Checked = True And btnInstrKPObj.Enabled = True
        PositioniereInstrPanel(panMoveKP_Objekt, intTop, blnVisible, New Point(clsDaten.Instrumente_KPObjektXPos, clsDaten.Instrumente_KPObjektYPos), intAnzahlVisible)

        blnVisible = btnInstrAutobahn.Checked = True And btnInstrAutobahn.Enabled = True
        PositioniereInstrPanel(panMoveAutobahn, intTop, blnVisible, New Point(clsDaten.Instrumente_AutobahnXPos, clsDaten.Instrumente_AutobahnYPos), intAnzahlVisible)

        blnVisible = btnInstrWindlupe.Checked = True And btnInstrWindlupe.Enabled = True
        PositioniereInstrPanel(panMoveWindlupe, intTop, blnVisible, New Point(clsDaten.Instrumente_WindlupeXPos, clsDaten.Instrumente_WindlupeYPos), intAnzahlVisible)

        blnVisible = btnInstrPlanort.Checked = True And btnInstrPlanort.Enabled = True
        ' Planort gets a literal 0, so it reserves nothing for panels below it, and its decrement
        ' changes nothing.
        PositioniereInstrPanel(panMovePlanortControl, intTop, blnVisible, New Point(clsDaten.PlanortControlXPos, clsDaten.PlanortControlYPos), 0)

        fncPositionierungLaeuft = False

    End Sub

    Private Sub PositioniereInstrPanel(ByVal pan As PanelMenuMove_DK, ByRef intTop As Integer, ByVal blnVisible As Boolean, ByVal pntDefaultLocation As Point, ByRef intAnzahlUnten As Integer)

        ' FixBox shows the pin option only while the course pilot is active. Fix, the pin state,
        ' then chooses between stacking in the strip and free placement; without the course pilot
        ' every panel is free.
        If btnKurspilot.Checked = True Then

            pan.FixBox = True

            If pan.Fix = True Then
                PositioniereInstrPanelRechts(pan, intTop, blnVisible, intAnzahlUnten)
            Else
                PositioniereInstrPanelFrei(pan, pntDefaultLocation)
            End If

        Else

            pan.FixBox = False
            PositioniereInstrPanelFrei(pan, pntDefaultLocation)

        End If

    End Sub

    Private Sub PositioniereInstrPanelRechts(ByVal pan As PanelMenuMove_DK, ByRef intTop As Integer, ByVal blnVisible As Boolean, ByRef intAnzahlUnten As Integer)

        With pan

            Dim intHoehe As Integer

            .Moveable = False
            ' HeightOrig is used rather than Height, so an earlier forced minimize does not shrink
            ' the estimate.
            intHoehe = .HeightOrig

            If pan Is panMovePlanortControl Then
                ' Planort's content is square, as wide as the strip, plus a title bar, less 2 px.
                intHoehe = cintKurspilotWidth + panMoveAutobahn.TitelHeight - 2
            End If

            ' Decides whether the panel fits. Each panel still visible below subtracts 11 px.
            ' Example: intTop 200, height 150, title 20, two below gives 200+150+20-22 = 348; a
            ' parent of height 350 allows 347, so the panel is forced minimized. The parent here
            ' is whatever the panel had before it is reparented further down.
            If intTop + intHoehe + panMoveAutobahn.TitelHeight - 11 * intAnzahlUnten > .Parent.Height - 3 Then
                .MinimizeAlways = True
            Else
                .MinimizeAlways = False
            End If

            If pan Is panMovePlanortControl Then
                With pan
                    .Width = cintKurspilotWidth
                    ' A minimized Planort panel keeps its small height; only the width is fixed.
                    If .Minimize = False And .MinimizeAlways = False Then
                        .Height = intHoehe
                    End If
                End With
            End If

            .Left = 0
            .Top = intTop
            ' Only visible panels push the next one down; a hidden panel takes the current top
            ' without using space. The current Height is used, which may be the minimized height.
            If blnVisible = True Then intTop = intTop + .Height + 1

            .Parent = panKPParent
            ' Docked panels go behind the other children of panKPParent; free panels are brought
            ' to the front instead.
            .SendToBack()

            intAnzahlUnten = intAnzahlUnten - CInt(IIf(blnVisible = True, 1, 0))

        End With

    End Sub

    Private Sub PositioniereInstrPanelFrei(ByVal pan As PanelMenuMove_DK, ByVal pntLocation As Point)

        ' Static across calls: the Autobahn panel is centred on the form only the first time it is
        ' placed freely while not minimized. After that it keeps the saved location set just
        ' above.
        Static fncRestoreRunning As Boolean

        With pan

            .Location = pntLocation
            .Parent = panKarte
            .Moveable = True
            .MinimizeAlways = False
            .BringToFront()

            If pan Is panMovePlanortControl Then
                With pan
                    .Width = 100
                    ' Free Planort is a fixed 100 px square plus title bar, less 2 px, whatever
                    ' the strip width.
                    .Height = .Width + panMoveAutobahn.TitelHeight - 2
                End With
            End If

            If pan Is panMoveAutobahn Then
                If panMoveAutobahn.Minimize = False Then
                    ' Zoom is reset to 3 every time the Autobahn panel is freed while open.
                    panMoveAutobahn.Zoom = 3
                    If fncRestoreRunning = False Then
                        With panMoveAutobahn
                            .Left = CInt((Me.Width - .Width) / 2)
                            .Top = CInt((Me.Height - .Height) / 2)
                        End With
                    End If
                    fncRestoreRunning = True
                End If
            End If

        End With

    End Sub

    Private Function SetMenuSize() As Boolean

        Dim sngNewWidthFaktor As Single
        Dim sngNewHeightFaktor As Single
        Dim intFaktor As Integer

        Dim dblFaktor As Single
        Dim dblInstrFaktor As Single

        Dim blnFaktorNeu As Boolean
        Dim blnChange As Boolean

        ' The larger ratio against a 1024x768 base. For example, 1920x1080 gives max(1.875, 1.406)
        ' = 1.875.
        dblFaktor = Math.Max(CSng(Screen.PrimaryScreen.Bounds.Width / 1024), CSng(Screen.PrimaryScreen.Bounds.Height / 768))

        blnChange = False
        ' The menu percentage is the inverse of that ratio, applied only when it differs from 100
        ' by more than 10. 100/1.875 = 53.3 → 53, and 100-53 = 47 > 10, so 53 is used. At 1024x768
        ' the ratio is 1, 100-100 = 0, and the stored percentage is forced back to 100.
        If 100 - CInt(100 / dblFaktor) > 10 Then
            dblInstrFaktor = 100
            dblFaktor = CInt(100 / dblFaktor)
            intFaktor = CInt(dblFaktor)
        Else
            intFaktor = 100
            elvelix.vistanaut.Config.clsDaten.MenuGroesseFaktor = 100
        End If

        ' The computed percentage is only stored when the screen size differs from the stored one,
        ' so a saved value survives restarts on the same screen unless the branch above reset it
        ' to 100.
        If elvelix.vistanaut.Config.clsDaten.ScreenWidth <> Screen.PrimaryScreen.Bounds.Width Or clsDaten.ScreenHeight <> Screen.PrimaryScreen.Bounds.Height Then
            elvelix.vistanaut.Config.clsDaten.ScreenWidth = Screen.PrimaryScreen.Bounds.Width
            elvelix.vistanaut.Config.clsDaten.ScreenHeight = Screen.PrimaryScreen.Bounds.Height
            elvelix.vistanaut.Config.clsDaten.MenuGroesseFaktor = intFaktor
            blnChange = True
        End If

        clsDaten.Save()

        ' Rescale only when either scale factor differs from screen ratio × percentage by 0.01 or
        ' more. At 1920x1080 with 53%, the targets are 1.875×0.53 = 0.994 wide and 1.406×0.53 =
        ' 0.745 high.
        blnFaktorNeu = Math.Abs(DKConst.sngWidthFaktor - CSng(Screen.PrimaryScreen.Bounds.Width / 1024 * (clsDaten.MenuGroesseFaktor / 100))) >= 0.01
        If blnFaktorNeu = False Then blnFaktorNeu = Math.Abs(DKConst.sngHeightFaktor - CSng(Screen.PrimaryScreen.Bounds.Height / 768 * (clsDaten.MenuGroesseFaktor / 100))) >= 0.01

        If blnFaktorNeu = True Then

            sngNewWidthFaktor = CSng(Screen.PrimaryScreen.Bounds.Width / 1024 * (clsDaten.MenuGroesseFaktor / 100))
            sngNewHeightFaktor = CSng(Screen.PrimaryScreen.Bounds.Height / 768.0 * (clsDaten.MenuGroesseFaktor / 100))

            ' When the screen is unchanged and controls are already scaled, scaling by the
            ' reciprocals first undoes the old factors. The new factors then apply to the unscaled
            ' sizes, so scaling does not compound.
            If DKConst.sngWidthFaktor <> 1 And blnChange = False And DKConst.sngHeightFaktor <> 1 Then
                DKConst.sngWidthFaktor = 1 / DKConst.sngWidthFaktor
                DKConst.sngHeightFaktor = 1 / DKConst.sngHeightFaktor

                SetControlsSize()
            End If

            DKConst.sngWidthFaktor = sngNewWidthFaktor
            DKConst.sngHeightFaktor = sngNewHeightFaktor

            SetControlsSize()

        End If

        ' True means controls were resized, so callers know layout changed.
        Return blnFaktorNeu

    End Function

#Region "Benutzerdefinierte Prozdeduren"

#Region "Eigenschaften"

    Public Property KartenausrichtungGPS() As Boolean
        Get
            Return btnKarteZentr.Checked
        End Get
        Set(ByVal value As Boolean)
            ' Checked is only written when it differs, so setting the current value does nothing.
            If value <> btnKarteZentr.Checked Then btnKarteZentr.Checked = value
        End Set
    End Property

    Public Property Wetterdarstellung() As Boolean
        Get
            Return btnWetterStroemung.Checked
        End Get
        Set(ByVal value As Boolean)
            If value <> btnWetterStroemung.Checked Then btnWetterStroemung.Checked = value
        End Set
    End Property

#End Region

#End Region

#Region "Eigene Techtelmechtel"

#Region "FormEvents"

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        MyBase.OnLoad(e)

        If blnCancelLoad = False Then
            ' Startup work is deferred 500 ms through TimerInit, so the form can appear first.
            TimerInit.Interval = 500
            TimerInit.Enabled = True
        Else
            ' When loading was cancelled, the form closes and the whole application exits.
            Me.Close()
            Windows.Forms.Application.Exit()
        End If

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A user close (for example the window's X) is cancelled unless blnCloseForm is set.
        ' Closes for other reasons, such as the application exiting, always go on to the teardown
        ' below.
        If e.CloseReason = _
            CloseReason.UserClosing Then e.Cancel = blnCloseForm = False
        If e.Cancel = True Then
            Exit Sub
        End If


        Try

            ' Settings are saved first, then the engine is put into standby before disposal. The
            ' empty Catch lets the form close even if teardown throws, but a throw skips every
            ' step after it.
            clsDaten.Save()

            oEngine.Standby(True) = True
            oEngine.Dispose()
            oGPS.Dispose()
            oLog.Dispose()
            VistaCore.Databases.CloseAll()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' The intro panel always covers the whole form.
        With panIntro
            .Left = 0
            .Top = 0
            .Width = Me.Width
            .Height = Me.Height
        End With

        PositioniereControls()

        ' oEngine is Nothing on resizes before initialisation. Any non-minimized resize wakes the
        ' engine from standby.
        If Me.WindowState <> FormWindowState.Minimized AndAlso oEngine IsNot Nothing Then
            oEngine.Standby(True) = False
        End If

    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim sngPixel As Single
        Dim pos As New cPixPos(0, 0)

        If e.Control = False And e.Alt = False Then
            ' Panning is only active while the map is not centred on the GPS position, and only
            ' without Ctrl or Alt.
            If btnKarteZentr.Checked = False Then

                sngPixel = 2

                If e.KeyCode = Keys.NumPad4 Then

                    pos.x = -1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                ElseIf e.KeyCode = Keys.NumPad6 Then

                    pos.x = +1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                ElseIf e.KeyCode = Keys.NumPad8 Then

                    ' The y sign is opposite to screen y: NumPad8, up, passes +2. The diagonal
                    ' keys combine ±2 in x with ±2 in y.
                    pos.y = +1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                ElseIf e.KeyCode = Keys.NumPad2 Then

                    pos.y = -1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                ElseIf e.KeyCode = Keys.NumPad7 Then

                    pos.x = -1 * sngPixel
                    pos.y = +1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                ElseIf e.KeyCode = Keys.NumPad9 Then

                    pos.x = +1 * sngPixel
                    pos.y = +1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                ElseIf e.KeyCode = Keys.NumPad1 Then

                    pos.x = -1 * sngPixel
                    pos.y = -1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                ElseIf e.KeyCode = Keys.NumPad3 Then

                    pos.x = +1 * sngPixel
                    pos.y = -1 * sngPixel
                    If oEngine IsNot Nothing Then oEngine.moveMap_dPixel(pos)

                End If

            End If
        End If

    End Sub

#End Region

#Region "oEngine-Events"

    Private Sub oEngine_Map_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal sngGeoPos_x As Single, ByVal sngGeoPos_y As Single) Handles oEngine.Map_MouseDown

        Dim pixpos As cPixPos
        Dim intWPIndex As Integer
        Dim sngPix_x As Single, sngPix_y As Single

        If e.Button = MouseButtons.Left Then

            ' A left click computes weather only while the weather layer is active, no measuring
            ' or other mouse action is running, and the click maps onto the chart.
            If oEngine.Wetter.Aktiv = False Then Return
            If btnMessen.Checked = True Then Return
            If oProgSettings.udtMouseaction <> enumMouseaction.enNo Then Return

            If oEngine.dispPix_mapPix(e.X, e.Y, sngPix_x, sngPix_y) = False Then Return

            pixpos = New cPixPos(sngPix_x, sngPix_y)

            ' With valid GPS and an active route, a click on a waypoint at the map pixel position
            ' (index ≥ 0) is left to waypoint handling.
            If udtGPSStatus = enumGPSStatus.enValidGPSDaten And oEngine.Route.Aktiv = True Then

                intWPIndex = -1
                intWPIndex = oEngine.Route.Wegpunkt_PixelPos(pixpos)
                If intWPIndex >= 0 Then Return

            End If

            If oEngine.AISSchiffe.Aktiv = True Then Return

            ' The weather lookup gets the original display coordinates; the map pixel position was
            ' only needed for the waypoint hit test.
            pixpos = New cPixPos(e.X, e.Y)
            oEngine.CalcWetter(pixpos)

        End If

    End Sub

#End Region

#End Region

End Class
