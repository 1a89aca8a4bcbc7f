' Part of the main form: it lays out and toggles the four corner menu areas over panKarte, and
' handles the chart tools' buttons (KreuzPeilung, Textmarkierungen, Alarmzonen, Kartenquelle, AIS,
' Wetter, the Hafenhandbuch and Detailplan dialogs, log film end). Every handler works on shared
' state: oEngine for chart objects and menu areas, oGPS for the data source, clsDaten for
' persisted settings and oProgSettings for the current submenu. Corner menus follow a fixed chain.
' A minimize bar click checks the matching btnMaximaize button. Its CheckedChange handler then
' reads all four buttons through GetMenuStatus and passes the resulting flags to MenuAnpassen,
' which shows or hides the areas and their menu controls.
Option Strict On
Option Explicit On

#Region " Imports "
Imports TeamControls_V2
Imports BelneNix
Imports Layouts
Imports TeamKernel.modtkStandard
Imports TEAM_RegCore
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.Logbuch
Imports elvelix.vistanaut.ChartImport
#End Region

Partial Public Class frmMain
    Inherits Form_DK

    ''' <summary>
    ''' Places the horizontal and vertical minimize bars along the inner edges of each corner area,
    ''' and the four maximize buttons in the corners of panKarte. Sizes come from oEngine.MenuArea,
    ''' so the engine must exist first. StandardSize is assigned before any Top or Left that reads
    ''' .Height or .Width, so those reads see the new size. Example for a 200x150 OL area: the _h
    ''' bar gets Left 0 and width 200, with Top 150 minus its height; the _v bar gets height 150,
    ''' with Left 200 minus its width.
    ''' </summary>
    Private Sub PositioniereMinMaxButtons()

        Const Intbuttonsize As Integer = 18
        ' intAbstandRand is added or subtracted at every edge. At 0, each bar spans its whole area
        ' side and sits flush with the area border.
        Dim intAbstandRand As Integer
        intAbstandRand = 0
        With btnMinimizeOL_h
            .Left = 0 + intAbstandRand
            .StandardSize = New Size(oEngine.MenuArea.R_Width(enumMenuBereich.OL) - 2 * intAbstandRand, Intbuttonsize)
            .Top = oEngine.MenuArea.Size(enumMenuBereich.OL).Height - .Height - intAbstandRand
        End With
        With btnMinimizeOL_v
            .Top = 0 + intAbstandRand
            .StandardSize = New Size(Intbuttonsize, oEngine.MenuArea.R_Height(enumMenuBereich.OL) - 2 * intAbstandRand)
            .Left = oEngine.MenuArea.Size(enumMenuBereich.OL).Width - .Width - intAbstandRand
        End With

        With btnMinimizeUL_h
            .Left = 0 + intAbstandRand
            .StandardSize = New Size(oEngine.MenuArea.R_Width(enumMenuBereich.UL) - 2 * intAbstandRand, Intbuttonsize)
            ' Lower areas are anchored to the bottom of panKarte, so this bar sits on the top edge
            ' of the UL area. Example: panKarte height 600 and UL height 150 give Top 450.
            .Top = panKarte.Height - oEngine.MenuArea.Size(enumMenuBereich.UL).Height + intAbstandRand
        End With
        With btnMinimizeUL_v
            .StandardSize = New Size(Intbuttonsize, oEngine.MenuArea.R_Height(enumMenuBereich.UL) - 2 * intAbstandRand)
            .Left = oEngine.MenuArea.Size(enumMenuBereich.UL).Width - .Width - intAbstandRand
            .Top = panKarte.Height - .Height - intAbstandRand
        End With

        With btnMinimizeOR_h
            .StandardSize = New Size(oEngine.MenuArea.R_Width(enumMenuBereich.OR) - 2 * intAbstandRand, Intbuttonsize)
            .Top = oEngine.MenuArea.Size(enumMenuBereich.OR).Height - .Height - intAbstandRand
            .Left = panKarte.Width - intAbstandRand - .Width
        End With
        With btnMinimizeOR_v
            .Top = 0 + intAbstandRand
            .StandardSize = New Size(Intbuttonsize, oEngine.MenuArea.R_Height(enumMenuBereich.OR) - 2 * intAbstandRand)
            ' Right areas are anchored to the right edge of panKarte, so this vertical bar sits on
            ' the OR area's left edge. Example: panKarte width 800 and OR width 200 give Left 600.
            .Left = panKarte.Width - oEngine.MenuArea.Size(enumMenuBereich.OR).Width + intAbstandRand
        End With

        With btnMinimizeUR_h
            .StandardSize = New Size(oEngine.MenuArea.R_Width(enumMenuBereich.UR) - 2 * intAbstandRand, Intbuttonsize)
            .Left = panKarte.Width - .Width - intAbstandRand
            .Top = panKarte.Height - oEngine.MenuArea.Size(enumMenuBereich.UR).Height + intAbstandRand
        End With
        With btnMinimizeUR_v
            .StandardSize = New Size(Intbuttonsize, oEngine.MenuArea.R_Height(enumMenuBereich.UR) - 2 * intAbstandRand)
            .Left = panKarte.Width - oEngine.MenuArea.Size(enumMenuBereich.UR).Width + intAbstandRand
            .Top = panKarte.Height - .Height - intAbstandRand
        End With
        ' The maximize buttons only get a position here; MenuAnpassen decides their visibility.
        With btnMaximaizeOL
            .Left = 0
            .Top = 0
        End With
        With btnMaximaizeOR
            .Left = panKarte.Width - .Width
            .Top = 0
        End With
        With btnMaximaizeUL
            .Left = 0
            .Top = panKarte.Height - .Height
        End With
        With btnMaximaizeUR
            .Left = panKarte.Width - .Width
            .Top = panKarte.Height - .Height
        End With

    End Sub

    Private Sub panKarte_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panKarte.Resize
        ' Resize can fire before oEngine is assigned, and the bar layout reads MenuArea, so it is
        ' skipped until then. The bottom panels and PositioniereControls do not depend on oEngine
        ' and always run.
        If Not oEngine Is Nothing Then
            PositioniereMinMaxButtons()
        End If
        ' Pins panKoppelNav and panFilm to the bottom of panKarte, inside its border.
        panKoppelNav.Top = panKarte.Height - panKoppelNav.Height - panKarte.BorderWidth
        panFilm.Top = panKarte.Height - panFilm.Height - panKarte.BorderWidth
        PositioniereControls()
    End Sub

    ''' <summary>
    ''' Builds a flag set of the areas to show. A checked maximize button means its area is
    ''' collapsed, so only unchecked buttons add their flag. Example: only btnMaximaizeOR checked
    ''' gives OL Or UL Or UR. All four checked gives 0, and every area is hidden.
    ''' </summary>
    Private Function GetMenuStatus() As enumMenuBereich
        GetMenuStatus = CType(0, enumMenuBereich)
        If Not btnMaximaizeOL.Checked Then
            GetMenuStatus = GetMenuStatus Or enumMenuBereich.OL
        End If
        If Not btnMaximaizeOR.Checked Then
            GetMenuStatus = GetMenuStatus Or enumMenuBereich.OR
        End If
        If Not btnMaximaizeUL.Checked Then
            GetMenuStatus = GetMenuStatus Or enumMenuBereich.UL
        End If
        If Not btnMaximaizeUR.Checked Then
            GetMenuStatus = GetMenuStatus Or enumMenuBereich.UR
        End If
    End Function

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimizeOL_h.Click, _
        btnMinimizeOL_v.Click, btnMinimizeUL_h.Click, btnMinimizeUL_v.Click, btnMinimizeOR_h.Click, btnMinimizeOR_v.Click, _
        btnMinimizeUR_h.Click, btnMinimizeUR_v.Click
        ' Each bar pair maps to one corner. Checking the corner's maximize button raises its
        ' CheckedChange, and that handler does the actual hiding.
        If sender Is btnMinimizeOL_h Or sender Is btnMinimizeOL_v Then
            btnMaximaizeOL.Checked = True
        End If
        If sender Is btnMinimizeOR_h Or sender Is btnMinimizeOR_v Then
            btnMaximaizeOR.Checked = True
        End If
        If sender Is btnMinimizeUR_h Or sender Is btnMinimizeUR_v Then
            btnMaximaizeUR.Checked = True
        End If
        If sender Is btnMinimizeUL_h Or sender Is btnMinimizeUL_v Then
            btnMaximaizeUL.Checked = True
        End If
    End Sub

    Private Sub SetMenuBereichStatus(ByRef udtMenuStatus As enumMenuBereich, ByVal enTyp As enumMenuBereich)
        ' While btnVollbild is checked, every area is hidden whatever the flags say. Otherwise an
        ' area is visible when its flag is present in udtMenuStatus.
        If btnVollbild.Checked Then
            oEngine.MenuArea.Visible(enTyp) = False
        Else
            oEngine.MenuArea.Visible(enTyp) = (enTyp And udtMenuStatus) <> 0
        End If
    End Sub
    Private Sub MenuAnpassen(ByVal udtMenuBereich As enumMenuBereich)

        Dim ctlSim As Windows.Forms.Control
        Dim lblMenu As LabelMenu_DK
        Dim btnMenu As ButtonMenu_DK
        Dim btnMenuCell As CellButtonMenu_DK

        ' The four areas are set first and the engine is flagged for an update. The Sleep then
        ' blocks the UI thread for one second on every call before the menu controls are switched.
        Call SetMenuBereichStatus(udtMenuBereich, enumMenuBereich.OL)
        Call SetMenuBereichStatus(udtMenuBereich, enumMenuBereich.OR)
        Call SetMenuBereichStatus(udtMenuBereich, enumMenuBereich.UL)
        Call SetMenuBereichStatus(udtMenuBereich, enumMenuBereich.UR)
        oEngine.setUpdateFlag()
        System.Threading.Thread.Sleep(1000)

        'Menueoptionen vom Bereich zuweisen
        For Each ctlSim In panKarte.Controls
            ' Only direct children of panKarte are checked, and only the three menu control types.
            ' Each one stays visible if any of its MenuBereich flags is among the shown areas.
            ' This loop uses the flags directly, so btnVollbild does not affect it.
            If TypeOf ctlSim Is LabelMenu_DK Then
                lblMenu = CType(ctlSim, LabelMenu_DK)
                lblMenu.Visible = (lblMenu.MenuBereich And udtMenuBereich) <> 0
            End If
            If TypeOf ctlSim Is ButtonMenu_DK Then
                btnMenu = CType(ctlSim, ButtonMenu_DK)
                btnMenu.Visible = (btnMenu.MenuBereich And udtMenuBereich) <> 0
            End If
            If TypeOf ctlSim Is CellButtonMenu_DK Then
                btnMenuCell = CType(ctlSim, CellButtonMenu_DK)
                btnMenuCell.Visible = (btnMenuCell.MenuBereich And udtMenuBereich) <> 0
            End If
        Next ctlSim
        ' A maximize button is shown only while its area is collapsed, so it serves as the handle
        ' to restore that area.
        btnMaximaizeOL.Visible = btnMaximaizeOL.Checked
        btnMaximaizeOR.Visible = btnMaximaizeOR.Checked
        btnMaximaizeUL.Visible = btnMaximaizeUL.Checked
        btnMaximaizeUR.Visible = btnMaximaizeUR.Checked

    End Sub

    Private Sub btnMaximaize_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnMaximaizeOL.CheckedChange, _
        btnMaximaizeOR.CheckedChange, btnMaximaizeUL.CheckedChange, btnMaximaizeUR.CheckedChange

        Dim udtMenuBereich As enumMenuBereich

        ' The wait cursor covers MenuAnpassen, including its one-second pause.
        udtMenuBereich = GetMenuStatus()
        Me.Cursor = Cursors.WaitCursor
        Call MenuAnpassen(udtMenuBereich)
        sender.Visible = blnChecked
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub panPlanortControl_Close(ByRef blnCancel As Boolean) Handles panMovePlanortControl.Close
        ' Closing the panel unchecks btnInstrPlanort; blnCancel is not set.
        btnInstrPlanort.Checked = False
    End Sub

    Private Sub panPlanortControl_MoveEnd() Handles panMovePlanortControl.MoveEnd
        ' The panel position is written to clsDaten and saved right away, each time a drag ends.
        clsDaten.PlanortControlXPos = panMovePlanortControl.Left
        clsDaten.PlanortControlYPos = panMovePlanortControl.Top
        clsDaten.Save()
    End Sub

    Private Sub btnKPeilungAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKPeilungAus.Click
        'Alle Kreuzpeilungen abschalten
        With oEngine
            ' Both entries are deactivated and their RWK reset to 0 before the menu refresh, so
            ' the menu reads the cleared state.
            .KreuzPeilung1.Aktiv = False
            .KreuzPeilung2.Aktiv = False
            .KreuzPeilung1.RWK = 0
            .KreuzPeilung2.RWK = 0
        End With
        Call UpdateKreuzpeilungMenu()
    End Sub

    Private Sub btnKPeilung_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnKPeilung1.CheckedChange, btnKPeilung2.CheckedChange
        UpdateKreuzpeilungMenu()
    End Sub

    Private Sub UpdateChartObjekteAktiv()
        ' The four chart objects are on only while NavDaten is active and btnChartObjekteAnAus is
        ' checked. In that case each follows its stored clsDaten setting. Otherwise all are
        ' switched off without touching clsDaten, so the stored choices return when both
        ' conditions hold again.
        If oEngine.NavDaten.Aktiv And btnChartObjekteAnAus.Checked Then
            oEngine.Distanzringe.Aktiv = clsDaten.DistanzRingeAktiv
            oEngine.Vorauspeilung.Aktiv = clsDaten.VorauspeilungAktiv
            oEngine.Wendewinkel.Aktiv = clsDaten.WendewinkelAktiv
            oEngine.Track.Aktiv = clsDaten.TrackAktiv
        Else
            oEngine.Distanzringe.Aktiv = False
            oEngine.Vorauspeilung.Aktiv = False
            oEngine.Wendewinkel.Aktiv = False
            oEngine.Track.Aktiv = False
        End If

    End Sub


    Private Sub oEngine_NavDaten_AktivChanged(ByVal blnAktiv As Boolean) Handles oEngine.NavDaten_AktivChanged
        ' Re-runs the rule above whenever the engine reports a change in NavDaten activity.
        UpdateChartObjekteAktiv()
    End Sub

    Private Sub btnMessen_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnMessen.CheckedChange
        ' Unchecking switches the Messstock off; checking does not switch it on here.
        If Not blnChecked Then
            oEngine.Messstock.Aktiv = False
        End If
    End Sub

    Private Sub btnPositionTM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTM_NeuPos.Click
        Dim pos As New cGeoPos
        ' The text marker dialog starts at geoRefpunkt. A marker is added only when the dialog
        ' returns True.
        pos = oEngine.geoRefpunkt
        Dim strText As String = ""
        If clsYNP4.FormTextmarkierung(strText, pos, True) Then
            oEngine.Textmarkierungen.AddNew(pos, strText)
        End If
    End Sub

    Private Sub btnKPeilungWinkel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKPeilungWinkel.Click
        Dim sng As Single
        ' KreuzPeilung1 is used when btnKPeilung1 is checked and KreuzPeilung1 is active;
        ' otherwise KreuzPeilung2 is used if active. If neither applies, sng stays 0.
        If btnKPeilung1.Checked And oEngine.KreuzPeilung1.Aktiv Then
            sng = oEngine.KreuzPeilung1.RWK
        Else
            If oEngine.KreuzPeilung2.Aktiv Then
                sng = oEngine.KreuzPeilung2.RWK
            End If
        End If
        ' The dialog works with the reciprocal angle, and the result is turned back before
        ' storing. Example: RWK 30 is shown as 210; if the user enters 215, 35 is stored. An entry
        ' of 250 gives 430 Mod 360 = 70.
        sng = (sng + 180) Mod 360
        Dim blnSuccess As Boolean = clsYNP4.FormRWK(sng)
        If blnSuccess Then
            sng = (sng + 180) Mod 360
            If btnKPeilung1.Checked And oEngine.KreuzPeilung1.Aktiv Then
                oEngine.KreuzPeilung1.RWK = sng
            Else
                If oEngine.KreuzPeilung2.Aktiv Then
                    oEngine.KreuzPeilung2.RWK = sng
                End If
            End If
            ' CalcKreuzpeilung runs after any successful dialog, even when no entry was active to
            ' receive the angle.
            CalcKreuzpeilung()
        End If
    End Sub

    Private Sub btnKPeilung_Pos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim pos As cGeoPos
        ' The position dialog is prefilled with the selected entry's position if that entry is
        ' active, otherwise with geoRefpunkt. Selection here depends only on btnKPeilung1.
        pos = oEngine.geoRefpunkt
        If btnKPeilung1.Checked Then
            If oEngine.KreuzPeilung1.Aktiv Then
                pos = oEngine.KreuzPeilung1.Position
            End If
        Else
            If oEngine.KreuzPeilung2.Aktiv Then
                pos = oEngine.KreuzPeilung2.Position
            End If
        End If

        'hole Peilungsposition
        If clsYNP4.FormPosition(pos) Then
            'speichere Peilungsposition
            If btnKPeilung1.Checked Then
                ' Storing a position also activates the entry, even if it was inactive before.
                oEngine.KreuzPeilung1.Position = pos
                oEngine.KreuzPeilung1.Aktiv = True
            Else
                oEngine.KreuzPeilung2.Position = pos
                oEngine.KreuzPeilung2.Aktiv = True
            End If
            Call UpdateKreuzpeilungMenu()
        End If

    End Sub

    Private Sub btnNavionics_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnNavionics.BeforCheckedChange
        Dim udtKartenquelle As enumKartenquelle
        ' The requested Kartenquelle is assigned and then read back. If the engine kept another
        ' source, the check change is cancelled so the button stays in step with the engine. The
        ' image is set to dk_logo when checked and to navionics when unchecked.
        If blnCheckedNew Then
            udtKartenquelle = enumKartenquelle.Navionics
            oEngine.Kartenquelle = udtKartenquelle
            If oEngine.Kartenquelle <> udtKartenquelle Then
                blnCancel = True
            Else
                btnNavionics.Image = My.Resources.dk_logo
            End If
        Else
            udtKartenquelle = enumKartenquelle.Vista
            oEngine.Kartenquelle = udtKartenquelle
            If oEngine.Kartenquelle <> udtKartenquelle Then
                blnCancel = True
            Else
                btnNavionics.Image = My.Resources.navionics
            End If
        End If

    End Sub

    Private Sub btnTM_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTM_Info.Click
        clsYNP4.FormTextmarkierung(oEngine)
    End Sub

    Private Sub btnAT_AddPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAT_AddPos.Click
        Dim pos As cGeoPos
        pos = oEngine.geoRefpunkt
        If clsYNP4.FormPosition(pos) Then
            ' With no zone being edited, a new zone is created and its index returned by AddNew
            ' becomes the edit index, so AlarmZoneEdit then points at it.
            If oEngine.Alarmzonen.AlarmZoneEdit Is Nothing Then
                'neue Alarmzone anlegen
                oEngine.Alarmzonen.EditIndex = oEngine.Alarmzonen.AddNew
            End If
            oEngine.Alarmzonen.AlarmZoneEdit.Add(pos)
            ' Marking the zone unsaved after each added point lets later save checks see pending
            ' changes.
            oEngine.Alarmzonen.AlarmZoneEdit.Saved = False
            Call UpdateAlarmzonenMenu()
        End If
    End Sub

    Private Sub btnAZ_SaveClick_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAZ_Save.Click
        Call AlarmzonseSave()
    End Sub

    Private Function AlarmzonseSave() As Boolean
        ' Returns True when there is no zone being edited, or when the zone already has a DB_ID
        ' and is written with SaveDB. A new zone (DB_ID -1) goes through the frmAlarmzonen dialog,
        ' and the result is False unless that dialog ends with OK. Only that OK path marks the
        ' zone saved and ends editing with EditIndex -1.
        AlarmzonseSave = True
        Dim ZoneEdit As cAlarmZone = oEngine.Alarmzonen.AlarmZoneEdit
        If ZoneEdit Is Nothing Then
            Exit Function
        End If
        If ZoneEdit.DB_ID <> -1 Then
            ZoneEdit.SaveDB()
        Else
            AlarmzonseSave = False
            Dim frmTemp As frmAlarmzonen
            frmTemp = New frmAlarmzonen(oEngine, ZoneEdit.Name)
            frmTemp.ShowDialog()
            If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                ZoneEdit.Saved = True
                oEngine.Alarmzonen.EditIndex = -1
                Call UpdateAlarmzonenMenu()
                AlarmzonseSave = True
            End If
            frmTemp.Close()
            frmTemp.Dispose()
            frmTemp = Nothing
        End If
    End Function

    Private Sub btnAZ_LoadClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAZ_Load.Click
        Dim frmTemp As New frmAlarmzonen(oEngine)
        frmTemp.ShowDialog()
        If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Picking a different zone first runs CheckAlarmzonenSaved on the current one, before
            ' EditIndex is switched away from it.
            If oEngine.Alarmzonen.EditIndex <> frmTemp.intEditIndex Then
                CheckAlarmzonenSaved(My.Resources.AlarmZonenSave_Neu)
            End If
            oEngine.Alarmzonen.EditIndex = frmTemp.intEditIndex
            Call UpdateAlarmzonenMenu()
        End If
        ' This check runs even when the dialog was cancelled. An edit index at or past Anzahl, for
        ' example 3 with Anzahl 3, is reset to -1.
        If oEngine.Alarmzonen.EditIndex >= oEngine.Alarmzonen.Anzahl Then
            oEngine.Alarmzonen.EditIndex = -1
            Call UpdateAlarmzonenMenu()
        End If
        frmTemp.Close()
        frmTemp.Dispose()
        frmTemp = Nothing
    End Sub

    Private Sub btnAZ_Close_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnAZ_Close.CheckedChange
        If Not oEngine.Alarmzonen.AlarmZoneEdit Is Nothing Then
            ' A zone can be closed only with at least three points. With two or fewer, a close
            ' request returns without changing the zone, while unclosing is always applied.
            If oEngine.Alarmzonen.AlarmZoneEdit.AnzahlPunkte <= 2 And blnChecked Then Exit Sub
            oEngine.Alarmzonen.AlarmZoneEdit.Closed = blnChecked
            Call UpdateAlarmzonenMenu()
        End If
    End Sub

    Private Sub btnAIS_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnAIS.BeforCheckedChange
        If blnCheckedNew Then
            ' Same read-back pattern as the Kartenquelle: if oGPS does not take the requested AIS
            ' state, the check change is cancelled.
            oGPS.Active_AIS = True
            If Not oGPS.Active_AIS Then blnCancel = True
        Else
            oGPS.Active_AIS = False
            If oGPS.Active_AIS Then blnCancel = True
        End If
    End Sub

    Private Sub btnAIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAIS.Click
    End Sub

    Private Sub btnWetterStroemung_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnWetterStroemung.CheckedChange
        Me.Cursor = Cursors.WaitCursor

        oEngine.Wetter.Aktiv = blnChecked
        panMoveGRIB.Visible = blnChecked
        If oEngine.Wetter.Aktiv Then
            ' Switching weather on resets TimeID to 0 for the current map region, between
            ' MapRegionGeoOL and MapRegionGeoUR, before the GRIB menu is refreshed.
            oEngine.Wetter.TimeID(oEngine.MapRegionGeoOL, oEngine.MapRegionGeoUR) = 0
            UpdateGRIBMenue()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnWetterStroemung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWetterStroemung.Click
    End Sub

    Private Sub btnHafenhandbuch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHafenhandbuch.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmTemp As Hafenhandbuch.frmHafenhandbuch
        ' The dialog opens at the NavDaten position when it is valid, otherwise at geoRefpunkt.
        If oEngine.NavDaten.NavDaten_Valid Then
            frmTemp = New elvelix.vistanaut.Hafenhandbuch.frmHafenhandbuch(oEngine.NavDaten.Position.x, oEngine.NavDaten.Position.y)
        Else
            frmTemp = New elvelix.vistanaut.Hafenhandbuch.frmHafenhandbuch(oEngine.geoRefpunkt.x, oEngine.geoRefpunkt.y)
        End If
        ' The cursor is reset before ShowDialog, so the modal dialog is not shown with the wait
        ' cursor.
        Me.Cursor = Cursors.Default
        frmTemp.ShowDialog()
        If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
            ' On OK, KartenausrichtungGPS is turned off first. Then the reference position moves
            ' to the returned coordinates, with sngLgRet as x and sngBgRet as y, matching the x, y
            ' order passed in.
            clsYNP4.KartenausrichtungGPS = False
            ' of Gps off
            oEngine.setReferencePos_KeepChart(New cGeoPos(frmTemp.sngLgRet, frmTemp.sngBgRet))
        End If
        frmTemp.Dispose()

    End Sub

    Private Sub btnDetailplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailplan.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmTemp As Detailplaene.frmDetPlan
        ' Same flow as the Hafenhandbuch dialog: start at the valid NavDaten position or
        ' geoRefpunkt, and on OK turn off KartenausrichtungGPS and move the reference position.
        If oEngine.NavDaten.NavDaten_Valid Then
            frmTemp = New elvelix.vistanaut.Detailplaene.frmDetPlan(oEngine.NavDaten.Position.x, oEngine.NavDaten.Position.y)
        Else
            frmTemp = New elvelix.vistanaut.Detailplaene.frmDetPlan(oEngine.geoRefpunkt.x, oEngine.geoRefpunkt.y)
        End If
        Me.Cursor = Cursors.Default
        frmTemp.ShowDialog()
        If frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
            clsYNP4.KartenausrichtungGPS = False
            ' of Gps off
            oEngine.setReferencePos_KeepChart(New cGeoPos(frmTemp.sngLgRet, frmTemp.sngBgRet))
        End If
        frmTemp.Dispose()
    End Sub

    Private Sub panOptionen_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panOptionen.SizeChanged
        With lblDistRinge
            ' The label fills the gap between the minus and plus buttons. Example: minus at Left
            ' 10 with Width 30 and plus at Left 150 give the label Left 40 and Width 110.
            .Left = btnDRingeMinus.Left + btnDRingeMinus.Width
            .Width = btnDRingePlus.Left - .Left
        End With
    End Sub

    Private Sub panIntro_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panIntro.SizeChanged
        With panIntroBild
            ' Centres panIntroBild in panIntro. Example: a 400-wide image in an 800-wide panel
            ' gets Left 200.
            .Left = CInt((panIntro.Width - .Width) / 2)
            .Top = CInt((panIntro.Height - .Height) / 2)
        End With
    End Sub

    Private Sub btnKoppel_VuegP_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKoppel_VuegP.LocationChanged
        With LblVueG
            ' The label is centred on the button and then moved down by 2 * sngHeightFaktor. Both
            ' the location and size events use the same formula, so the label follows the button
            ' either way. Example: button Top 100 and Height 40, label Height 20 and factor 1.5
            ' give 100 + 10 + 3 = 113.
            .Top = btnKoppel_VuegP.Top + _
                CInt(CDbl((btnKoppel_VuegP.Height - .Height)) / 2) + CInt(2 * sngHeightFaktor)
        End With
    End Sub
    Private Sub btnKoppel_VuegP_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKoppel_VuegP.SizeChanged
        With LblVueG
            .Top = btnKoppel_VuegP.Top + _
                CInt(CDbl((btnKoppel_VuegP.Height - .Height)) / 2) + CInt(2 * sngHeightFaktor)
        End With
    End Sub


    Private Sub btnKoppel_kuegP_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKoppel_KuegP.LocationChanged
        With LblKueG
            ' Same centring as for LblVueG, but shifted up instead. The same numbers give 100 + 10
            ' - 3 = 107.
            .Top = btnKoppel_KuegP.Top + _
                CInt(CDbl((btnKoppel_KuegP.Height - .Height)) / 2) - CInt(2 * sngHeightFaktor)
        End With
    End Sub

    Private Sub btnKoppel_kuegP_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKoppel_KuegP.SizeChanged
        With LblKueG
            .Top = btnKoppel_KuegP.Top + _
                CInt(CDbl((btnKoppel_KuegP.Height - .Height)) / 2) - CInt(2 * sngHeightFaktor)
        End With
    End Sub

    Private Sub UcKP_AnsteuernWP(ByVal intNr As Integer) Handles UcKP.AnsteuernWP, UcKP_Objekt.AnsteuernWP
        ' intNr is 1-based, while the route takes a 0-based index. Both controls raise the same
        ' event and share this handler.
        oEngine.Route.AnsteuernWegpunkt(oEngine.NavDaten.Position) = intNr - 1
    End Sub

    Private Sub panKreuzPeilung_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panKreuzPeilung.SizeChanged

    End Sub

    Private Sub btnKreuzPeilung2Koppel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKreuzPeilung2Koppel.Click
        ' berechne Kreuzpeilung
        Dim pos As cGeoPos = CalcKreuzpeilung()
        ' CalcKreuzpeilung returns Nothing when no position can be computed, and then nothing
        ' changes.
        If pos Is Nothing Then
            Exit Sub
        End If

        With oEngine
            'lösche alle Kreuzpeilungen
            .KreuzPeilung1.Aktiv = False
            .KreuzPeilung2.Aktiv = False
            .KreuzPeilung1.RWK = 0
            .KreuzPeilung2.RWK = 0
        End With
        ' Button 1 is left selected and button 2 cleared, so the bearing tool restarts at its
        ' first entry.
        btnKPeilung2.Checked = False
        btnKPeilung1.Checked = True
        Call UpdateKreuzpeilungMenu()
        btnKreuzPeilung.Checked = False
        ' ToWGS84 is called on pos before its x and y are handed to oGPS as the KoppelNav start
        ' position.
        pos.ToWGS84()
        oGPS.setKN_Position(pos.x, pos.y)
        ' Navigation data is switched off, and mouse action and submenu are reset, before
        ' btnKoppelNav is checked, so the switch starts from a neutral menu state.
        oGPS.NavDatasource = clsGPS.enumGPSDatasource.Keine_Navigation
        oProgSettings.udtMouseaction = enumMouseaction.enNo
        oProgSettings.udtSubmenu = enumSubmenu.enNo
        Call UpdateMenu(oProgSettings.udtSubmenu)
        btnGPS.Checked = False
        btnKoppelNav.Checked = True
    End Sub

    Private Sub oEngine_On_InitNavionics(ByRef strFilename As String, ByRef strCode As String, ByRef blnCancel As Boolean) Handles oEngine.On_InitNavionics
        ' Answers the engine's request through the ByRef arguments. Filename and code are filled
        ' only on OK; any other result sets blnCancel and leaves them unchanged. The form is
        ' disposed in both branches.
        Dim frmTemp As New frmNavionicsInit(oEngine.Navionics, "")
        frmTemp.ShowDialog()
        With frmTemp
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                blnCancel = False
                strFilename = .strChartFile
                strCode = .strCode
                frmTemp.Dispose()
            Else
                frmTemp.Dispose()
                blnCancel = True
            End If
        End With
    End Sub

    Private Sub oLog_OnFilmEnde() Handles oLog.OnFilmEnde
        ' When log playback ends, the GPS and KoppelNav buttons are enabled again and the travel
        ' status is refreshed. The track is reset before the data source returns to
        ' Original_Datensatz, so no recorded points stay on the track.
        btnGPS.Enabled = True
        btnKoppelNav.Enabled = True
        Call oGPS_FahrtStatusChange()
        oEngine.Track.Reset()
        oGPS.NavDatasource = clsGPS.enumGPSDatasource.Original_Datensatz
        Call UpdateMenu(oProgSettings.udtSubmenu)

    End Sub
End Class
