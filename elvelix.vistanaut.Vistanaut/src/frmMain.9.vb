' Handles the main form's map mouse events and GPS events. A mouse-up runs the action chosen in
' oProgSettings.udtMouseaction: it can edit a route, a waypoint, bearings, alarm zones or text
' marks, pick a dead-reckoning start, or, with no action set, pick a target waypoint, query tide,
' current and port data, or show an AIS ship. Dragging is split between the two handlers:
' mouse-move picks the item on the first left-button move, keeps it in static state and moves it,
' and mouse-up saves a moved text mark through the shared intTM_Move field. The remaining engine
' events refresh the scale buttons. The GPS events turn the data source and data status into
' GPSStatus, and each new record feeds nav data, track, log, distance rings and the wind display.
Imports BelneNix

Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.Config


Partial Public Class frmMain
    Inherits BelneNix.Form_DK

#Region "Kartensteuerung"
    ''' <summary>
    ''' Measuring mode takes priority over any mouse action, and the right button re-centres only
    ''' when the map does not follow GPS. sngGeoPos_x/y come from the engine, and only the insert
    ''' cases use them directly; the other cases convert e.X/e.Y again with GeoPosFromPixel.
    ''' </summary>
    Private Sub oEngine_Map_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal sngGeoPos_x As Single, ByVal sngGeoPos_y As Single) Handles oEngine.Map_MouseUp
        ' Filled ByRef by dispPix_mapPix. Every hit test below is skipped when that call returns
        ' False because the display pixel cannot be mapped.
        Dim sngMapX As Single, sngMapY As Single

        panMoveInfo.Visible = False

        If e.Button = MouseButtons.Left Then

            If btnMessen.Checked Then
                ' The measuring stick ends at the clicked point and starts at the current
                ' reference point. Exit Sub stops the same click from also running the mouse
                ' action.
                oEngine.Messstock.Position = GeoPosFromPixel(e.X, e.Y)
                oEngine.Messstock.Bezugsposition = oEngine.geoRefpunkt
                oEngine.Messstock.Aktiv = True
                Exit Sub
            End If

            Select Case oProgSettings.udtMouseaction
                Case enumMouseaction.enRoutenWPAnhaengen
                    oEngine.Route.Aktiv = True
                    ' An index of -1 appends to the end of the route. Compare the insert case,
                    ' which passes a hit-tested position instead.
                    oEngine.Route.Add(GeoPosFromPixel(e.X, e.Y), -1)

                Case enumMouseaction.enRoutenWPEinfuegen
                    Dim intVerbindung As Integer = -1
                    ' Find the connection under the cursor; the new point goes in after its start,
                    ' so a returned index of 2 inserts at position 3. A result below 0 means no
                    ' connection was hit, and nothing is added.
                    If oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                        intVerbindung = oEngine.Route.Verbindung_PixelPos(New cPixPos(sngMapX, sngMapY))
                        If intVerbindung >= 0 Then
                            oEngine.Route.Add(New cGeoPos(sngGeoPos_x, sngGeoPos_y), intVerbindung + 1)
                        End If
                    End If

                ' Deliberately empty: waypoints are moved live in Map_MouseMove, so the release
                ' has nothing left to do.
                Case enumMouseaction.enRoutenWPVerschieben

                Case enumMouseaction.enRoutenWPLoeschen
                    Dim intWegpunkt As Integer = -1
                    If oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                        ' Only a waypoint actually hit (index 0 or more) is deleted; a miss leaves
                        ' the route unchanged.
                        intWegpunkt = oEngine.Route.Wegpunkt_PixelPos(New cPixPos(sngMapX, sngMapY))
                        If intWegpunkt >= 0 Then
                            oEngine.Route.Delete(intWegpunkt)
                        End If
                    End If

                Case enumMouseaction.enWegpunktWPSetzen
                    ' When no waypoint was active, the off button is unchecked before the waypoint
                    ' is turned on. WPNummer 0 and MOB False mark it as a manually placed
                    ' waypoint, not a man-overboard mark.
                    If Not oEngine.Wegpunkt.Aktiv Then btnWP_Aus.Checked = False
                    oEngine.Wegpunkt.Position = GeoPosFromPixel(e.X, e.Y)
                    oEngine.Wegpunkt.WPNummer = 0
                    oEngine.Wegpunkt.Aktiv = True
                    oEngine.Wegpunkt.MOB = False
                    btnWP_Aus.Enabled = True

                Case enumMouseaction.enPeilungSetzen
                    ' The bearing starts either at the GPS position or at the reference point. GPS
                    ' mode exits without any change while the nav data is not valid, so no bearing
                    ' is ever drawn from a stale fix.
                    Dim geoPeilung As cGeoPos = GeoPosFromPixel(e.X, e.Y)
                    Dim sngRwk As Single
                    If btnPeilungGPSBezug.Checked Then
                        If Not oEngine.NavDaten.NavDaten_Valid Then Exit Sub
                        sngRwk = oEngine.NavDaten.Position.Rwk(geoPeilung)
                        oEngine.Peilung.Position = oEngine.NavDaten.Position
                    Else
                        sngRwk = oEngine.geoRefpunkt.Rwk(geoPeilung)
                        oEngine.Peilung.Position = oEngine.geoRefpunkt
                    End If
                    oEngine.Peilung.RWK = sngRwk
                    oEngine.Peilung.Aktiv = True

                Case enumMouseaction.enKreuzPeilungWinkel
                    Dim geoWinkel As cGeoPos = GeoPosFromPixel(e.X, e.Y)
                    ' Bearing 1 gets the new angle only when its button is checked and it is
                    ' active. In every other case bearing 2 is set if it is active. The
                    ' cross-bearing is recalculated even when neither bearing changed.
                    If btnKPeilung1.Checked And oEngine.KreuzPeilung1.Aktiv Then
                        oEngine.KreuzPeilung1.RWK = oEngine.KreuzPeilung1.Position.Rwk(geoWinkel)
                    ElseIf oEngine.KreuzPeilung2.Aktiv Then
                        oEngine.KreuzPeilung2.RWK = oEngine.KreuzPeilung2.Position.Rwk(geoWinkel)
                    End If
                    CalcKreuzpeilung()

                Case enumMouseaction.enKreuzPeilungPos
                    Dim geoKPPos As cGeoPos = GeoPosFromPixel(e.X, e.Y)
                    ' The button selects which of the two bearings the click places. Placing a
                    ' bearing always activates it.
                    If btnKPeilung1.Checked Then
                        oEngine.KreuzPeilung1.Position = geoKPPos
                        oEngine.KreuzPeilung1.Aktiv = True
                    Else
                        oEngine.KreuzPeilung2.Position = geoKPPos
                        oEngine.KreuzPeilung2.Aktiv = True
                    End If
                    ' The angle button's handler is called directly with no sender. Afterwards the
                    ' menu is refreshed and the intersection recalculated with the new origin.
                    btnKPeilungWinkel_Click(Nothing, Nothing)
                    UpdateKreuzpeilungMenu()
                    CalcKreuzpeilung()

                Case enumMouseaction.enKoppelNavpositionswahl
                    Dim geoKoppel As cGeoPos = GeoPosFromPixel(e.X, e.Y)
                    ' The chart keeps its place while the reference moves to the chosen point, and
                    ' the point becomes the GPS object's dead-reckoning position and data source.
                    ' The mouse action and submenu are then reset, so the choice is used only
                    ' once.
                    oEngine.setReferencePos_KeepChart(geoKoppel)
                    oGPS.setKN_Position(geoKoppel.x, geoKoppel.y)
                    oGPS.NavDatasource = clsGPS.enumGPSDatasource.Koppelnavigation
                    oProgSettings.udtMouseaction = enumMouseaction.enNo
                    oProgSettings.udtSubmenu = enumSubmenu.enNo
                    UpdateMenu(oProgSettings.udtSubmenu)

                Case enumMouseaction.enAlarmzonenPktAnhaengen
                    ' Appending with no zone open first creates a zone, and the index returned by
                    ' AddNew becomes the EditIndex. Every change clears Saved so the zone counts
                    ' as unsaved.
                    If oEngine.Alarmzonen.AlarmZoneEdit Is Nothing Then
                        oEngine.Alarmzonen.EditIndex = oEngine.Alarmzonen.AddNew()
                    End If
                    oEngine.Alarmzonen.AlarmZoneEdit.Add(GeoPosFromPixel(e.X, e.Y), -1)
                    oEngine.Alarmzonen.AlarmZoneEdit.Saved = False
                    UpdateAlarmzonenMenu()

                Case enumMouseaction.enAlarmzonenPktEinfuegen
                    If oEngine.Alarmzonen.AlarmZoneEdit IsNot Nothing Then
                        Dim intAZVerbindung As Integer = -1
                        If oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                            ' Same leg hit test as route insertion: the point is inserted after
                            ' the connection found, and a miss adds nothing and leaves Saved as it
                            ' was.
                            intAZVerbindung = oEngine.Alarmzonen.AlarmZoneEdit.Verbindung_PixelPos(New cPixPos(sngMapX, sngMapY))
                            If intAZVerbindung >= 0 Then
                                oEngine.Alarmzonen.AlarmZoneEdit.Add(New cGeoPos(sngGeoPos_x, sngGeoPos_y), intAZVerbindung + 1)
                                oEngine.Alarmzonen.AlarmZoneEdit.Saved = False
                            End If
                        End If
                    End If
                    UpdateAlarmzonenMenu()

                Case enumMouseaction.enAlarmzonenPktLoeschen
                    If oEngine.Alarmzonen.AlarmZoneEdit IsNot Nothing Then
                        Dim intAZPunkt As Integer = -1
                        If oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                            ' The point under the cursor is found in map pixels, deleted, and the
                            ' zone marked unsaved.
                            intAZPunkt = oEngine.Alarmzonen.AlarmZoneEdit.Punkt_PixelPos(New cPixPos(sngMapX, sngMapY))
                            oEngine.Alarmzonen.AlarmZoneEdit.DeletePunkt(intAZPunkt)
                            oEngine.Alarmzonen.AlarmZoneEdit.Saved = False
                        End If
                    End If
                    UpdateAlarmzonenMenu()

                ' Deliberately empty: alarm-zone points are dragged in Map_MouseMove.
                Case enumMouseaction.enAlarmzonenPktVerschieben

                Case enumMouseaction.enTextmarkierungNeu
                    Dim strText As String = ""
                    ' The dialog starts with an empty text. A mark is created at the click only
                    ' when the dialog returns True.
                    If clsYNP4.FormTextmarkierung(strText) Then
                        oEngine.Textmarkierungen.AddNew(GeoPosFromPixel(e.X, e.Y), strText)
                    End If

                Case enumMouseaction.enTextmarkierungLoeschen
                    Dim intTMLoeschen As Integer = -1
                    If oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                        intTMLoeschen = oEngine.Textmarkierungen.TextmarkierungID(New cPixPos(sngMapX, sngMapY))
                        If intTMLoeschen >= 0 Then
                            ' The mark is removed from the database, and setUpdateFlag makes the
                            ' engine redraw the map without it.
                            oEngine.Textmarkierungen.DeleteDB(intTMLoeschen)
                            oEngine.setUpdateFlag()
                        End If
                    End If

                Case enumMouseaction.enTextmarkierungBearbeiten
                    Dim intTMBearbeiten As Integer = -1
                    If oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                        intTMBearbeiten = oEngine.Textmarkierungen.TextmarkierungID(New cPixPos(sngMapX, sngMapY))
                        If intTMBearbeiten >= 0 Then
                            Dim oTMBearbeiten As cTextMark = oEngine.Textmarkierungen.TextMark_ByID(intTMBearbeiten)
                            If oTMBearbeiten IsNot Nothing Then
                                ' The dialog starts with the mark's current text and position. On
                                ' confirmation, SaveDB(False, DB_ID) writes the mark back under
                                ' its existing id.
                                If clsYNP4.FormTextmarkierung(oTMBearbeiten.Text, oTMBearbeiten.Position, False) Then
                                    oTMBearbeiten.SaveDB(False, oTMBearbeiten.DB_ID)
                                End If
                            End If
                        End If
                    End If

                Case enumMouseaction.enTextmarkierungVerschieben
                    ' intTM_Move was set by the drag in Map_MouseMove, where the mark's position
                    ' was already changed in memory. This release saves it and resets the index so
                    ' the next drag picks a new mark.
                    If intTM_Move >= 0 Then
                        Dim oTMVerschoben As cTextMark = oEngine.Textmarkierungen.TextMark_ByID(intTM_Move)
                        If oTMVerschoben IsNot Nothing Then
                            oTMVerschoben.SaveDB(False, oTMVerschoben.DB_ID)
                        End If
                    End If
                    intTM_Move = -1

                ' With no action chosen, a click is tried in this order: target waypoint, tide,
                ' current, port, AIS ship. The first one that shows something ends the handler.
                Case enumMouseaction.enNo
                    Dim pixPos As cPixPos
                    If Not oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then Exit Sub
                    pixPos = New cPixPos(sngMapX, sngMapY)

                    ' Picking a target waypoint needs valid GPS data and an active route. The
                    ' waypoint becomes the target relative to the current boat position.
                    If udtGPSStatus = enumGPSStatus.enValidGPSDaten And oEngine.Route.Aktiv Then
                        Dim intZielWP As Integer = -1
                        intZielWP = oEngine.Route.Wegpunkt_PixelPos(pixPos)
                        If intZielWP >= 0 Then
                            oEngine.Route.AnsteuernWegpunkt(oEngine.NavDaten.Position) = intZielWP
                            Exit Sub
                        End If
                    End If

                    Dim geoKlick As cGeoPos = oEngine.Geo_mapPix(New cPixPos(sngMapX, sngMapY))
                    Dim blnAngezeigt As Boolean = False

                    If oEngine.Kartenquelle = enumKartenquelle.NAVdata Then
                        Dim blnOK As Boolean
                        Dim blnGefunden As Boolean = False
                        Dim strOrt As String = ""
                        ' The query time is the current UTC time with whole seconds removed, so
                        ' 10:15:42.300 becomes 10:15:00.300; the milliseconds stay.
                        Dim dtAbfrage As Date = Date.UtcNow
                        dtAbfrage = dtAbfrage.AddSeconds(-dtAbfrage.Second)

                        If Not blnAngezeigt Then
                            Dim aTiden() As ChartEngine.NavionicsCharts.tideData = Nothing
                            Dim udtHochNiedrig As ChartEngine.NavionicsCharts.tideHighsAndLowsData = Nothing
                            ' blnOK False means the query itself failed and an error is shown.
                            ' blnGefunden tells whether data exists at the point, and only then is
                            ' the info dialog shown.
                            blnOK = oEngine.Navionics.getTideInformation(geoKlick.x, geoKlick.y, dtAbfrage, 30, blnGefunden, strOrt, udtHochNiedrig, aTiden)
                            If Not blnOK Then
                                Msg_DK.Error(My.Resources.Msg_NavionicsAbfrageFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            ElseIf blnGefunden Then
                                Dim frmTiden As New frmTidenStroemungsInfo(dtAbfrage, strOrt, udtHochNiedrig, aTiden)
                                frmTiden.ShowDialog()
                                frmTiden.Dispose()
                                ReDim aTiden(0)
                                blnAngezeigt = True
                            End If
                        End If

                        ' Current data is queried only when no tide dialog was shown, and reuses
                        ' the same query time and the flags blnOK and blnGefunden.
                        If Not blnAngezeigt Then
                            Dim aStroemungen() As ChartEngine.NavionicsCharts.currentData = Nothing
                            blnOK = oEngine.Navionics.getCurrentInformation(geoKlick.x, geoKlick.y, dtAbfrage, 2, blnGefunden, strOrt, aStroemungen)
                            If Not blnOK Then
                                Msg_DK.Error(My.Resources.Msg_NavionicsAbfrageFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            ElseIf blnGefunden Then
                                Dim frmStroemung As New frmTidenStroemungsInfo(dtAbfrage, strOrt, aStroemungen)
                                frmStroemung.ShowDialog()
                                frmStroemung.Dispose()
                                ReDim aStroemungen(0)
                                blnAngezeigt = True
                            End If
                        End If

                        If Not blnAngezeigt Then
                            Dim udtHafen As ChartEngine.NavionicsCharts.portData = Nothing
                            ' Port data is the last query. If a port is found, its name and
                            ' coordinates are shown in a plain message box instead of a dialog.
                            blnOK = oEngine.Navionics.getPortInformation(geoKlick.x, geoKlick.y, 5, blnGefunden, udtHafen)
                            If Not blnOK Then
                                Msg_DK.Error(My.Resources.Msg_NavionicsAbfrageFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            ElseIf blnGefunden Then
                                Msg_DK.Message(My.Resources.Hafen & ":" & vbCrLf & udtHafen.strPortname & vbCrLf & udtHafen.strLatitude & vbCrLf & udtHafen.strLongitude, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                                blnAngezeigt = True
                            End If
                        End If

                        ' If none of the three queries showed anything, execution falls through to
                        ' the AIS check.
                        If blnAngezeigt Then Exit Sub
                    End If

                    If oEngine.AISSchiffe.Aktiv Then
                        ' Unlike the other hit tests, the AIS ship lookup uses raw display pixels
                        ' from e.X/e.Y, not converted map pixels.
                        pixPos = New cPixPos(e.X, e.Y)
                        Dim oSchiff As cAISSchiff = oEngine.GetAISSchiff(pixPos)
                        If oSchiff IsNot Nothing Then
                            ShowInfo_AISSchiff(oSchiff, False)
                            InfoPanelAnpassen(pixPos, True)
                            Exit Sub
                        End If
                    End If

            End Select

        ElseIf e.Button = MouseButtons.Right AndAlso Not oProgSettings.blnZentrumGPS Then
            ' The right button moves the reference position to the clicked display pixel while the
            ' chart stays put. When following GPS, Map_MouseMove_RButton_BeforeAction blocks the
            ' matching drag.
            oEngine.setReferencePos_KeepChart(oEngine.geoPos_dispPix(New cPixPos(e.X, e.Y)))
        End If

    End Sub

    ''' <summary>
    ''' Drag handling. The static intVerschiebeIndex and udtLetzteMaustaste survive between calls,
    ''' so the item under the cursor is picked only on the first move with the left button held and
    ''' then follows each later move. blnHandled is set True only in the three drag modes.
    ''' </summary>
    Private Sub oEngine_Map_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal sngGeoPos_x As Single, ByVal sngGeoPos_y As Single, ByRef blnHandled As Boolean) Handles oEngine.Map_MouseMove
        Static intVerschiebeIndex As Integer = -1
        Static udtLetzteMaustaste As MouseButtons
        Dim sngMapX As Single, sngMapY As Single

        If e.Button = MouseButtons.Left Then
            Select Case oProgSettings.udtMouseaction
                Case enumMouseaction.enRoutenWPVerschieben
                    ' A pick is made only when the previous event did not have the left button
                    ' down, which marks the start of a drag. If the pixel cannot be mapped, the
                    ' index from an earlier drag stays.
                    If udtLetzteMaustaste <> MouseButtons.Left AndAlso oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                        Dim pixPos As New cPixPos(sngMapX, sngMapY)
                        intVerschiebeIndex = oEngine.Route.Wegpunkt_PixelPos(pixPos)
                    End If
                    If intVerschiebeIndex >= 0 Then
                        ' The waypoint goes to the engine-supplied geo position, and
                        ' doUpdateImmediate redraws at once rather than waiting for a later
                        ' update.
                        oEngine.Route.Position(intVerschiebeIndex) = New cGeoPos(sngGeoPos_x, sngGeoPos_y)
                        oEngine.doUpdateImmediate()
                    End If
                    blnHandled = True

                Case enumMouseaction.enAlarmzonenPktVerschieben
                    ' The index is reset at the start of each drag, so a miss or an unmapped pixel
                    ' moves nothing.
                    If udtLetzteMaustaste <> MouseButtons.Left Then intVerschiebeIndex = -1
                    If udtLetzteMaustaste <> MouseButtons.Left AndAlso oEngine.Alarmzonen.AlarmZoneEdit IsNot Nothing AndAlso oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                        Dim pixPos As New cPixPos(sngMapX, sngMapY)
                        intVerschiebeIndex = oEngine.Alarmzonen.AlarmZoneEdit.Punkt_PixelPos(pixPos)
                    End If
                    If intVerschiebeIndex >= 0 Then
                        ' Each move rewrites the point's position and clears Saved, so the zone
                        ' stays marked as changed until it is saved.
                        oEngine.Alarmzonen.AlarmZoneEdit.PunktGeo(intVerschiebeIndex) = New cGeoPos(sngGeoPos_x, sngGeoPos_y)
                        oEngine.Alarmzonen.AlarmZoneEdit.Saved = False
                        oEngine.doUpdateImmediate()
                    End If
                    blnHandled = True

                Case enumMouseaction.enTextmarkierungVerschieben
                    If udtLetzteMaustaste <> MouseButtons.Left AndAlso oEngine.dispPix_mapPix(e.X, e.Y, sngMapX, sngMapY) Then
                        Dim pixPos As New cPixPos(sngMapX, sngMapY)
                        ' The picked id goes into the form field intTM_Move, which Map_MouseUp
                        ' reads to save the mark when the button is released.
                        intTM_Move = oEngine.Textmarkierungen.TextmarkierungID(pixPos)
                    End If
                    If intTM_Move >= 0 Then
                        Dim oTM As cTextMark = oEngine.Textmarkierungen.TextMark_ByID(intTM_Move)
                        If oTM IsNot Nothing Then
                            oTM.Position = New cGeoPos(sngGeoPos_x, sngGeoPos_y)
                        End If
                        oEngine.doUpdateImmediate()
                    End If
                    blnHandled = True

                ' These actions are handled only on release, so a left-button drag does nothing
                ' and blnHandled keeps its passed-in value.
                Case enumMouseaction.enRoutenWPAnhaengen, enumMouseaction.enRoutenWPLoeschen, enumMouseaction.enRoutenWPEinfuegen, _
                     enumMouseaction.enWegpunktWPSetzen, enumMouseaction.enPeilungSetzen, enumMouseaction.enKreuzPeilungPos, _
                     enumMouseaction.enKreuzPeilungWinkel, enumMouseaction.enAlarmzonenPktEinfuegen, enumMouseaction.enAlarmzonenPktAnhaengen, _
                     enumMouseaction.enAlarmzonenPktLoeschen, enumMouseaction.enTextmarkierungNeu, enumMouseaction.enTextmarkierungLoeschen

            End Select
        ElseIf oEngine.MenuArea.Contains(e.X, e.Y) Then
            ' Without the left button, the cursor is the default arrow over the engine's menu area
            ' and the map cursor elsewhere.
            panKarte.Cursor = Cursors.Default
        Else
            SetCursor_Karte()
        End If

        ' The button is recorded last so the next call can detect when a drag starts. For events
        ' None, Left, Left, the pick happens on the second event, and the second and third both
        ' move the item.
        udtLetzteMaustaste = e.Button
    End Sub

    Private Sub oEngine_Map_MouseMove_RButton_BeforeAction(ByVal sender As Object, ByVal sngCursor_x As Single, ByVal sngCursor_y As Single, ByRef blnCancel As Boolean) Handles oEngine.Map_MouseMove_RButton_BeforeAction
        If oProgSettings.blnZentrumGPS Then
            ' The right-button drag is cancelled while the map is centred on GPS, so the user
            ' cannot shift a position that the next GPS fix would overwrite.
            blnCancel = True
        Else
            blnCancel = False
        End If
    End Sub

    Private Sub oEngine_Referenzkachel_Changed(ByVal sender As Object) Handles oEngine.Referenzkachel_Changed

    End Sub

    Private Sub oEngine_Massstab_Changed(ByVal sender As Object) Handles oEngine.Massstab_Changed
        ' Any scale change resets the zoom factor to 1, so the new scale is shown unscaled.
        oEngine.Zoomfaktor = 1.0!
    End Sub

    ''' <summary>
    ''' Each of the three buttons shows a chart's scale number. The index from PosKarten is -1 when
    ''' no such chart exists, and the button then shows "---".
    ''' </summary>
    Private Sub oEngine_ReferenzPos_Changed(ByVal sender As Object) Handles oEngine.ReferenzPos_Changed
        'Neue Massstäbe anzeigen...

        Dim intPlus As Integer 'muss int sein, da auch -1 auftreten kann
        Dim udtKarte As ChartEngine.typKachel

        intPlus = oEngine.PosKarten.Masstab_Plus
        If intPlus >= 0 Then
            udtKarte = oEngine.PosKarten.Karte(intPlus)
            btnMassstabPlus.Text = "M " & udtKarte.intMasszahl.ToString
        Else
            btnMassstabPlus.Text = "---"
        End If

        intPlus = oEngine.PosKarten.Aktuelle
        If intPlus >= 0 Then
            udtKarte = oEngine.PosKarten.Karte(intPlus)
            btnMassstabAkt.Text = "M " & udtKarte.intMasszahl.ToString
        Else
            btnMassstabAkt.Text = "---"
        End If

        intPlus = oEngine.PosKarten.Masstab_Minus
        If intPlus >= 0 Then
            udtKarte = oEngine.PosKarten.Karte(intPlus)
            BtnMassstabMinus.Text = "M " & udtKarte.intMasszahl.ToString
        Else
            BtnMassstabMinus.Text = "---"
        End If

        UpdateKurspilot()

    End Sub

    Private Sub oEngine_Kartenquelle_Changed() Handles oEngine.Kartenquelle_Changed
        ' The toggle button is synced with the chart source. Checked is assigned only when it
        ' differs, and the image is reset only when the source is not NAVdata.
        If oEngine.Kartenquelle = enumKartenquelle.NAVdata Then
            If Not btnNavionics.Checked Then btnNavionics.Checked = True
        Else
            btnNavionics.Image = My.Resources.Navionics
            If btnNavionics.Checked Then btnNavionics.Checked = False
        End If
    End Sub

