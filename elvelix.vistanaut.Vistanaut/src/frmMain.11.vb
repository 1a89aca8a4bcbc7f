' Handles the main form's toolbar: toggle buttons open a submenu, tool buttons choose how later
' chart clicks are read, and click handlers open modal dialogs and copy their results into the
' chart engine. Each submenu toggle follows one pattern: it passes itself to CheckButtonsAnpassen,
' checks a default tool, writes oProgSettings.udtSubmenu and finishes with UpdateMenu. The
' alarm-zone and text-mark tool groups share one handler per group, which sets
' oProgSettings.udtMouseaction from the button that was checked. oEngine, oGPS and oProgSettings
' are the shared state read and written by nearly every handler.
Partial Public Class frmMain
    Inherits BelneNix.Form_DK

    Private f As Integer

#Region "Alarmzonen"
    ''' <summary>
    ''' On check, btnAZ_AddEnd becomes the default tool and the alarm-zone layer is forced visible
    ''' for editing. On uncheck, all four tools are cleared, then layer visibility goes back to the
    ''' configured value Config.clsDaten.Alarmzonen. UpdateMenu and UpdateAlarmzonenMenu run in both
    ''' branches.
    ''' </summary>
    Private Sub btnAlarmZonen_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnAlarmZonen.CheckedChange
        If blnChecked Then
            CheckButtonsAnpassen(btnAlarmZonen)
            btnAZ_AddEnd.Checked = True
            oProgSettings.udtSubmenu = enumSubmenu.enAlarmzonen
            oEngine.Alarmzonen.Aktiv = True
            oEngine.Alarmzonen.Aktiv = True

        Else
            btnAZ_AddEnd.Checked = False
            btnAZ_AddMdl.Checked = False
            btnAZ_Del.Checked = False
            btnAZ_Move.Checked = False
            ' The save prompt runs while EditIndex still holds the zone being edited; EditIndex is
            ' reset to -1 only afterwards.
            CheckAlarmzonenSaved(My.Resources.AlarmZonenSave_Menu)
            oEngine.Alarmzonen.EditIndex = -1
            UpdateAlarmzonenMenu()
            oEngine.Alarmzonen.Aktiv = Config.clsDaten.Alarmzonen
            oProgSettings.udtSubmenu = enumSubmenu.enNo
            oEngine.Alarmzonen.Aktiv = Config.clsDaten.Alarmzonen

        End If
        UpdateMenu(oProgSettings.udtSubmenu)
        UpdateAlarmzonenMenu()

    End Sub

#End Region

#Region "Textmarkierungen"
    ''' <summary>
    ''' Same pattern as the alarm zones: the new-mark tool is the default, and on uncheck the layer
    ''' falls back to Config.clsDaten.Textmarkierungen.
    ''' </summary>
    Private Sub btnTextmarkierungen_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnTextmarkierungen.CheckedChange
        If blnChecked Then
            CheckButtonsAnpassen(btnTextmarkierungen)
            btnTM_Neu.Checked = True
            oProgSettings.udtSubmenu = enumSubmenu.enTextmarkierungen
            oEngine.Textmarkierungen.Aktiv = True

        Else
            btnTM_Neu.Checked = False
            btnTM_Del.Checked = False
            btnTM_Move.Checked = False
            btnTM_Change.Checked = False
            oProgSettings.udtSubmenu = enumSubmenu.enNo
            oEngine.Textmarkierungen.Aktiv = Config.clsDaten.Textmarkierungen

        End If
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub
#End Region

