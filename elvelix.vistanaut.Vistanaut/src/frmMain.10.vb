' Event handlers on the main form connect the GPS/AIS source and the on-screen buttons to the
' chart engine (oEngine), the GPS object (oGPS) and the persisted settings (clsDaten,
' oProgSettings). GPS events update the ship type, the track scroll bar and the AIS button image
' and ship list, and they refresh the info panel of the selected AIS ship. Button handlers pan,
' zoom, rotate and tilt the chart, set range-ring spacing and dead-reckoning speed and course, and
' choose which mouse action the chart performs. Several handlers depend on one another: the
' BeforCheckedChange handlers uncheck the competing data-source button before the CheckedChange
' handler switches oGPS.NavDatasource. Unchecking a sub-mode button re-enters its own handler,
' which falls back to enumMouseaction.enNo.
Option Strict Off
Option Explicit On
Imports Microsoft.DirectX
Imports TeamControls_V2
Imports BelneNix
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.ChartEngine


Partial Public Class frmMain
    Inherits BelneNix.Form_DK


#Region " Event-Handlers: GPS "

    ''' <summary>
    ''' Derives the engine's ship type from the saved settings. The motor-yacht flag takes
    ''' precedence, then NautikSegelMotor "S" selects sailing, and any other value selects
    ''' scFahr_Yacht. SetSchiffDaten is then called so the new type takes effect.
    ''' </summary>
    Private Sub oGPS_FahrtStatusChange() Handles oGPS.FahrtStatusChange

        If clsDaten.SchiffMotorYacht Then
            oEngine.Schiff.Schifftyp = enumSchifftyp.scMotor_Yacht
        Else
            If clsDaten.NautikSegelMotor = "S" Then
                oEngine.Schiff.Schifftyp = enumSchifftyp.scSegel_Yacht
            Else
                oEngine.Schiff.Schifftyp = enumSchifftyp.scFahr_Yacht
            End If
        End If

        SetSchiffDaten()

    End Sub

    ''' <summary>
    ''' The date label is set before the Try, so it changes even if the scroll bar update fails.
    ''' </summary>
    Private Sub oGPS_TrackStatus(ByVal intNoRecords As Integer, ByVal intRecord As Integer, ByVal datTimestamp As Date) Handles oGPS.TrackStatus

        lblTrack_Datum.Text = datTimestamp.ToString("dd.MM.yyyy")
        ' Any exception while setting the scroll bar or the labels is swallowed, so the GPS event
        ' always returns normally.
        Try

            With hscTrackPosition
                ' With no records the scroll bar collapses to 0..0 and is disabled. This keeps
                ' Value inside the range and stops the user from scrolling an empty track.
                If intNoRecords < 1 Then
                    .Minimum = 0
                    .Maximum = 0
                    .Value = 0
                    .Enabled = False
                    lblTrack_Uhrzeit.Text = "--:--:--"
                Else
                    ' The range is zero-based. For example, 120 records with current record 37
                    ' give Maximum 119 and Value 37. Maximum is assigned before Value so the new
                    ' value falls inside the range.
                    .Minimum = 0
                    .Maximum = intNoRecords - 1
                    .Value = intRecord
                    .Enabled = True
                    lblTrack_Uhrzeit.Text = datTimestamp.ToString("HH:mm:ss")
                End If
            End With

            ' An explicit Refresh repaints the labels at once instead of waiting for the next
            ' paint message while the track is being replayed.
            lblTrack_Datum.Refresh()
            lblTrack_Uhrzeit.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes the course pilot True only when the GPS status is enValidGPSDaten.
    ''' </summary>
    Private Sub UpdateKurspilot()
        If oKurspilot Is Nothing Then Exit Sub
        oKurspilot.Update(udtGPSStatus = enumGPSStatus.enValidGPSDaten)

        ' Unless the object panel is minimized, or always kept minimized, its height is grown to
        ' end exactly at the bottom of UcKP_Objekt plus the border width.
        If Not panMoveKP_Objekt.Minimize And Not panMoveKP_Objekt.MinimizeAlways Then
            panMoveKP_Objekt.Height = UcKP_Objekt.Top + UcKP_Objekt.Height + panMoveKP_Objekt.BorderWidth
        End If

    End Sub

    ''' <summary>
    ''' Only the inactive case changes the button image here; the other images are set by
    ''' oGPS_DataStatus_AIS. The engine's AIS flag follows the event in both cases, and the info
    ''' panel is closed.
    ''' </summary>
    Private Sub oGPS_AISActiveChange(ByVal blnActive As Boolean) Handles oGPS.AISActiveChange
        If Not blnActive Then
            btnAIS.Image = My.Resources.AIS_NoSign
        End If
        oEngine.AISSchiffe.Aktiv = blnActive
        panMoveInfo_Close(False)
    End Sub


    ''' <summary>
    ''' Lets the engine drop AIS ships whose data has timed out, then refreshes the ship info. If a
    ''' ship is selected (SelectedID not -1), its details are shown again so they reflect the
    ''' current list.
    ''' </summary>
    Private Sub oGPS_CheckTimeOut_AIS() Handles oGPS.CheckTimeOut_AIS
        oEngine.AISSchiffe.CheckTimeOut()
        ShowInfoSchiff_Refresh()
        If oEngine.AISSchiffe.SelectedID <> -1 Then
            Dim oSchiff As cAISSchiff = oEngine.AISSchiffe.AISSchiff_ByID(oEngine.AISSchiffe.SelectedID)
            ShowInfo_AISSchiff(oSchiff, True)
        End If

    End Sub
    ''' <summary>
    ''' Without data the no-sign image is shown and the status value is ignored. Only Akt_Ung and
    ''' akt_OK select the other two images.
    ''' </summary>
    Private Sub oGPS_DataStatus_AIS(ByVal blnDatenVorhanden As Boolean, ByVal enAISDatenstatus As enumAISDatenstatus) Handles oGPS.DataStatus_AIS
        If Not blnDatenVorhanden Then
            btnAIS.Image = My.Resources.AIS_NoSign
            Exit Sub
        End If
        Select Case enAISDatenstatus
            Case enumAISDatenstatus.OK
                btnAIS.Image = My.Resources.AIS_NoSign

            Case enumAISDatenstatus.Akt_Ung
                btnAIS.Image = My.Resources.AIS_Ung

            Case enumAISDatenstatus.akt_OK
                btnAIS.Image = My.Resources.AIS_Akt
        End Select
    End Sub

    ''' <summary>
    ''' Update_Schiff_DynamicData reports through the ByRef blnNewPos whether a ship's position
    ''' changed.
    ''' </summary>
    Private Sub oGPS_NewData_AISDynamic(ByVal oAISData As cAIS_DynamicData) Handles oGPS.NewData_AISDynamic

        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "oGPS_NewData_AISDynamic"

        Dim blnNewPos As Boolean = False
        oEngine.AISSchiffe.Update_Schiff_DynamicData(oAISData, blnNewPos)
        ' The selected ship's panel is redrawn only when a position actually changed, not on every
        ' dynamic AIS message.
        If oEngine.AISSchiffe.SelectedID <> -1 Then
            If blnNewPos Then
                Dim oSchiff As cAISSchiff = oEngine.AISSchiffe.AISSchiff_ByID(oEngine.AISSchiffe.SelectedID)
                ShowInfo_AISSchiff(oSchiff, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Static data such as names and dimensions is merged into the ship list, and the selected
    ''' ship's panel is refreshed each time with False as the second argument.
    ''' </summary>
    Private Sub oGPS_NewData_AISStatic(ByVal oAISData As cAIS_StaticData) Handles oGPS.NewData_AISStatic
        oEngine.AISSchiffe.Update_Schiff_StaticData(oAISData)
        If oEngine.AISSchiffe.SelectedID <> -1 Then
            Dim oSchiff As cAISSchiff = oEngine.AISSchiffe.AISSchiff_ByID(oEngine.AISSchiffe.SelectedID)
            ShowInfo_AISSchiff(oSchiff, False)
        End If
    End Sub

#End Region

#Region " Events der Steuerelemente "


    ''' <summary>
    ''' Handles the 3x3 pan control. Each outer cell gives a direction that is rotated with the
    ''' chart, made unit length and scaled by a speed factor divided by the zoom. The result is the
    ''' pixel offset passed to moveMap_dPixel.
    ''' </summary>
    Private Sub CBtnMove_Cell_Press(ByVal sender As Object, ByRef intRow As Integer, ByRef intCol As Integer, ByVal intTickCount As Integer) Handles CBtnMove.Cell_Press
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "CBtnMove_Cell_Press"
        Const conMinDistance As Double = 0.2
        Dim sngRotation As Single
        Dim sngFaktor As Single

        ' The centre cell does not pan; a click on it resets the view in CBtnMove_Cell_Click.
        If intRow = 1 And intCol = 1 Then Exit Sub

        Dim oPos As New cPixPos(0, 0)
        With oPos
            sngFaktor = 1

            '******* Pos auf Kartensegemntverschoben
            If intCol = 0 Then .x = -1
            ' The left/right column sets x to -1/+1, and the top/bottom row sets y to +1/-1. A
            ' corner cell sets both, for example (1,1) for the top-right cell.
            If intCol = 2 Then .x = 1
            If intRow = 0 Then .y = 1
            If intRow = 2 Then .y = -1
            sngRotation = oEngine.ChartRotation
            ' Rotating by the chart rotation makes a button move the map in the direction shown on
            ' screen. Normalizing makes a corner cell move the same distance as a side cell, so
            ' (1,1) becomes about (0.707,0.707). The vector is never zero because the centre cell
            ' has already returned.
            .Rotate(sngRotation)
            .Normalize()

            ' Tick 0 is the first press. Ticks 1 to 5 are ignored so a short tap moves only once.
            ' While the button is held, the factor rises in steps: 2 below tick 20, 3 below 50, 5
            ' below 100, then 10.
            If intTickCount = 0 Then
                sngFaktor = 1
            Else
                If intTickCount <= 5 Then
                    Exit Sub
                ElseIf intTickCount < 20 Then
                    sngFaktor = 2
                ElseIf intTickCount < 50 Then
                    sngFaktor = 3
                ElseIf intTickCount < 100 Then
                    sngFaktor = 5
                Else
                    sngFaktor = 10
                End If

            End If
        End With
        With oPos
            ' Dividing by the zoom factor keeps the on-screen pan speed roughly constant. For
            ' example, the right cell at tick 30 with zoom 2 and no rotation gives x = 1 * 3 / 2 =
            ' 1.5.
            .x = .x * (sngFaktor / oEngine.Zoomfaktor)
            .y = .y * (sngFaktor / oEngine.Zoomfaktor)
        End With
        oEngine.moveMap_dPixel(oPos)

    End Sub

    ''' <summary>
    ''' Only a click on the centre cell (1,1) resets tilt, rotation and zoom. Clicks on the other
    ''' cells are left to the Press handler.
    ''' </summary>
    Private Sub CBtnMove_Cell_Click(ByVal sender As Object, ByVal e As System.EventArgs, ByRef intX As Integer, ByRef intY As Integer) Handles CBtnMove.Cell_Click
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "CBtnMove_Cell_Click"
        If Not (intX = 1 And intY = 1) Then Exit Sub
        oEngine.ChartNeigung = 0
        oEngine.ChartRotation = 0
        oEngine.Zoomfaktor = 1
    End Sub

    ''' <summary>
    ''' Steps the range-ring spacing. The spacing is nautical miles by default and minutes of travel
    ''' when DistanzRingeNachZeit is set.
    ''' </summary>
    Private Sub btnDRinge_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) Handles btnDRingeMinus.Press, btnDRingePlus.Press
        Const conDebugProzedure As String = "btnDRinge_Press"

        Const cdblSchritt As Single = 0.1
        Const cdblSchrittMinuten As Single = 1
        Const cdblDistanzRingMaxSM As Single = 10
        Const cdblDistanzRingMaxZeit As Single = 100
        Const cdblGrenze_m_s As Integer = 50
        Dim sngSchritt As Single = cdblSchritt

        ' The step is 0.1 sm, or 1 when the button has been held for more than 50 ticks or when
        ' the spacing is in minutes. For example, holding plus at 2.3 sm beyond tick 50 gives 3.3.
        If intTickCount > cdblGrenze_m_s Or clsDaten.DistanzRingeNachZeit Then sngSchritt = cdblSchrittMinuten

        ' Minus stops at 0. Plus stops at 10 sm, or at 100 minutes in time mode.
        If sender Is btnDRingeMinus Then
            'Minus
            clsDaten.DistanzRingeValue = Math.Max(clsDaten.DistanzRingeValue - sngSchritt, 0)
        ElseIf sender Is btnDRingePlus Then
            'Plus
            If clsDaten.DistanzRingeNachZeit Then
                clsDaten.DistanzRingeValue = Math.Min(clsDaten.DistanzRingeValue + sngSchritt, cdblDistanzRingMaxZeit)
            Else
                clsDaten.DistanzRingeValue = Math.Min(clsDaten.DistanzRingeValue + sngSchritt, cdblDistanzRingMaxSM)
            End If
        End If

        If Not clsDaten.DistanzRingeNachZeit Then
            oEngine.Distanzringe.Abstand_sm = clsDaten.DistanzRingeValue
            lblDistRinge.Text = Format(clsDaten.DistanzRingeValue, "0.0") & " " & DKText.sm
        Else
            ' In time mode the spacing in miles comes from the speed over ground: minutes * knots
            ' / 60. For example, 30 min at 6 kn gives 3 sm between rings. The label still shows
            ' minutes.
            oEngine.Distanzringe.Abstand_sm = (clsDaten.DistanzRingeValue * CSng(oGPS.NavDaten.oVueg.Value) / 60)
            lblDistRinge.Text = Format(clsDaten.DistanzRingeValue, "0") & " min"

        End If

    End Sub

    Private Sub btnZoomMinus_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) Handles btnZoomMinus.Press
        oEngine.Zoom_Minus()
    End Sub

    Private Sub btnZoomPlus_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) Handles btnZoomPlus.Press
        oEngine.Zoom_Plus()
    End Sub

    ''' <summary>
    ''' The left button lowers ChartRotation by one step and the right button raises it by one.
    ''' NavDaten.Update is then called so dependent navigation values follow the new rotation.
    ''' </summary>
    Private Sub btnKarteDrehen_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) Handles btnKarteDrehen_links.Press, btnKarteDrehen_rechts.Press
        Dim intFaktor As Integer = 1
        If sender Is btnKarteDrehen_rechts Then
            intFaktor = -1
        End If
        oEngine.ChartRotation -= intFaktor

        oEngine.NavDaten.Update()
    End Sub

    Private Sub btnKarteNeigungAuf_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) _
        Handles btnKarteNeigungAuf.Press
        ' Ticks 1 and 2 are skipped, so a tap changes the tilt once and repeating starts at tick
        ' 3. The "Auf" button lowers ChartNeigung by one.
        If intTickCount > 0 And intTickCount < 3 Then Exit Sub
        oEngine.ChartNeigung -= 1
    End Sub

    Private Sub btnKarteNeigungAb_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) _
        Handles btnKarteNeigungAb.Press
        ' Same delay as the tilt-up button; this button raises ChartNeigung by one.
        If intTickCount > 0 And intTickCount < 3 Then Exit Sub

        oEngine.ChartNeigung += 1
    End Sub
    ''' <summary>
    ''' Adjusts the dead-reckoning speed, but only while dead reckoning is the active navigation
    ''' source. M/P change it by 0.1 kn and MM/PP by 1 kn, and the minus buttons negate the step.
    ''' </summary>
    Private Sub btnKoppel_Vueg_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) _
        Handles btnKoppel_VuegMM.Press, btnKoppel_VuegM.Press, btnKoppel_VuegP.Press, btnKoppel_VuegPP.Press

        Const cdblAddKleinSek As Single = 0.1
        Dim sglAdd As Single
        Dim dblVueG As Double

        If oGPS.NavDatasource(Date.MinValue) <> clsGPS.enumGPSDatasource.gpsKoppelnavigation Then Exit Sub

        If sender Is btnKoppel_VuegM Or sender Is btnKoppel_VuegP Then
            sglAdd = cdblAddKleinSek
        End If
        If sender Is btnKoppel_VuegMM Or sender Is btnKoppel_VuegPP Then
            'Plus / Minus groß   
            sglAdd = 1
        End If

        If sender Is btnKoppel_VuegM Or sender Is btnKoppel_VuegMM Then
            sglAdd = -sglAdd
        End If

        ' The result is clamped to 0..cdblVueG_Max before it is stored. For example, 0.05 kn minus
        ' 0.1 becomes 0, and 5.0 kn with MM becomes 4.0.
        dblVueG = oGPS.KN_VueG + sglAdd


        dblVueG = Math.Max(dblVueG, 0)
        dblVueG = Math.Min(cdblVueG_Max, dblVueG)
        oGPS.KN_VueG = dblVueG

        LblVueG.Text = Format(oGPS.KN_VueG, "0.0") & " " & DKText.kn

    End Sub
    ''' <summary>
    ''' Adjusts the dead-reckoning course while dead reckoning is active. M/P step by 1 degree and
    ''' MM/PP by 10 degrees.
    ''' </summary>
    Private Sub btnKoppel_Kueg_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) _
    Handles btnKoppel_KuegM.Press, btnKoppel_KuegP.Press, btnKoppel_KuegPP.Press, btnKoppel_KuegMM.Press

        Dim dblKueG As Double
        Dim sglAdd As Single
        If oGPS.NavDatasource(Date.MinValue) <> clsGPS.enumGPSDatasource.gpsKoppelnavigation Then Exit Sub

        If sender Is btnKoppel_KuegM Or sender Is btnKoppel_KuegP Then
            sglAdd = 1
        End If
        If sender Is btnKoppel_KuegMM Or sender Is btnKoppel_KuegPP Then
            'Plus / Minus groß   
            sglAdd = 10
        End If

        If sender Is btnKoppel_KuegM Or sender Is btnKoppel_KuegMM Then
            sglAdd = -sglAdd
        End If
        dblKueG = oGPS.KN_KueG + sglAdd

        ' A single wrap keeps the course in 0..<360. For example, 355 + 10 = 365 becomes 5, and 3
        ' - 10 = -7 becomes 353.
        If dblKueG >= 360 Then dblKueG = dblKueG - 360
        If dblKueG < 0 Then dblKueG = 360 + dblKueG
        oGPS.KN_KueG = dblKueG

        LblKueG.Text = Format(oGPS.KN_KueG, "0") & DKText.DG
    End Sub

    Private Sub btnRoute_Aus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRoute_Aus.Click
        oEngine.Route.DeleteAll()
    End Sub

    Private Sub btnWP_Aus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWP_Aus.Click
        oEngine.Wegpunkt.Aktiv = False
    End Sub

    ''' <summary>
    ''' Rebuilds the menu for full-screen or normal mode. The form is disabled and the chart panel
    ''' hidden during the rebuild, and both are restored in Finally even if MenuAnpassen throws.
    ''' </summary>
    Private Sub btnVollbild_Aus_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnVollbild.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnVollbild_Aus_CheckedChange"

        Dim udtMenuBereich As DKConst.enumMenuBereich

        Try
            Enable(False)
            panKarte.Visible = False
            ' Full screen uses menu area enNo; leaving full screen restores the area from
            ' GetMenuStatus.
            If btnVollbild.Checked Then
                udtMenuBereich = DKConst.enumMenuBereich.enNo
            Else
                udtMenuBereich = GetMenuStatus()
            End If
            MenuAnpassen(udtMenuBereich)

            ' The exit and full-screen buttons stay visible in both modes, so the user can always
            ' leave full screen. Only in full screen are the four corner maximize buttons hidden.
            btnEnde.Visible = True
            btnVollbild.Visible = True

            If btnVollbild.Checked Then
                btnMaximaizeOL.Visible = False
                btnMaximaizeOR.Visible = False
                btnMaximaizeUL.Visible = False
                btnMaximaizeUR.Visible = False
            End If
        Finally
            panKarte.Visible = True
            Enable(True)
        End Try


    End Sub

    ''' <summary>
    ''' Applies the chart-object visibility and saves the button state in SchiffsobjekteAnzeige.
    ''' </summary>
    Private Sub btnChartObjekteAnAus_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnChartObjekteAnAus.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"

        Const conDebugProzedure As String = "btnChartObjekteAnAus_CheckedChange"

        UpdateChartObjekteAktiv()

        clsDaten.SchiffsobjekteAnzeige = btnChartObjekteAnAus.Checked
    End Sub

    ''' <summary>
    ''' North-up and course-up act as exclusive options: checking one unchecks the other and sets
    ''' the matching chart alignment. When both are off the alignment falls back to caGPS.
    ''' </summary>
    Private Sub btnNorth_Up_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnNorth_Up.CheckedChange, btnKurs_Up.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnNorth_Up_CheckedChange"

        If sender Is btnNorth_Up Then
            If blnChecked Then
                btnKurs_Up.Checked = False
                oEngine.NavDaten.Kartenausrichtung = enumKartenausrichtung.caNorth
            End If
        ElseIf sender Is btnKurs_Up Then
            If blnChecked Then
                btnNorth_Up.Checked = False
                oEngine.NavDaten.Kartenausrichtung = enumKartenausrichtung.caCourse
            End If
        End If

        If Not btnNorth_Up.Checked And Not btnKurs_Up.Checked Then oEngine.NavDaten.Kartenausrichtung =
            enumKartenausrichtung.caGPS
        ' Manual rotation is allowed when neither up-mode is active, or when the chart is not
        ' centred on the GPS position. The same rule is applied in KarteZentrierenGPS.
        btnKarteDrehen_links.Enabled = (Not btnNorth_Up.Checked And Not btnKurs_Up.Checked) Or
            (Not oProgSettings.blnZentrumGPS)
        btnKarteDrehen_rechts.Enabled = (Not btnNorth_Up.Checked And Not btnKurs_Up.Checked) Or
            (Not oProgSettings.blnZentrumGPS)

        oEngine.setUpdateFlag()

    End Sub

    ''' <summary>
    ''' Sets the mouse action for the route-editing tools. ControlChecked is given the route menu
    ''' collection and the sender before the sender's state is read.
    ''' </summary>
    Private Sub btnRoute_PktMod_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles _
    btnRoute_PktAddMdl.CheckedChange, btnRoute_PktAddEnd.CheckedChange, btnRoute_PktDel.CheckedChange, btnRoute_PktMove.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnRoute_PktMod_CheckedChange"

        ControlChecked(colMnuRoute, sender)
        If sender.Checked Then
            If sender Is btnRoute_PktAddMdl Then
                oProgSettings.udtMouseaction = enumMouseaction.enRoutenWPEinfuegen
            ElseIf sender Is btnRoute_PktAddEnd Then
                oProgSettings.udtMouseaction = enumMouseaction.enRoutenWPAnhaengen
            ElseIf sender Is btnRoute_PktDel Then
                oProgSettings.udtMouseaction = enumMouseaction.enRoutenWPLoeschen
            ElseIf sender Is btnRoute_PktMove Then
                oProgSettings.udtMouseaction = enumMouseaction.enRoutenWPVerschieben
            End If
        End If
        ' When all four route tools end up unchecked, including when btnRouten_CheckedChange
        ' clears them one by one, the mouse action returns to enNo.
        If Not btnRoute_PktAddMdl.Checked And Not btnRoute_PktAddEnd.Checked And Not btnRoute_PktDel.Checked _
            And Not btnRoute_PktMove.Checked Then oProgSettings.udtMouseaction = enumMouseaction.enNo
    End Sub

    ''' <summary>
    ''' Cross-bearing tools follow the same pattern as the route tools: the checked button chooses
    ''' the angle or position mouse action, and enNo applies when both are off.
    ''' </summary>
    Private Sub btnKPeilungWinkelMaus_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) _
    Handles btnKPeilung_PosMaus.CheckedChange, btnKPeilungWinkelMaus.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnKPeilungWinkelMaus_CheckedChange"

        ControlChecked(colMnuKreuzpeilung, sender)

        If sender.Checked Then
            If sender Is btnKPeilungWinkelMaus Then
                oProgSettings.udtMouseaction = enumMouseaction.enKreuzPeilungWinkel

            ElseIf sender Is btnKPeilung_PosMaus Then
                oProgSettings.udtMouseaction = enumMouseaction.enKreuzPeilungPos
            End If
        End If
        If Not btnKPeilungWinkelMaus.Checked And Not btnKPeilung_PosMaus.Checked Then oProgSettings.udtMouseaction = enumMouseaction.enNo

    End Sub
    Private Sub btnPeilungKursMaus_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnPeilungWinkelMaus.CheckedChange
        If blnChecked Then
            oProgSettings.udtMouseaction = enumMouseaction.enPeilungSetzen
        Else
            oProgSettings.udtMouseaction = enumMouseaction.enNo
        End If
    End Sub

    ''' <summary>
    ''' This handler is also wired to btnWP_Aus, but only changes on btnWP_Add affect the mouse
    ''' action.
    ''' </summary>
    Private Sub btnWP_Add_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnWP_Aus.CheckedChange, btnWP_Add.CheckedChange

        If sender Is btnWP_Add Then
            If blnChecked Then
                oProgSettings.udtMouseaction = enumMouseaction.enWegpunktWPSetzen
            Else
                oProgSettings.udtMouseaction = enumMouseaction.enNo
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs before the dead-reckoning button changes state. When it is being turned on and is not
    ''' already the source, GetPositionKoppelNav decides how to continue: -1 cancels the change, and
    ''' 0 switches GPS off and puts the chart into position-picking mode with the dead-reckoning
    ''' info submenu. Any other value just switches GPS off.
    ''' </summary>
    Private Sub btnKoppelNav_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnKoppelNav.BeforCheckedChange

        Dim intRet As Integer
        If blnCheckedNew Then

            If oGPS.NavDatasource(Date.MinValue) <> clsGPS.enumGPSDatasource.gpsKoppelnavigation Then
                intRet = GetPositionKoppelNav()
                If intRet = -1 Then
                    blnCancel = True
                ElseIf intRet = 0 Then
                    'GPS ausschalten
                    If btnGPS.Checked Then btnGPS.Checked = False
                    CheckButtonsAnpassen(Nothing)
                    oProgSettings.udtMouseaction = enumMouseaction.enKoppelNavpositionswahl
                    oProgSettings.udtSubmenu = enumSubmenu.enInfoKoppelnav
                Else
                    'OK, aktivieren
                    If btnGPS.Checked Then btnGPS.Checked = False
                End If
            Else
                If btnGPS.Checked Then btnGPS.Checked = False
            End If

        End If

        ' The menu is rebuilt in every case, including cancellation and unchecking, so it matches
        ' the current submenu.
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub

    Private Sub btnKoppelNav_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnKoppelNav.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnKoppelNav_CheckedChange"

        ' While the position-picking mouse action is set, the data source is not switched to dead
        ' reckoning here. Unchecking always returns to the internal source.
        If blnChecked Then
            If oProgSettings.udtMouseaction <> enumMouseaction.enKoppelNavpositionswahl Then
                oGPS.NavDatasource(Date.MinValue) = clsGPS.enumGPSDatasource.gpsKoppelnavigation
            End If
        Else
            oGPS.NavDatasource(Date.MinValue) = clsGPS.enumGPSDatasource.gpsIntern
        End If
        ' Transferring a cross bearing to dead reckoning is enabled only while dead reckoning is
        ' the actual source.
        btnKreuzPeilung2Koppel.Enabled = oGPS.NavDatasource(Date.MinValue) = clsGPS.enumGPSDatasource.gpsKoppelnavigation
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub

    ''' <summary>
    ''' Unchecking dead reckoning first runs its CheckedChange, which sets the internal source.
    ''' btnGPS_CheckedChange then sets the external source, so the two buttons are never left
    ''' checked together.
    ''' </summary>
    Private Sub btnGPS_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnGPS.BeforCheckedChange

        If blnCheckedNew And btnKoppelNav.Checked Then btnKoppelNav.Checked = False
    End Sub

    Private Sub btnGPS_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnGPS.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnGPS_CheckedChange"

        ' The setter may not accept gpsExtern. Reading the source back unchecks the button when
        ' the switch did not succeed.
        If blnChecked Then
            'Nicht beim starten blnStarten
            oGPS.NavDatasource(Date.MinValue) = clsGPS.enumGPSDatasource.gpsExtern
            If oGPS.NavDatasource(Date.MinValue) <> clsGPS.enumGPSDatasource.gpsExtern Then btnGPS.Checked = False

        Else
            oGPS.NavDatasource(Date.MinValue) = clsGPS.enumGPSDatasource.gpsIntern
        End If

        btnKreuzPeilung2Koppel.Enabled = oGPS.NavDatasource(Date.MinValue) = clsGPS.enumGPSDatasource.gpsKoppelnavigation

    End Sub

    ''' <summary>
    ''' With the course pilot shown, the map gives up cintKurspilotWidth on the right or
    ''' cintKurspilotHeight at the bottom; otherwise it fills the form. Layout is suspended so the
    ''' size changes are applied in one pass, and the map panel is made visible again even after an
    ''' error.
    ''' </summary>
    Private Sub Size_PanelKarte(ByVal blnKP As Boolean)
        Try
            Me.SuspendLayout()
            panKarte.SuspendLayout()

            If blnKP Then
                If blnKurspilotRechts Then
                    panKarte.Width = Me.Width - cintKurspilotWidth
                    panKPParent.Width = cintKurspilotWidth
                Else
                    panKarte.Height = Me.Height - cintKurspilotHeight
                    UcKP.Height = cintKurspilotHeight
                End If

            Else
                panKarte.Size = New System.Drawing.Size(Me.Width, Me.Height)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            panKarte.ResumeLayout(True)

            Me.ResumeLayout(True)
            panKarte.Visible = True
        End Try

    End Sub

    Private blnKurspilotSchonGeschaltet As Boolean

    Private Sub btnKurspilot_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnKurspilot.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnKurspilot_CheckedChange"

        ' The Autobahn panel's visibility is remembered and the panel is hidden during the
        ' re-layout. Finally restores it and calls ReadLayout.
        Dim blnAutobahnVis As Boolean
        blnAutobahnVis = panMoveAutobahn.Visible
        Try
            Me.SuspendLayout()
            panMoveAutobahn.SuspendLayout()
            panMoveAutobahn.Visible = False

            Me.Cursor = Cursors.WaitCursor
            If blnChecked Then
                If blnKurspilotRechts Then
                    ' blnKurspilotSchonGeschaltet is set True after the first pass through this handler,
                    ' so the panels are fixed only on the first activation with the pilot on the right.
                    If blnKurspilotSchonGeschaltet = False Then
                        panMovePlanortControl.Fix = True
                        panMoveKP_NavData.Fix = True
                        panMoveKP_SKK.Fix = True
                        panMoveKP_Objekt.Fix = True
                        panMoveWindlupe.Fix = True
                        panMoveAutobahn.Fix = True
                    End If

                    panKPParent.Visible = True
                    panKPParent.BringToFront()
                Else
                    UcKP.Visible = True
                    UcKP.BringToFront()
                End If

            End If

            ' Size_PanelKarte is called for both states, and the pilot's width or height is set
            ' again afterwards.
            Size_PanelKarte(blnChecked)
            If blnChecked Then
                If blnKurspilotRechts Then
                    panKPParent.Width = cintKurspilotWidth
                Else
                    UcKP.Height = cintKurspilotHeight
                End If
            End If
            ' The pilot state is saved at once, and the instruments are repositioned to the new
            ' map size.
            clsDaten.KurspilotAktiv = btnKurspilot.Checked
            clsDaten.Save()
            PositioniereInstrumente()
            blnKurspilotSchonGeschaltet = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The pilot panel's visibility is set to blnChecked here, so turning the pilot off
            ' hides it even if an exception occurred above.
            If blnKurspilotRechts Then
                panKPParent.Visible = blnChecked
            Else
                UcKP.Visible = blnChecked
            End If


            panMoveAutobahn.Visible = blnAutobahnVis
            panMoveAutobahn.ReadLayout()
            Me.ResumeLayout()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Centring on the GPS position is refused with a message when the internal source is active,
    ''' or when the navigation data status is 0 or lower.
    ''' </summary>
    Private Sub btnKarteZentr_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnKarteZentr.BeforCheckedChange
        If blnCheckedNew Then


            If oGPS.NavDatasource(Date.MinValue) = clsGPS.enumGPSDatasource.gpsIntern Then
                blnCancel = True

                Msg_DK.Message(My.Resources.Msg_KeineGueltigenPositionsdaten, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Else
                If oGPS.NavDaten.enGPSDatenstatus <= 0 Then
                    Msg_DK.Message(My.Resources.Msg_KeineGueltigenPositionsdaten, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    blnCancel = True
                End If
            End If
        End If
    End Sub

    Private Sub btnKarteZentr_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnKarteZentr.CheckedChange
        KarteZentrierenGPS()
    End Sub

    ''' <summary>
    ''' A disabled centre button always means not centred. When centred, the alignment follows the
    ''' up-mode buttons and the crosshair is hidden. When not centred, the alignment is caGPS and
    ''' the crosshair is shown.
    ''' </summary>
    Private Sub KarteZentrierenGPS()
        If Not btnKarteZentr.Enabled Then
            oProgSettings.blnZentrumGPS = False
        Else
            oProgSettings.blnZentrumGPS = btnKarteZentr.Checked
        End If

        If oProgSettings.blnZentrumGPS Then
            If btnKurs_Up.Checked Then
                oEngine.NavDaten.Kartenausrichtung = enumKartenausrichtung.caCourse

            ElseIf btnNorth_Up.Checked Then
                oEngine.NavDaten.Kartenausrichtung = enumKartenausrichtung.caNorth
            Else
                oEngine.NavDaten.Kartenausrichtung = enumKartenausrichtung.caGPS
            End If
            oEngine.Fadenkreuz.Aktiv = False
        Else
            oEngine.NavDaten.Kartenausrichtung = enumKartenausrichtung.caGPS
            oEngine.Fadenkreuz.Aktiv = True

        End If
        ' The up-mode buttons only make sense while centred, so they are enabled only then. The
        ' rotation buttons use the same rule as btnNorth_Up_CheckedChange.
        btnKurs_Up.Enabled = oProgSettings.blnZentrumGPS
        btnNorth_Up.Enabled = oProgSettings.blnZentrumGPS
        btnKarteDrehen_links.Enabled = (Not btnNorth_Up.Checked And Not btnKurs_Up.Checked) Or (Not oProgSettings.blnZentrumGPS)
        btnKarteDrehen_rechts.Enabled = (Not btnNorth_Up.Checked And Not btnKurs_Up.Checked) Or (Not oProgSettings.blnZentrumGPS)

        oEngine.setUpdateFlag()
    End Sub

    Private Sub btnRouten_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnRouten.CheckedChange
        Const conDebugKlasse As String = "Hauptfenster"
        Const conDebugProzedure As String = "btnRouten_CheckedChange"

        ' Opening route editing calls CheckButtonsAnpassen with btnRouten and starts in append
        ' mode. Closing it clears all four tool buttons, whose handler then sets the mouse action
        ' to enNo, and resets the submenu.
        If blnChecked Then
            Call CheckButtonsAnpassen(btnRouten)
            btnRoute_PktAddEnd.Checked = True
            oProgSettings.udtSubmenu = enumSubmenu.enRouten
        Else
            btnRoute_PktAddEnd.Checked = False
            btnRoute_PktAddMdl.Checked = False
            btnRoute_PktDel.Checked = False
            btnRoute_PktMove.Checked = False
            oProgSettings.udtSubmenu = enumSubmenu.enNo
        End If
        UpdateMenu(oProgSettings.udtSubmenu)
    End Sub

#End Region

End Class
