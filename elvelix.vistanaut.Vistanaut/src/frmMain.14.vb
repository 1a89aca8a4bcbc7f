' Partial main form code that drives the floating info panel, track playback controls, alarm-zone
' editing exit and the AIS ship list, all working on the shared oGPS and oEngine objects.
' SetGribInfoItem fills grdInfo row by row, and InfoPanelAnpassen then sizes the grid from its row
' count and places panMoveInfo, so rows must be filled before the panel is fitted. The playback
' handlers change track speed and position on oGPS, and the AIS handlers keep the engine's
' selected ship ID in step with the panel.
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.ChartEngine

Partial Public Class frmMain
    Inherits BelneNix.Form_DK

#Region "Klassen"
    ''' <summary>
    ''' Per-form settings that start with GPS centring off and no submenu or mouse action active.
    ''' </summary>
    Private Class clsProgramSettings
        Public blnZentrumGPS As Boolean = False
        Public udtSubmenu As enumSubmenu = enumSubmenu.enNo
        Public udtMouseaction As enumMouseaction = enumMouseaction.enNo
    End Class

    Public Class clsControlsProLevel
        ''' <summary>
        ''' -1 is the default level before one is assigned.
        ''' </summary>
        Public intLevel As Integer = -1
        Public colColntrols As New Microsoft.VisualBasic.Collection
    End Class
#End Region