#Region "Wegpunkt"
    ''' <summary>
    ''' The waypoint submenu has only one tool, btnWP_Add, and toggles no engine layer.
    ''' </summary>
    Private Sub btnWegpunkte_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnWegpunkte.CheckedChange
        If blnChecked Then
            CheckButtonsAnpassen(btnWegpunkte)
            btnWP_Add.Checked = True
            oProgSettings.udtSubmenu = enumSubmenu.enWegpunkt

        Else
            btnWP_Add.Checked = False
            oProgSettings.udtSubmenu = enumSubmenu.enNo

        End If
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub
#End Region

#Region "Peilung"
    ''' <summary>
    ''' Opening the bearing submenu makes picking the angle with the mouse the default tool.
    ''' </summary>
    Private Sub btnPeilung_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnPeilung.CheckedChange
        If blnChecked Then
            CheckButtonsAnpassen(btnPeilung)
            btnPeilungWinkelMaus.Checked = True
            oProgSettings.udtSubmenu = enumSubmenu.enPeilung

        Else
            btnPeilungWinkelMaus.Checked = False
            oProgSettings.udtSubmenu = enumSubmenu.enNo

        End If
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub

    ''' <summary>
    ''' CalcKreuzpeilung runs first, before the submenu state is set and UpdateKreuzpeilungMenu
    ''' refreshes it; the mouse position tool is checked last.
    ''' </summary>
    Private Sub btnKreuzPeilung_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnKreuzPeilung.CheckedChange
        If blnChecked Then
            CalcKreuzpeilung()
            CheckButtonsAnpassen(btnKreuzPeilung)
            oProgSettings.udtSubmenu = enumSubmenu.enKreuzpeilung
            UpdateKreuzpeilungMenu()
            btnKPeilung_PosMaus.Checked = True

        Else
            oProgSettings.udtSubmenu = enumSubmenu.enNo
            btnKPeilung_PosMaus.Checked = False

        End If
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub

    ''' <summary>
    ''' Runs before the check state changes. Only a switch to checked is tested: without valid GPS
    ''' data the user gets a message and blnCancel is set to True to refuse the change. Unchecking
    ''' is never refused.
    ''' </summary>
    Private Sub btnPeilungGPSBezug_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnPeilungGPSBezug.BeforCheckedChange
        If blnCheckedNew Then
            If GPSStatus <> enumGPSStatus.enValidGPSDaten Then
                BelneNix.Msg_DK.Message(My.Resources.Msg_GPSReferenzNichtMoeglich, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                blnCancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the button's Checked state, not blnChecked. The bearing origin is the current
    ''' navigation position when checked, otherwise the chart reference point geoRefpunkt.
    ''' </summary>
    Private Sub btnPeilungGPSBezug_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnPeilungGPSBezug.CheckedChange
        If btnPeilungGPSBezug.Checked Then
            oEngine.Peilung.Position = oEngine.NavDaten.Position
        Else
            oEngine.Peilung.Position = oEngine.geoRefpunkt
        End If

    End Sub
#End Region

#Region "Optionen"
    ''' <summary>
    ''' The options submenu has no default tool, so only the submenu state changes.
    ''' </summary>
    Private Sub btnOptionen_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnOptionen.CheckedChange
        If blnChecked Then
            CheckButtonsAnpassen(btnOptionen)
            oProgSettings.udtSubmenu = enumSubmenu.enOptionen
        Else
            oProgSettings.udtSubmenu = enumSubmenu.enNo
        End If

        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub
#End Region