#End Region


    'muss bei selektion von enumGPSDatasource geändert werden
    Private Sub oGPS_DatasourceChange(ByVal enDataSource As GPS.clsGPS.enumGPSDatasource) Handles oGPS.DatasourceChange

        ' Every data source first sets the status to enKeinSignal. It becomes valid or invalid
        ' only through the DataStatus and NewData handlers. Dead reckoning also shows its own
        ' course and speed.
        Select Case enDataSource
            Case clsGPS.enumGPSDatasource.Koppelnavigation
                LblKueG.Text = Format(oGPS.KN_KueG, "0") & "°"
                LblVueG.Text = Format(oGPS.KN_VueG, "0.0") & " Kn"
                GPSStatus = enumGPSStatus.enKeinSignal ' "Koppelnavigation"
            Case clsGPS.enumGPSDatasource.Shared_Memory
                GPSStatus = enumGPSStatus.enKeinSignal  ' "Shared_Memory"
            Case clsGPS.enumGPSDatasource.SerieICom
                GPSStatus = enumGPSStatus.enKeinSignal  ' "seriicom-port"
            Case clsGPS.enumGPSDatasource.Keine
                GPSStatus = enumGPSStatus.enKeinSignal     ' "kein Datenempfang"
        End Select

        UpdateInstrumente()
        If btnKurspilot.Checked Then PositioniereInstrumente()

        SetLogbuchNavStatus()

        ' The centre-on-position button is disabled only when there is no data source.
        btnKarteZentr.Enabled = Not (enDataSource = clsGPS.enumGPSDatasource.Keine)

    End Sub

    Private Sub oGPS_DataStatus(ByVal blnDatenVorhanden As Boolean, ByVal enGPSDatenstatus As clsGPS.enumGPSDatenstatus) Handles oGPS.DataStatus

        ' With no data source the status is left alone. With any other source, missing data means
        ' no signal, and a status of Unguelitg or Undefiniert means invalid data. Any other status
        ' counts as valid. The logbook nav status is refreshed in every case.
        Select Case oGPS.NavDatasource()
            Case clsGPS.enumGPSDatasource.Keine

            Case clsGPS.enumGPSDatasource.Koppelnavigation, clsGPS.enumGPSDatasource.Shared_Memory, clsGPS.enumGPSDatasource.SerieICom

                If Not blnDatenVorhanden Then
                    GPSStatus = enumGPSStatus.enKeinSignal ' "GPS ohne Signal"
                ElseIf enGPSDatenstatus = clsGPS.enumGPSDatenstatus.Unguelitg Or enGPSDatenstatus = clsGPS.enumGPSDatenstatus.Undefiniert Then
                    GPSStatus = enumGPSStatus.enInvalidGPSDaten
                Else
                    GPSStatus = enumGPSStatus.enValidGPSDaten
                End If

        End Select

        SetLogbuchNavStatus()

    End Sub

    'bei neuem Datensatz immer aufgerufen...
    Private Sub oGPS_NewData(ByVal oDaten As GPS.clsGPS.clsNavData) Handles oGPS.NewData

        ' Runs for each new GPS record. sngWDir holds the true wind direction computed at the end
        ' for the wind control.
        Dim sngWDir As Double

        ' In dead reckoning the labels show the dead-reckoning values rather than the record's
        ' own. The panel appears unless a start position is still being chosen.
        If oGPS.NavDatasource = clsGPS.enumGPSDatasource.Koppelnavigation Then
            With oDaten
                LblKueG.Text = Format(oGPS.KN_KueG, "0") & "°"
                LblVueG.Text = Format(oGPS.KN_VueG, "0.0") & " Kn"
            End With
            If oProgSettings.udtMouseaction <> enumMouseaction.enKoppelNavpositionswahl Then
                'Koppelnavigation möglich
                panKoppelNav.Visible = True
            End If
        End If

        ' Only status "A" counts as a valid fix. Any other status turns NavDaten off and leaves
        ' GPSStatus and the track unchanged.
        If oDaten.oStatus.Value = "A" Then

            'Valide Kurs/Geschwindigkeitsdaten

            GPSStatus = enumGPSStatus.enValidGPSDaten
            'Abstand der Distanzringe
            If clsDaten.DistanzRingeNachZeit Then
                'Abstand anhand der Geschwindigkeit bestimmen !
                oEngine.Distanzringe.Abstand_sm = clsDaten.DistanzRingeValue * CSng(oDaten.oVueg.Value) / 60
                ' The ring spacing set just above is the distance covered in DistanzRingeValue
                ' minutes: value × speed in knots / 60. For example, 15 × 8 / 60 = 2 sm. The label
                ' shows the minutes, not the distance.
                lblDistRinge.Text = Format(clsDaten.DistanzRingeValue, "0") & " min"
            End If

            If oProgSettings.blnZentrumGPS Then

                ' In follow mode each fix becomes the new reference position with the chart kept.
                ' cGeoPos takes longitude as x and latitude as y.
                oEngine.setReferencePos_KeepChart(New cGeoPos(oDaten.oLaenge.Value, oDaten.oBreite.Value))

            End If

            ' The engine's nav data is updated before the point is added to the track and NavDaten
            ' is switched on, so the drawing uses the new position.
            oEngine.NavDaten.SetNavDaten(New cGeoPos(oDaten.oLaenge.Value, oDaten.oBreite.Value), oDaten.oKueg.Value, oDaten.oVueg.Value)

            'Positionsdaten zur Spur hinzufügen
            oEngine.Track.AddPoint(New cGeoPos(oDaten.oLaenge.Value, oDaten.oBreite.Value))
            oEngine.NavDaten.Aktiv = True

            With oDaten
                ' The whole record is passed to the logbook as raw field values, including wind,
                ' depth, HDOP and height.
                oLog.SetNavData( _
                                    .oDatumZeit.Value, _
                                    .oBreite.Value, .oLaenge.Value, .oStatus.Value, _
                                    .oKueg.Value, .oVueg.Value, .oMagnVar.Value, _
                                    .oHDOP.Value, .oHoehe.Value, .oWind_V_Wahrer.Value, _
                                    .oWind_Dir_Wahrer.Value, .oTiefe.Value _
                                )
            End With
        Else
            oEngine.NavDaten.Aktiv = False

        End If
        UpdateKurspilot()

        ' Checks GPSStatus, which DataStatus may have set to valid even when this record's status
        ' is not "A". The direction is (wind + course) mod 360, corrected when negative: 300 + 90
        ' gives 30, and -30 + 10 gives 340.
        If Me.GPSStatus = enumGPSStatus.enValidGPSDaten Then
            With oDaten
                sngWDir = .oWind_Dir_Wahrer.Value
                sngWDir = (sngWDir + .oKueg.Value) Mod 360
                If sngWDir < 0 Then sngWDir = sngWDir + 360
                UcWindControl.NewWindData(.oWind_Dir_Relativ.Value, .oWind_V_Relativ.Value, sngWDir, .oWind_V_Wahrer.Value, .oWassser_V.Value, .oTiefe.Value)
            End With
        Else
            ' Without valid GPS data the wind control is called without any values.
            UcWindControl.NewWindData()
        End If

    End Sub


End Class