#Region "Enumerationen"
    Public Enum enumGPSStatus As Int32
        enKeinSignal = 0
        enInvalidGPSDaten = 1
        enValidGPSDaten = 2
    End Enum

    Private Enum enumNavStatus As Int32
        enNone = 0
        enGPS = 1
        enKoppelNav = 2
        enToernFilm = 3
    End Enum

    ''' <summary>
    ''' Values are fixed explicitly so they stay stable; 1 is not used.
    ''' </summary>
    Private Enum enumMouseaction As Int32
        enNo = 0

        enRoutenWPVerschieben = 2
        enRoutenWPAnhaengen = 3
        enRoutenWPLoeschen = 4
        enRoutenWPEinfuegen = 5

        enWegpunktWPSetzen = 6
        enPeilungSetzen = 7
        enKreuzPeilungPos = 8
        enKreuzPeilungWinkel = 9

        enAlarmzonenPktEinfuegen = 10
        enAlarmzonenPktAnhaengen = 11
        enAlarmzonenPktLoeschen = 12
        enAlarmzonenPktVerschieben = 13

        enTextmarkierungNeu = 14
        enTextmarkierungLoeschen = 15
        enTextmarkierungVerschieben = 16
        enTextmarkierungBearbeiten = 17

        enKoppelNavpositionswahl = 18
    End Enum

    Private Enum enumSubmenu As Int32
        enNo = 0
        enRouten = 1
        enWegpunkt = 2
        enPeilung = 3
        enKreuzpeilung = 4
        enOptionen = 5
        enInfoKoppelnav = 6
        enTextmarkierungen = 7
        enAlarmzonen = 8
    End Enum
#End Region

#Region "Member"

#End Region

#Region "Parameter"

#End Region

#Region "Events"


#End Region

#Region "Methoden"

    ''' <summary>
    ''' Nach dem Timeout-Check der AIS-Schiffe wird das offene Infofeld neu gezeichnet.
    ''' </summary>
    Private Sub ShowInfoSchiff_Refresh()
        If panMoveInfo.Visible Then panMoveInfo.Refresh()
    End Sub

    Private Sub InfoPanelAnpassen(ByVal oPixPos As cPixPos, ByVal blnButtons As Boolean)
        ' Grid height is a fixed 23 pixels per row plus 5, so three rows give 74.
        Dim intRowHeight As Integer = 23
        With grdInfo
            .Height = intRowHeight * .Rows.Count + 5
            .AutoSizeCols(0)
            .AutoSizeCols(1)
            .Width = .Cols(0).Width + .Cols(1).Width + 6
            ' With buttons the grid sits below the title bar; without, it starts 4 pixels from the
            ' top.
            .Top = CInt(IIf(blnButtons, panMoveInfo.TitelHeight, 0)) + 4
        End With
        btnAIS_Liste.Visible = blnButtons
        btnCloseAIS.Visible = blnButtons
        With panMoveInfo
            .TitelBar = blnButtons
            ' The extra TitelHeight + 42 leaves room for the title bar and the button row under
            ' the grid.
            .Height = grdInfo.Height + 8 + CInt(IIf(blnButtons, panMoveInfo.TitelHeight + 42, 0))
            .Width = grdInfo.Width + 8
            Dim sngX As Single = 0
            Dim sngY As Single = 0
            ' The panel opens away from the nearer screen edge: on a 1000-pixel-wide view, a point
            ' at x 700 with a 200-wide panel gives Left 500, so the panel sits to the left of the
            ' point.
            If oPixPos.x > oEngine.dxCore.WidthScreenPixel / 2 Then sngX = -.Width
            If oPixPos.y > oEngine.dxCore.HeightScreenPixel / 2 Then sngY = -.Height
            .Left = CInt(oPixPos.x + sngX)
            .Top = CInt(oPixPos.y + sngY)
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' intRow is passed by reference and advances only for visible items, so hidden items leave no
    ''' empty row; with blnRefreshOnly the row is assumed to exist and only the value column is
    ''' rewritten.
    ''' </summary>
    Private Sub SetGribInfoItem(ByRef intRow As Integer, ByVal blnVisible As Boolean, ByVal strCaption As String, ByVal strText As String, Optional ByVal blnRefreshOnly As Boolean = False)
        If blnVisible Then
            If blnRefreshOnly = False Then
                ' Setting the count to intRow + 1 also drops any rows left over from an earlier,
                ' longer fill.
                grdInfo.Rows.Count = intRow + 1
                grdInfo(intRow, 0) = strCaption
            End If
            grdInfo(intRow, 1) = strText
            intRow = intRow + 1
        End If
    End Sub

    Private Sub tbFilmSpeed_Scroll(sender As Object, e As System.EventArgs) Handles tbFilmSpeed.Scroll
        With tbFilmSpeed
            ' Speed is the slider value as a fraction of its range, e.g. value 25 on a 0 to 100
            ' slider gives 0.25.
            Dim sngSpeed As Single = CSng(.Value) / CSng(.Maximum - .Minimum)
            oGPS.Track_Speed = sngSpeed
        End With
    End Sub

    Private blnTrackScrollBusy As Boolean
    Private intHelper As Integer

    ''' <summary>
    ''' The busy flag makes a nested Scroll, raised while the position is being applied, return at
    ''' once; the Finally block clears it even if oGPS throws.
    ''' </summary>
    Private Sub hscTrackPosition_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles hscTrackPosition.Scroll
        If blnTrackScrollBusy = True Then Exit Sub
        Try
            blnTrackScrollBusy = True
            Dim oDatenquelle As clsGPS.enumGPSDatasource = oGPS.NavDatasource
            ' Position is only pushed when the GPS source is a recorded track.
            If oDatenquelle = clsGPS.enumGPSDatasource.enuTrack Then
                With hscTrackPosition
                    Dim lngPosition As Integer = .Value
                    oGPS.Track_Position = lngPosition
                End With
            End If
        Finally
            blnTrackScrollBusy = False
        End Try
    End Sub

    Private Sub btnFilmStop_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnFilmStop.BeforCheckedChange
        If blnCheckedNew = True Then
            oGPS.Track_Speed = 0
        Else
            ' Unchecking stop re-applies the current slider speed; the scroll handler ignores its
            ' arguments, so Nothing is passed.
            Call tbFilmSpeed_Scroll(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnFilm_TagBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilm_TagBack.Click
        Dim dtmPosition As Date = oGPS.Track_Date
        ' Truncating to midnight before stepping makes the jump land on the start of the previous
        ' day, e.g. 14:30 on a given day becomes 00:00 of the day before.
        dtmPosition = New Date(dtmPosition.Year, dtmPosition.Month, dtmPosition.Day)
        dtmPosition = dtmPosition.AddDays(-1)
        oGPS.Track_Position(dtmPosition) = 0
    End Sub

    Private Sub btnFilm_TagNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilm_TagNext.Click
        Dim dtmPosition As Date = oGPS.Track_Date
        dtmPosition = New Date(dtmPosition.Year, dtmPosition.Month, dtmPosition.Day)
        dtmPosition = dtmPosition.AddDays(1)
        oGPS.Track_Position(dtmPosition) = 0
    End Sub

    Private Sub btnAZ_Aus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAZ_Aus.Click
        ' Only runs while a zone is being edited; the save check happens before the index is
        ' cleared so it still sees the edited zone.
        If oEngine.Alarmzonen.EditIndex <> -1 Then
            Call CheckAlarmzonenSaved("")
            oEngine.Alarmzonen.EditIndex = -1
            Call UpdateAlarmzonenMenu()
        End If
    End Sub

    Private Sub btnKarteZentr_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKarteZentr.EnabledChanged
        ' The map is recentred on GPS whenever this button's enabled state changes.
        Call KarteZentrierenGPS()
    End Sub

    Private Sub btnAIS_Liste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAIS_Liste.Click
        ' The list dialog is modal; afterwards the form reads whichever ship is selected and
        ' reopens its info.
        With New frmAISObjekte(oEngine)
            .ShowDialog()
            .Close()
            .Dispose()
        End With
        Dim oSchiffOld As cAISSchiff = oEngine.AISSchiffe.AISSchiff_ByID(oEngine.AISSchiffe.SelectedID)
        If oSchiffOld IsNot Nothing Then
            Call ShowInfo_AISSchiff(oSchiffOld, False)
        End If
    End Sub

    Private Sub panMoveInfo_Close(ByRef blnCancel As Boolean) Handles panMoveInfo.Close
        panMoveInfo.Visible = False
        ' Clearing the selection to -1 happens only while AIS is active.
        If oEngine.AISSchiffe.Aktiv = True Then oEngine.AISSchiffe.SelectedID = -1
    End Sub

    Private Sub btnCloseAIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseAIS.Click
        panMoveInfo_Close(Nothing)
    End Sub

    Private Sub btnInstrKPNav_Click(sender As Object, e As EventArgs) Handles btnInstrKPNav.Click
    End Sub

    Private Sub btnKPeilung2_Click(sender As Object, e As EventArgs) Handles btnKPeilung2.Click
    End Sub


    Private Sub panKarte_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles panKarte.Paint
    End Sub
#End Region

End Class