#Region "Alarmzonen"
    ''' <summary>
    ''' One handler for all four alarm-zone tools. A newly checked button picks its mouse action by
    ''' object identity. The last line resets the action to enNo only when none of the four is
    ''' checked, so unchecking one tool while another stays checked keeps the other's action.
    ''' </summary>
    Private Sub btnAZ_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) _
    Handles btnAZ_Move.CheckedChange, btnAZ_Del.CheckedChange, btnAZ_AddEnd.CheckedChange, btnAZ_AddMdl.CheckedChange
        ControlChecked(colMnuAlarmzonen, sender)

        If sender.Checked Then
            If sender Is btnAZ_AddMdl Then
                oProgSettings.udtMouseaction = enumMouseaction.enAlarmzonenPktEinfuegen
            ElseIf sender Is btnAZ_AddEnd Then
                oProgSettings.udtMouseaction = enumMouseaction.enAlarmzonenPktAnhaengen
            ElseIf sender Is btnAZ_Del Then
                oProgSettings.udtMouseaction = enumMouseaction.enAlarmzonenPktLoeschen
            ElseIf sender Is btnAZ_Move Then
                oProgSettings.udtMouseaction = enumMouseaction.enAlarmzonenPktVerschieben
            End If
        End If

        If Not btnAZ_AddMdl.Checked And Not btnAZ_AddEnd.Checked And Not btnAZ_Del.Checked And Not btnAZ_Move.Checked Then oProgSettings.udtMouseaction = enumMouseaction.enNo

    End Sub
#End Region

#Region "Textmarkierungen"
    ''' <summary>
    ''' Same scheme as the alarm-zone tools, with the four text-mark tools and their mouse actions.
    ''' </summary>
    Private Sub btnTM_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) _
    Handles btnTM_Neu.CheckedChange, btnTM_Del.CheckedChange, btnTM_Move.CheckedChange, btnTM_Change.CheckedChange
        ControlChecked(colMnuTextmarkierungen, sender)

        If sender.Checked Then
            If sender Is btnTM_Neu Then
                oProgSettings.udtMouseaction = enumMouseaction.enTextmarkierungNeu
            ElseIf sender Is btnTM_Del Then
                oProgSettings.udtMouseaction = enumMouseaction.enTextmarkierungLoeschen
            ElseIf sender Is btnTM_Move Then
                oProgSettings.udtMouseaction = enumMouseaction.enTextmarkierungVerschieben
            ElseIf sender Is btnTM_Change Then
                oProgSettings.udtMouseaction = enumMouseaction.enTextmarkierungBearbeiten
            End If
        End If

        If Not btnTM_Neu.Checked And Not btnTM_Del.Checked And Not btnTM_Change.Checked And Not btnTM_Move.Checked Then oProgSettings.udtMouseaction = enumMouseaction.enNo

    End Sub
#End Region

    ''' <summary>
    ''' Masstab_Plus and Masstab_Minus give a chart index. lngKarteI stays -1 if the sender is
    ''' neither button, and any negative result changes nothing. For an index of 0 or more, that
    ''' chart's file becomes the reference chart with no position given, and zoom is reset to 1. For
    ''' example, if Masstab_Plus returns -1, the current chart and zoom stay as they are.
    ''' </summary>
    Private Sub BtnMassstab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMassstabPlus.Click, BtnMassstabMinus.Click
        Dim lngKarteI As Integer = -1
        If sender Is btnMassstabPlus Then lngKarteI = oEngine.PosKarten.Masstab_Plus
        If sender Is BtnMassstabMinus Then lngKarteI = oEngine.PosKarten.Masstab_Minus

        If lngKarteI >= 0 Then
            Dim strDatei As String = oEngine.PosKarten.Karte(lngKarteI).strDateiname
            oEngine.setReferencePos(Nothing, strDatei)
            oEngine.Zoomfaktor = 1

        End If

    End Sub

    Private Sub btnNavKarte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNavKarte.Click
        oEngine.setReferencePos_MassstabMin(Nothing)

    End Sub

    ''' <summary>
    ''' blnCloseForm is set before Close; TimerInit_Tick reads the same flag.
    ''' </summary>
    Private Sub btnEnde_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnde.Click
        If BelneNix.Msg_DK.Message(My.Resources.Programm_Beenden, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub

        blnCloseForm = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' The dialog starts from the current reference point and edits geoPos; Cancel leaves
    ''' everything unchanged. GPS chart alignment is switched off before the chart moves to the new
    ''' position, and the current chart is kept.
    ''' </summary>
    Private Sub btnPosition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPosition.Click
        Dim geoPos As VistaCore.cGeoPos = oEngine.geoRefpunkt
        If Not clsYNP4.FormPosition(geoPos) Then Exit Sub

        clsYNP4.KartenausrichtungGPS = False
        oEngine.setReferencePos_KeepChart(geoPos)

    End Sub

    ''' <summary>
    ''' Returns -1 if the position dialog was cancelled. Returns 0 if the user chose to pick the
    ''' position on the chart (blnCenter). Returns 1 if a typed position was applied to both the
    ''' engine's navigation data and the dead-reckoning position in oGPS. The dialog is seeded with
    ''' the current navigation position when valid, otherwise the chart reference point, along with
    ''' the oKueg and oVueg values from oGPS.KNDaten.
    ''' </summary>
    Private Function GetPositionKoppelNav() As Integer
        Dim blnCenter As Boolean
        Dim geoRef As VistaCore.cGeoPos
        If oEngine.NavDaten.NavDaten_Valid Then
            geoRef = oEngine.NavDaten.Position
        Else
            geoRef = oEngine.geoRefpunkt
        End If


        Dim blnRet As Boolean = clsYNP4.FormPosition(geoRef, blnCenter, oGPS.KNDaten.oKueg.Value, oGPS.KNDaten.oVueg.Value)

        If Not blnRet Then
            Return -1

        ElseIf blnCenter Then
            ' The chart-centering button is switched off before 0 is returned.
            btnKarteZentr.Checked = False
            Return 0

        Else
            oEngine.NavDaten.SetNavDaten(geoRef)
            oGPS.setKN_Position(geoRef.x, geoRef.y)

            Return 1

        End If

    End Function

    ''' <summary>
    ''' Result 0 enters chart position picking: the enKoppelNavpositionswahl mouse action and the
    ''' enInfoKoppelnav submenu, which btnKoppelNavPosWahlEnde_Click completes. Result 1 ends a
    ''' picking mode that is still active. Result -1 changes nothing.
    ''' </summary>
    Private Sub btnPosition_Koppel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPosition_Koppel.Click
        Dim lngRet As Integer = GetPositionKoppelNav()
        If lngRet = -1 Then Exit Sub

        If lngRet = 0 Then
            CheckButtonsAnpassen(Nothing)
            oProgSettings.udtMouseaction = enumMouseaction.enKoppelNavpositionswahl
            oProgSettings.udtSubmenu = enumSubmenu.enInfoKoppelnav

        ElseIf oProgSettings.udtMouseaction = enumMouseaction.enKoppelNavpositionswahl Then
            oProgSettings.udtMouseaction = enumMouseaction.enNo

        End If
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub

    ''' <summary>
    ''' The entered position replaces the active waypoint, with WPNummer 0. The waypoint is
    ''' activated, and btnWP_Aus is enabled.
    ''' </summary>
    Private Sub btnPositionWP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPositionWP.Click
        Dim geoPos As VistaCore.cGeoPos = oEngine.geoRefpunkt
        If Not clsYNP4.FormPosition(geoPos) Then Exit Sub

        oEngine.Wegpunkt.Position = geoPos
        oEngine.Wegpunkt.WPNummer = 0
        oEngine.Wegpunkt.Aktiv = True
        btnWP_Aus.Enabled = True

    End Sub

    ''' <summary>
    ''' If the route is not active, its old points are deleted first, so a typed point starts a new
    ''' route instead of extending a hidden one.
    ''' </summary>
    Private Sub btnRoute_PktAddPos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRoute_PktAddPos.Click
        Dim geoPos As VistaCore.cGeoPos = oEngine.geoRefpunkt
        If Not clsYNP4.FormPosition(geoPos) Then Exit Sub

        If Not oEngine.Route.Aktiv Then
            oEngine.Route.DeleteAll()
            oEngine.Route.Aktiv = True
        End If

        oEngine.Route.Add(geoPos, -1)

    End Sub

    ''' <summary>
    ''' With the GPS reference checked the origin is the navigation position, and the method returns
    ''' silently when that is invalid; otherwise the origin is the chart reference point. The dialog
    ''' is prefilled with the current bearing when one is active, else 0. Position, RWK and Aktiv
    ''' are written only after the dialog confirms.
    ''' </summary>
    Private Sub btnPeilungWinkel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeilungWinkel.Click
        Dim geoPos As VistaCore.cGeoPos
        If btnPeilungGPSBezug.Checked Then
            If Not oEngine.NavDaten.NavDaten_Valid Then Exit Sub
            geoPos = oEngine.NavDaten.Position
        Else
            geoPos = oEngine.geoRefpunkt
        End If

        Dim sngRWK As Single
        If Not oEngine.Peilung.Aktiv Then
            sngRWK = 0

        Else
            sngRWK = oEngine.Peilung.RWK

        End If

        If Not clsYNP4.FormRWK(sngRWK) Then Exit Sub

        oEngine.Peilung.Position = geoPos
        oEngine.Peilung.RWK = sngRWK
        oEngine.Peilung.Aktiv = True

    End Sub

    Private Sub btnPeilungKursAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeilungKursAus.Click
        oEngine.Peilung.Aktiv = False

    End Sub

    ''' <summary>
    ''' The loaded route is copied into oEngine.Route only on OK. When blnZumGPS was set, the route
    ''' info dialog opens after this dialog has been disposed.
    ''' </summary>
    Private Sub btnRoute_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoute_Load.Click
        Dim oFormRW As New frmRouten(frmRouten.enumTyp.enLoad, oEngine.Route, oGPS, oEngine, oKurspilot)
        Dim blnNavzoom As Boolean = False
        oFormRW.ShowDialog()

        If oFormRW.DialogResult = DialogResult.OK Then
            oFormRW.oRoute.CopyTo(oEngine.Route)
            blnNavzoom = oFormRW.blnZumGPS

        End If
        oFormRW.Dispose()
        oFormRW = Nothing

        If blnNavzoom Then btnRoute_Info_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens nothing for an empty or inactive route; Or evaluates both tests.
    ''' </summary>
    Private Sub btnRoute_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoute_Info.Click
        If oEngine.Route.AnzahlWegpunkte = 0 Or Not oEngine.Route.Aktiv Then Exit Sub

        Dim oFormRW As New frmRouten(frmRouten.enumTyp.enInfo, oEngine.Route, oGPS, oEngine, oKurspilot)
        oFormRW.ShowDialog()
        oFormRW.Close()
        oFormRW.Dispose()
        oFormRW = Nothing
    End Sub

    ''' <summary>
    ''' Same guard as the info dialog: an empty or inactive route is not offered for saving.
    ''' </summary>
    Private Sub btnRoute_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoute_Save.Click
        If oEngine.Route.AnzahlWegpunkte = 0 Or Not oEngine.Route.Aktiv Then Exit Sub

        Dim oFormRW As New frmRouten(frmRouten.enumTyp.enSave, oEngine.Route, oGPS, oEngine, oKurspilot)
        oFormRW.ShowDialog()
        oFormRW.Close()
        oFormRW.Dispose()
        oFormRW = Nothing
    End Sub

    ''' <summary>
    ''' Shared by two buttons, and the sender decides the target. btnWP_Load replaces the active
    ''' waypoint. btnRoute_PktAddLoad appends the loaded position to the route and names the new
    ''' last point at index AnzahlWegpunkte - 1. For example, a 3-point route gets the name on index
    ''' 3 after the add, and the route is then activated.
    ''' </summary>
    Private Sub btnWP_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWP_Load.Click, btnRoute_PktAddLoad.Click
        Dim geoPos As VistaCore.cGeoPos = oEngine.geoRefpunkt
        Dim oFormRW As New frmWegpunkt(frmWegpunkt.enumTyp.enLoad, oEngine.Wegpunkt, oEngine, oGPS, geoPos)
        oFormRW.ShowDialog()

        If oFormRW.DialogResult = DialogResult.OK Then
            If sender Is btnWP_Load Then
                oFormRW.Wegpunkt.CopyTo(oEngine.Wegpunkt)
                btnWP_Aus.Checked = False
            Else
                oEngine.Route.Add(oFormRW.Wegpunkt.Position)
                oEngine.Route.Wegpunkt(oEngine.Route.AnzahlWegpunkte - 1).Name = oFormRW.Wegpunkt.Name
                oEngine.Route.Aktiv = True
            End If

        End If
        oFormRW.Close()
        oFormRW.Dispose()
        oFormRW = Nothing

    End Sub

    ''' <summary>
    ''' Saving requires an active waypoint.
    ''' </summary>
    Private Sub btnWP_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWP_Save.Click
        If Not oEngine.Wegpunkt.Aktiv Then Exit Sub

        Dim oFormRW As New frmWegpunkt(frmWegpunkt.enumTyp.enSave, oEngine.Wegpunkt, oEngine, oGPS, Nothing)
        oFormRW.ShowDialog()
        oFormRW.Close()
        oFormRW.Dispose()
        oFormRW = Nothing

    End Sub

    ''' <summary>
    ''' The engine is put into standby before the window is minimized.
    ''' </summary>
    Private Sub btnStandby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandby.Click
        oEngine.Standby(True) = True

        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Init runs only while oEngine is still Nothing. The timer is disabled first so that later
    ''' ticks cannot start Init again. The chart panel replaces the intro panel only if Init did not
    ''' set blnCloseForm.
    ''' </summary>
    Private Sub TimerInit_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerInit.Tick
        If oEngine Is Nothing Then
            TimerInit.Enabled = False

            Init()

            If Not blnCloseForm Then
                panKarte.Visible = True
                panIntro.Visible = False
            End If
        End If

        Me.Close()

    End Sub

    Private Sub panKarte_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panKarte.MouseLeave
        panKarte.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Maps the GPS data source to the logbook navigation status. A GPS source is split by
    ''' NavDaten.Aktiv into active GPS and GPS standby; any source not listed maps to enUnknown.
    ''' </summary>
    Private Sub SetLogbuchNavStatus()
        Select Case oGPS.NavDatasource()
            Case GPS.clsGPS.enumGPSDatasource.enGPS
                If oEngine.NavDaten.Aktiv Then
                    oLog.NavStatus() = Logbuch.clsLogBuch.enumNavStaus.enGPS
                Else
                    oLog.NavStatus() = Logbuch.clsLogBuch.enumNavStaus.enGPSstandby
                End If

            Case GPS.clsGPS.enumGPSDatasource.enStandby
                oLog.NavStatus() = Logbuch.clsLogBuch.enumNavStaus.enStandby

            Case GPS.clsGPS.enumGPSDatasource.enKoppelnavigtation
                oLog.NavStatus() = Logbuch.clsLogBuch.enumNavStaus.enKoppelnavigation

            Case Else
                oLog.NavStatus() = Logbuch.clsLogBuch.enumNavStaus.enUnknown

        End Select

    End Sub

    ''' <summary>
    ''' For catalog charts, frmKatalog is shown, and on OK setReferencePos_Katalog is called with
    ''' blnCenter starting True. Centering is switched off only when that call succeeds and
    ''' blnCenter is still True. For other chart sources, the Navionics dialog runs: OK sets its
    ''' chart file with True, while Cancel re-applies the previous non-empty file name with False.
    ''' </summary>
    Private Sub btnKatalogWahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKatalogWahl.Click
        If oEngine.Kartenquelle = ChartEngine.enumKartenquelle.eKatalog Then
            Dim ofrmKat As New frmKatalog
            ofrmKat.ShowDialog()
            If ofrmKat.DialogResult = MsgBoxResult.Ok Then
                Dim blnCenter As Boolean = True
                If oEngine.setReferencePos_Katalog(blnCenter) Then
                    If blnCenter Then
                        btnKarteZentr.Checked = False
                    End If
                End If
            End If
            ofrmKat.Dispose()
            ofrmKat = Nothing
        Else
            Dim strChartFile As String = oEngine.Navionics.chartFilename
            Dim oNav As New frmNavionicsInit(oEngine.Navionics, strChartFile)
            oNav.ShowDialog()
            If oNav.DialogResult = DialogResult.OK Then
                oEngine.NavionicsChartfile(True) = oNav.strChartFile
            ElseIf strChartFile.Length > 0 Then
                oEngine.NavionicsChartfile(False) = strChartFile
            End If
            oNav.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' In catalog mode the selection dialog appears only when no catalog entry is selected yet, and
    ''' Cancel there leaves the method. In the other mode, centering is switched off on success
    ''' whatever blnCenter returns.
    ''' </summary>
    Private Sub btnKatalogLaden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKatalogLaden.Click
        If oEngine.Kartenquelle = ChartEngine.enumKartenquelle.eKatalog Then
            If ChartEngine.cKatalog.Auswahl Is Nothing Then
                Dim ofrmKat As New frmKatalog
                ofrmKat.ShowDialog()
                If ofrmKat.DialogResult <> MsgBoxResult.Ok Then
                    ofrmKat.Dispose()
                    ofrmKat = Nothing
                    Exit Sub
                End If
                ofrmKat.Dispose()
                ofrmKat = Nothing

            End If

            Dim blnCenter As Boolean = True
            If oEngine.setReferencePos_Katalog(blnCenter) Then
                If blnCenter Then btnKarteZentr.Checked = False
            End If
        Else
            Dim blnCenter As Boolean = True
            If oEngine.setReferencePos_Katalog(blnCenter) Then
                btnKarteZentr.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The layout is refreshed only when the dialog asks for it; SetSchiffTyp runs after every
    ''' close.
    ''' </summary>
    Private Sub btnSchatztruhe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchatztruhe.Click
        Dim oFrm As New frmSchatztruhe(oLog, oGPS, oEngine)
        oFrm.ShowDialog()
        oFrm.Dispose()
        If oFrm.blnRefresh Then UpdateLayout()
        SetSchiffTyp()
    End Sub

    Private Sub btnSatelliten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSatelliten.Click
        GPS.clsInterfaces.SatellitenInfo()
    End Sub

    ''' <summary>
    ''' The menu-area colours are taken from DKConst first, then button borders, then ReadLayout.
    ''' btnNachtsichtModus_CheckedChange sets DKConst.NachtsichtModus before calling this, so the
    ''' colours follow the current mode.
    ''' </summary>
    Private Sub UpdateLayout()
        oEngine.MenuArea.FillColor = BelneNix.DKConst.MenuAreaBackColor
        oEngine.MenuArea.LineColor = BelneNix.DKConst.MenuAreaLineColor

        FormatMaxMinButtons()

        ReadLayout()

    End Sub

    Private Sub FormatMaxMinButtons()
        FormatMaxMinButton(btnMinimizeOL_h)
        FormatMaxMinButton(btnMinimizeOL_v)
        FormatMaxMinButton(btnMinimizeUL_h)
        FormatMaxMinButton(btnMinimizeUL_v)
        FormatMaxMinButton(btnMinimizeOR_h)
        FormatMaxMinButton(btnMinimizeOR_v)
        FormatMaxMinButton(btnMinimizeUR_h)
        FormatMaxMinButton(btnMinimizeUR_v)

        FormatMaxMinButton(btnMaximaizeOL)
        FormatMaxMinButton(btnMaximaizeOR)
        FormatMaxMinButton(btnMaximaizeUL)
        FormatMaxMinButton(btnMaximaizeUR)

    End Sub

    ''' <summary>
    ''' Only the border colour is set, from the same DKConst value used for the menu-area lines.
    ''' </summary>
    Private Sub FormatMaxMinButton(ByVal btn As TeamControls_V2.Button_T)
        With btn
            .BorderColor = BelneNix.DKConst.MenuAreaLineColor

        End With

    End Sub

    ''' <summary>
    ''' Ends chart position picking: the current reference point becomes the dead-reckoning
    ''' position, and the data source switches to dead reckoning. Mouse action and submenu are then
    ''' cleared.
    ''' </summary>
    Private Sub btnKoppelNavPosWahlEnde_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKoppelNavPosWahlEnde.Click
        oGPS.setKN_Position(oEngine.geoRefpunkt.x, oEngine.geoRefpunkt.y)
        oGPS.NavDatasource() = GPS.clsGPS.enumGPSDatasource.enKoppelnavigtation

        oProgSettings.udtMouseaction = enumMouseaction.enNo
        oProgSettings.udtSubmenu = enumSubmenu.enNo
        UpdateMenu(oProgSettings.udtSubmenu)

    End Sub

    ''' <summary>
    ''' Restores the default view: tilt 0, zoom 1, rotation 0.
    ''' </summary>
    Private Sub btnESC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnESC.Click
        oEngine.ChartNeigung = 0
        oEngine.Zoomfaktor = 1
        oEngine.ChartRotation = 0

    End Sub

    ''' <summary>
    ''' After OK, each layer is visible if it is switched on in the configuration or its edit
    ''' submenu is open. For example, alarm zones switched off in the configuration stay visible
    ''' while the enAlarmzonen submenu is open. A Navionics chart that must reload is reloaded at
    ''' the current position.
    ''' </summary>
    Private Sub btnBetriebsEinstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBetriebsEinstellungen.Click
        Dim oFrm As New frmBetriebsEinstellungen(oEngine, oLog)
        Dim lngRet As DialogResult = oFrm.ShowDialog()

        If lngRet = DialogResult.OK Then
            oEngine.Textmarkierungen.Aktiv = Config.clsDaten.Textmarkierungen Or oProgSettings.udtSubmenu = enumSubmenu.enTextmarkierungen
            oEngine.Alarmzonen.Aktiv = Config.clsDaten.Alarmzonen Or oProgSettings.udtSubmenu = enumSubmenu.enAlarmzonen
            UpdateBetriebseinstellungen()

            If oEngine.Kartenquelle = ChartEngine.enumKartenquelle.eNavionics AndAlso oEngine.Navionics.mustReload Then
                oEngine.setReferencePos_KeepChart(Nothing)
            End If

            SetMenuSize()
        End If

        ' Unchecking and rechecking the weather-flow button redraws it with the new GRIB data, but
        ' only when it is already shown. FlowFile is reassigned after every close, including
        ' Cancel.
        If oFrm.blnGribRefresh Then
            If btnWetterStroemung.Checked Then
                btnWetterStroemung.Checked = False
                btnWetterStroemung.Checked = True
            End If
            UpdateGRIBMenue()
        End If

        oEngine.Wetter.FlowFile = Config.clsDaten.GRIB_FlowFile

        oFrm.Dispose()

    End Sub

    ''' <summary>
    ''' Works only with valid GPS data. The current position replaces the active waypoint, which is
    ''' flagged MOB, named and saved to the database at once.
    ''' </summary>
    Private Sub BtnMOB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMOB.Click
        If GPSStatus <> enumGPSStatus.enValidGPSDaten Then Exit Sub


        oEngine.Wegpunkt.Position = oEngine.NavDaten.Position
        oEngine.Wegpunkt.Aktiv = True
        oEngine.Wegpunkt.MOB = True
        oEngine.Wegpunkt.Name = "MOB"
        oEngine.Wegpunkt.SaveDB()


    End Sub

    ''' <summary>
    ''' The form is disabled while the DKConst flag and the engine switch to the new mode and the
    ''' layout is recoloured. The cursor is updated only when the pointer lies inside MenuArea.
    ''' </summary>
    Private Sub btnNachtsichtModus_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnNachtsichtModus.CheckedChange
        Enable(False)
        BelneNix.DKConst.NachtsichtModus = blnChecked
        oEngine.NachsichtModus = blnChecked
        UpdateLayout()
        Enable(True)
        If oEngine.MenuArea.Contains(Cursor.Position.X, Cursor.Position.Y) Then SetCursor_Karte()

    End Sub

    ''' <summary>
    ''' The cursor is assigned only when it differs from the one the current mode needs.
    ''' </summary>
    Private Sub SetCursor_Karte()
        If ChartEngine.cEngine.isNachsichtmodus Then
            If panKarte.Cursor IsNot curKarteNacht Then
                panKarte.Cursor = curKarteNacht

            End If
        ElseIf panKarte.Cursor IsNot curKarte Then
            panKarte.Cursor = curKarte

        End If

    End Sub

    ''' <summary>
    ''' False suspends layout and shows the wait cursor; True restores the default cursor and
    ''' resumes layout. Calls must come in pairs, False then True, as in the night-mode handler.
    ''' </summary>
    Private Sub Enable(ByVal blnVal As Boolean)

        If blnVal Then
            Me.Cursor = Cursors.Default
            Me.Enabled = blnVal
            Me.ResumeLayout()
        Else
            Me.SuspendLayout()
            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = blnVal
        End If
    End Sub


End Class
