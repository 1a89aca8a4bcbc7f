' Frame-level reactions of the main form: film playback start, showing and hiding the movable
' instrument panels, Kurspilot visibility changes, the logbook button, the intersection of two
' KreuzPeilung bearings on the map, GRIB time stepping, and filling the grdInfo grid with weather
' or AIS ship details. Most instrument handlers follow one order: store the new flag or panel
' position, call Save, call UpdateInstrumente, and then call PositioniereInstrumente only while
' btnKurspilot is checked. The panel Close handlers only uncheck the matching toggle button. The
' grdInfo grid is shared by the weather and AIS display paths. Both fill it through
' SetGribInfoItem with a row counter that starts at 0.
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore
Imports TeamKernel.TeamTools
Imports elvelix.vistanaut.Config.clsDaten
Imports elvelix.vistanaut.Logbuch
Imports elvelix.vistanaut.GPS

Partial Public Class frmMain
    Inherits BelneNix.Form_DK

#Region "PlanortControl"

#End Region

#Region "KreuzPeilung-Koppel Instrumente"
#End Region

#Region "KurspilotNavData Instrumente"
#End Region

#Region "KurspilotSKK Instrumente"

#End Region

#Region "Buttons zum Ein/Ausblenden von Instrumenten"


#End Region

#Region "KurspilotObjekt Instrumente"
#End Region

    ''' <summary>
    ''' Film playback takes over the navigation data, so live GPS and KoppelNav are switched off and
    ''' their buttons locked before the data source changes.
    ''' </summary>
    Private Sub oLog_OnFilmStart(ByVal datFilmStart As Date) Handles oLog.OnFilmStart
        'Wenn Film gestartet wird, dann muss der GPS- als auch der Kopplungsmodus
        'abgeschaltet werden...
        If btnGPS.Checked = True Then btnGPS.Checked = False
        If btnKoppelNav.Checked = True Then btnKoppelNav.Checked = False
        ' Each button is unchecked before it is disabled, so a checked state never stays behind on
        ' a button the user can no longer reach.
        btnGPS.Enabled = False
        btnKoppelNav.Enabled = False
        'Der Track muss auch neu aufgezogen werden...
        oEngine.Track.Reset()
        ' NavDatasource is an indexed property. The film start time goes in as the index, together
        ' with the new source Filmwiedergabe.
        oGPS.NavDatasource(datFilmStart) = clsGPS.enumGPSDatasource.Filmwiedergabe
        KartenausrichtungGPS = True

        ' The menu is rebuilt last, so it reflects the disabled GPS and KoppelNav buttons and the
        ' changed map alignment.
        UpdateMenu(oProgSettings.udtSubmenu)
    End Sub

    ''' <summary>
    ''' blnChecked is not used here; the handler reads btnMnuObenAus.Checked directly.
    ''' </summary>
    Private Sub btnMnuObenAus_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnMnuObenAus.CheckedChange
        '-Oben rechts Kartenelemente ausblenden (Hide Map Elements)

        If btnMnuObenAus.Checked = True Then
            ' btnMinimize_Click is reused with each upper minimize button as the sender, so both
            ' upper corners collapse the same way a user click would collapse them. The event args
            ' are Nothing.
            btnMinimize_Click(btnMinimizeOL_h, Nothing)
            btnMinimize_Click(btnMinimizeOR_h, Nothing)
            btnMaximaizeOL.Visible = False
            btnMaximaizeOR.Visible = False

        Else
            ' Unchecking only resets the Checked state of the two maximize buttons. Their Visible
            ' flag, set to False above, is not restored here.
            btnMaximaizeOL.Checked = False
            btnMaximaizeOR.Checked = False
        End If
    End Sub

#Region "Änderungen der Instrumente Sichtbarkeit"
    ''' <summary>
    ''' The instrument flag is stored before Save and UpdateInstrumente, so both already see the new
    ''' value. Panels are repositioned only while btnKurspilot is checked.
    ''' </summary>
    Private Sub btnInstrAutobahn_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnInstrAutobahn.CheckedChange
        'Instrumente Autobahn
        Instrumente_Autobahn = blnChecked
        Save()
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub

    ''' <summary>
    ''' This method is named after KPSKK but is wired to btnInstrKPAnsteuerung. It follows the same
    ''' store, Save, update, reposition order as the other toggles.
    ''' </summary>
    Private Sub btnInstrKPSKK_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnInstrKPAnsteuerung.CheckedChange
        'Instrumente KP_SKK
        Instrumente_KPSKK = blnChecked
        Save()
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub

    ''' <summary>
    ''' Same sequence for the KP_NavData panel: set the flag, call Save, call UpdateInstrumente, and
    ''' reposition only in Kurspilot mode.
    ''' </summary>
    Private Sub btnInstrKPNav_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnInstrKPNav.CheckedChange
        'Instrumente KP_NavData
        Instrumente_KPNavData = blnChecked
        Save()
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub

    ''' <summary>
    ''' Same sequence for the KP_Objekt panel.
    ''' </summary>
    Private Sub btnInstrKPObj_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnInstrKPObj.CheckedChange
        'Instrumente KP_Objekt
        Instrumente_KPObjekt = blnChecked
        Save()
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub


    ''' <summary>
    ''' Same sequence for the Windlupe panel.
    ''' </summary>
    Private Sub btnInstrWindlupe_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnInstrWindlupe.CheckedChange
        'Instrumente Windlupe
        Instrumente_Windlupe = blnChecked
        Save()
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub


    ''' <summary>
    ''' The Planort toggle stores its state in PlanortControlAktiv rather than in an Instrumente_
    ''' field. The follow-up calls are the same as for the other toggles.
    ''' </summary>
    Private Sub btnInstrPlanort_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnInstrPlanort.CheckedChange
        'Instrumente Planort
        PlanortControlAktiv = blnChecked
        Save()
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub

    ''' <summary>
    ''' Closing the panel is shown by unchecking the toggle button that controls this instrument.
    ''' blnCancel is left untouched, so the close is never vetoed.
    ''' </summary>
    Private Sub panKP_NavData_Close(ByRef blnCancel As Boolean) Handles panMoveKP_NavData.Close
        btnInstrKPNav.Checked = False
    End Sub

    ''' <summary>
    ''' After a drag ends, the panel's top-left corner is stored and Save is called, so the next
    ''' layout starts from the dragged position.
    ''' </summary>
    Private Sub panKP_NavData_MoveEnd() Handles panMoveKP_NavData.MoveEnd
        Instrumente_KPNavDataXPos = panMoveKP_NavData.Left
        Instrumente_KPNavDataYPos = panMoveKP_NavData.Top
        Save()
    End Sub

    ''' <summary>
    ''' The same close and move-end pattern is used for the KP_Objekt, KP_SKK, Autobahn and Windlupe
    ''' panels below.
    ''' </summary>
    Private Sub panKP_Objekt_Close(ByRef blnCancel As Boolean) Handles panMoveKP_Objekt.Close
        btnInstrKPObj.Checked = False
    End Sub

    Private Sub panKP_Objekt_MoveEnd() Handles panMoveKP_Objekt.MoveEnd
        Instrumente_KPObjektXPos = panMoveKP_Objekt.Left
        Instrumente_KPObjektYPos = panMoveKP_Objekt.Top
        Save()
    End Sub

    Private Sub panKP_SKK_Close(ByRef blnCancel As Boolean) Handles panMoveKP_SKK.Close
        btnInstrKPAnsteuerung.Checked = False
    End Sub

    Private Sub panKP_SKK_MoveEnd() Handles panMoveKP_SKK.MoveEnd
        Instrumente_KPSKKXPos = panMoveKP_SKK.Left
        Instrumente_KPSKKYPos = panMoveKP_SKK.Top
        Save()
    End Sub

    Private Sub panAutobahn_Close(ByRef blnCancel As Boolean) Handles panMoveAutobahn.Close
        btnInstrAutobahn.Checked = False
    End Sub

    Private Sub panAutobahn_MoveEnd() Handles panMoveAutobahn.MoveEnd
        Instrumente_AutobahnXPos = panMoveAutobahn.Left
        Instrumente_AutobahnYPos = panMoveAutobahn.Top
        Save()
    End Sub

    Private Sub panWindlupe_Close(ByRef blnCancel As Boolean) Handles panMoveWindlupe.Close
        btnInstrWindlupe.Checked = False
    End Sub

    Private Sub panWindlupe_MoveEnd() Handles panMoveWindlupe.MoveEnd
        Instrumente_WindlupeXPos = panMoveWindlupe.Left
        Instrumente_WindlupeYPos = panMoveWindlupe.Top
        Save()
    End Sub

    ''' <summary>
    ''' One handler serves all six movable instrument panels. It relayouts the group and then
    ''' resizes whichever embedded control belongs to the panel that changed.
    ''' </summary>
    Private Sub panInstrumente_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panMoveAutobahn.SizeChanged, panMoveKP_NavData.SizeChanged, panMoveKP_Objekt.SizeChanged, panMoveKP_SKK.SizeChanged, panMoveWindlupe.SizeChanged, panMovePlanortControl.SizeChanged
        ' A relayout happens only in Kurspilot mode and only when the sender's Fix is set. The And
        ' operator evaluates both sides, so the CType cast runs even when Kurspilot is off.
        If btnKurspilot.Checked = True And CType(sender, BelneNix.PanelMenuMove_DK).Fix Then
            PositioniereInstrumente()
        End If

        With UcAutobahnViewControl
            If sender Is panMoveAutobahn Then
                ' The view's own Left offset is used as the margin on the sides and the bottom.
                ' Example: a panel of 200×150 with TitelHeight 20 and Left 4 gives Height
                ' 150−20−4=126 and Width 200−8=192.
                .Height = panMoveAutobahn.Height - panMoveAutobahn.TitelHeight - .Left
                .Width = panMoveAutobahn.Width - .Left * 2
            End If
        End With

        With UcWindControl
            If sender Is panMoveWindlupe Then
                ' Keeps UcWindControl anchored to the bottom of the panel, with a gap equal to its
                ' Left offset.
                .Top = panMoveWindlupe.Height - .Height - .Left
            End If
        End With

        ' CBtnMove is kept square and filling the width, 4 pixels in from each side, and pinned to
        ' the bottom. Example: a 100×200 panel gives Width and Height 92 and Top 200−92−4+1=105.
        With CBtnMove
            If sender Is panMovePlanortControl Then
                .Left = 4
                .Width = panMovePlanortControl.Width - .Left * 2
                .Height = .Width
                .Top = panMovePlanortControl.Height - .Height - .Left + 1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Any panel's Fix toggle changes which panels take part in the layout, so the group is
    ''' repositioned, but only in Kurspilot mode.
    ''' </summary>
    Private Sub panInstrumente_FixChange() Handles panMoveAutobahn.FixChange, panMoveKP_NavData.FixChange, panMoveKP_Objekt.FixChange, panMoveKP_SKK.FixChange, panMoveWindlupe.FixChange, panMovePlanortControl.FixChange
        If btnKurspilot.Checked = True Then
            PositioniereInstrumente()
        End If

    End Sub

#End Region

#Region "Kurspilot ist in die Container positioniert"


    ''' <summary>
    ''' When Kurspilot changes which of its parts are visible, the instrument set and, in Kurspilot
    ''' mode, their positions are refreshed. The two handlers below do the same.
    ''' </summary>
    Private Sub oKurspilot_ChangeVisibleRoute() Handles oKurspilot.ChangeVisibleRoute
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub

    Private Sub oKurspilot_ChangeVisibleSollDaten() Handles oKurspilot.ChangeVisibleSollDaten
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub

    Private Sub oKurspilot_ChangeVisibleWegpunkt() Handles oKurspilot.ChangeVisibleWegpunkt
        UpdateInstrumente()
        If btnKurspilot.Checked = True Then PositioniereInstrumente()
    End Sub

#End Region

#Region "Logbuch"
    ''' <summary>
    ''' The current GPS navigation values are handed to the logbook before its form is shown, so the
    ''' logbook sees the latest position, motion, wind and depth.
    ''' </summary>
    Private Sub btnLogbuch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogbuch.Click
        With oGPS.NavDaten
            ' Arguments go in the order SetNavData expects: time, latitude, longitude, status,
            ' course and speed over ground, magnetic variation, HDOP, height, true wind speed and
            ' direction, and depth.
            oLog.SetNavData(.oDatumZeit.Value, .oBreite.Value, .oLaenge.Value, .oStatus.Value, .oKueg.Value, .oVueg.Value, .oMagnVar.Value, .oHDOP.Value, .oHoehe.Value, .oWind_V_Wahrer.Value, .oWind_Dir_Wahrer.Value, .oTiefe.Value)
        End With

        ' After oLog.Form returns, the button image shows whether the logbook is recording. If
        ' recording is off, the button is also unchecked so its state matches.
        oLog.Form()
        If oLog.Speichern = True Then
            btnLogbuch.Image = My.Resources.LogAufnahme
        Else
            btnLogbuch.Image = My.Resources.Logbuch
            btnLogbuch.Checked = False
        End If

        'Setzen des Schiffstyps
        If SchiffMotorYacht = True Then
            ' MotorYacht takes priority. Otherwise NautikSegelMotor "S" gives Segelyacht, and any
            ' other value gives Unbekannt.
            oEngine.Schiff.Schifftyp = enumSchifftyp.MotorYacht
        Else
            If NautikSegelMotor = "S" Then
                oEngine.Schiff.Schifftyp = enumSchifftyp.Segelyacht
            Else
                oEngine.Schiff.Schifftyp = enumSchifftyp.Unbekannt
            End If
        End If

        ' SetSchiffDaten sets the ship type again through SetSchiffTyp and then updates the
        ' NautikStatus.
        SetSchiffDaten()
    End Sub

    ''' <summary>
    ''' The ship type must be set before the navigation status. Both are written to oEngine.Schiff.
    ''' </summary>
    Private Sub SetSchiffDaten()
        'Setzen der Schiffsdaten
        SetSchiffTyp()
        SetNautikStatus()
    End Sub

    ''' <summary>
    ''' Maps the settings onto oEngine.Schiff.Schifftyp with the same rule used in the logbook
    ''' click.
    ''' </summary>
    Private Sub SetSchiffTyp()
        'Setzen des Schiffstyps
        If SchiffMotorYacht = True Then
            oEngine.Schiff.Schifftyp = enumSchifftyp.MotorYacht
        Else
            If NautikSegelMotor = "S" Then
                oEngine.Schiff.Schifftyp = enumSchifftyp.Segelyacht
            Else
                oEngine.Schiff.Schifftyp = enumSchifftyp.Unbekannt
            End If
        End If
    End Sub

    ''' <summary>
    ''' NautikFahrtstatus is formatted with "0" and compared as text. 1 maps to Anker, 2 to
    ''' Festgemacht, 3 to Motorfahrt and 4 to Segelfahrt.
    ''' </summary>
    Private Sub SetNautikStatus()
        'Setzen des NautikStatus
        Select Case NautikFahrtstatus.ToString("0")
            Case "1"
                oEngine.Schiff.NautikStatus = enumNautikStatus.Anker
            Case "2"
                oEngine.Schiff.NautikStatus = enumNautikStatus.Festgemacht
            Case "3"
                oEngine.Schiff.NautikStatus = enumNautikStatus.Motorfahrt
            Case "4"
                oEngine.Schiff.NautikStatus = enumNautikStatus.Segelfahrt
            ' Any other value, such as 0 or 5, gives Unbekannt.
            Case Else
                oEngine.Schiff.NautikStatus = enumNautikStatus.Unbekannt
        End Select
    End Sub

#End Region

#Region "Berechnung der Kreuzpeilung aus Eingabe richtiger Position (Menü: KreuzPeilungen)"

    ''' <summary>
    ''' Intersects the two KreuzPeilung bearing lines in map pixel space and shows the result in the
    ''' labels. It returns the geo position only when both bearings are active, not parallel, in
    ''' front of both bearing points and not flagged as a poor angle; every other case returns
    ''' Nothing.
    ''' </summary>
    Private Function CalcKreuzpeilung() As cGeoPos
        Try
            Dim blnWarning As Boolean = False
            With oEngine.KreuzPeilung1.Position
                Dim x1 As Double
                Dim y1 As Double
                Dim a2 As Double
                Dim b2 As Double

                Dim a1 As Double
                Dim sngRWK1 As Single = oEngine.KreuzPeilung1.RWK
                With oEngine.KreuzPeilung2.Position
                    Dim sngRWK2 As Single = oEngine.KreuzPeilung2.RWK
                    blnWarning = False
                    If oEngine.KreuzPeilung1.Aktiv = False Or oEngine.KreuzPeilung2.Aktiv = False Then
                        Return Nothing
                    Else
                        blnWarning = False
                        ' The angle between the two bearings is folded into the range 0 to 180.
                        ' Example: 350 and 20 give 330, which folds to 30 and so raises no
                        ' warning.
                        Dim sngRWK As Single = Math.Abs(sngRWK2 - sngRWK1)
                        If sngRWK > 180 Then sngRWK = 360 - sngRWK
                        ' Angles under 30 or over 150 degrees raise blnWarning. The point is still
                        ' computed and shown in yellow, but the function returns Nothing.
                        If sngRWK < 30 Then blnWarning = True
                        If sngRWK > 150 Then blnWarning = True

                        ' Both bearing origins are converted to map pixels, and the intersection
                        ' is solved there.
                        Dim oPixPos1 As cPixPos = oEngine.mapPix_Geo(oEngine.KreuzPeilung1.Position)
                        Dim oPixPos2 As cPixPos = oEngine.mapPix_Geo(oEngine.KreuzPeilung2.Position)

                        ' The angle from cGeoPos.Winkel_von_RWK is scaled by RadPerGrad before
                        ' Math.Cos and Math.Sin are applied.
                        Dim RWK1_Rad As Single = cGeoPos.Winkel_von_RWK(sngRWK1)
                        RWK1_Rad = RWK1_Rad * BelneNix.DKConst.RadPerGrad
                        Dim RWK2_Rad As Single = cGeoPos.Winkel_von_RWK(sngRWK2)
                        RWK2_Rad = RWK2_Rad * BelneNix.DKConst.RadPerGrad
                        ' a2 equals sin(θ2−θ1), the determinant of the two line equations. It is
                        ' zero when the bearings are parallel or opposite, and in that case the
                        ' code falls through to the dash labels.
                        a2 = (Math.Cos(RWK1_Rad) * Math.Sin(RWK2_Rad)) - (Math.Sin(RWK1_Rad) * Math.Cos(RWK2_Rad))
                        If a2 <> 0 Then

                            ' Each bearing line is written as sin θ·x − cos θ·y = c through its
                            ' own pixel point. b2 and a1 are the two constants c.
                            b2 = (Math.Sin(RWK1_Rad) * oPixPos1.x) - (Math.Cos(RWK1_Rad) * oPixPos1.y)
                            a1 = (Math.Sin(RWK2_Rad) * oPixPos2.x) - (Math.Cos(RWK2_Rad) * oPixPos2.y)

                            ' Cramer's rule applied to the two line equations gives the
                            ' intersection (x1, y1).
                            x1 = ((b2 * (-Math.Cos(RWK2_Rad))) - (a1 * (-Math.Cos(RWK1_Rad)))) / a2
                            y1 = ((a1 * Math.Sin(RWK1_Rad)) - (b2 * Math.Sin(RWK2_Rad))) / a2

                            Dim bln1 As Boolean = False
                            Dim bln2 As Boolean = False
                            'Prüfung ob die Rechnung Quatsch ist...
                            RWK1_Rad = RWK1_Rad / BelneNix.DKConst.RadPerGrad
                            RWK2_Rad = RWK2_Rad / BelneNix.DKConst.RadPerGrad
                            ' If the intersection lies on the wrong side of a bearing point for
                            ' that angle's half-plane, bln1 or bln2 is set. Angles of exactly 90
                            ' or 270 skip the x test, and exactly 180 skips the y test.
                            If RWK1_Rad > 90 And RWK1_Rad < 270 Then
                                If x1 > oPixPos1.x Then bln1 = True
                            Else
                                If RWK1_Rad < 90 Or RWK1_Rad > 270 Then
                                    If x1 < oPixPos1.x Then bln1 = True
                                End If
                            End If
                            If RWK2_Rad > 90 And RWK2_Rad < 270 Then
                                If x1 > oPixPos2.x Then bln2 = True
                            Else
                                If RWK2_Rad < 90 Or RWK2_Rad > 270 Then
                                    If x1 < oPixPos2.x Then bln2 = True
                                End If
                            End If

                            If RWK1_Rad > 180 Then
                                If y1 > oPixPos1.y Then bln1 = True
                            Else
                                If RWK1_Rad < 180 Then
                                    If y1 < oPixPos1.y Then bln1 = True
                                End If
                            End If
                            If RWK2_Rad > 180 Then
                                If y1 > oPixPos2.y Then bln2 = True
                            Else
                                If RWK2_Rad < 180 Then
                                    If y1 < oPixPos2.y Then bln2 = True
                                End If
                            End If

                            ' Either flag sends control to the dash labels, and Nothing is
                            ' returned.
                            If bln1 = True Or bln2 = True Then GoTo lblAusstieg

                            Dim oKreuzPeilung As New cPixPos(0, 0)
                            oKreuzPeilung.x = CSng(x1)
                            oKreuzPeilung.y = CSng(y1)

                            ' The pixel intersection is converted back to geo coordinates.
                            ' Latitude (y_Text) and longitude (x_Text) go to their own labels.
                            Dim oGeo As cGeoPos = oEngine.Geo_mapPix(oKreuzPeilung)
                            lblKreuzPeilungPosBg.Text = oGeo.y_Text
                            lblKreuzPeilungPosLg.Text = oGeo.x_Text
                            If blnWarning = True Then
                                lblKreuzPeilungPosBg.ForeColor = Color.Yellow
                                lblKreuzPeilungPosLg.ForeColor = Color.Yellow
                            Else
                                lblKreuzPeilungPosBg.ForeColor = BelneNix.DKConst.ForeColorLabel
                                lblKreuzPeilungPosLg.ForeColor = BelneNix.DKConst.ForeColorLabel
                            End If
                            ' Taking the cross bearing over into KoppelNav is only allowed for a
                            ' result without a warning.
                            btnKreuzPeilung2Koppel.Enabled = Not blnWarning
                            If blnWarning Then
                                Return Nothing
                            Else
                                Return oGeo
                            End If

                        End If
' Reached when the bearings are parallel or the result fails the side checks. The labels are reset
' to dashes and the default color, and the KoppelNav button is disabled.
lblAusstieg:
                        lblKreuzPeilungPosBg.Text = "- - - - -"
                        lblKreuzPeilungPosLg.Text = "- - - - -"
                        lblKreuzPeilungPosBg.ForeColor = BelneNix.DKConst.ForeColorLabel
                        lblKreuzPeilungPosLg.ForeColor = BelneNix.DKConst.ForeColorLabel
                        btnKreuzPeilung2Koppel.Enabled = False
                        blnWarning = True
                        Return Nothing
                    End If
                End With
            End With
        Catch ex As Exception
            ' Any exception also returns Nothing, but the labels keep whatever they last showed.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' While the panel is neither minimized nor set to MinimizeAlways, its height follows the
    ''' bottom edge of UcKP_NavData plus the border. That way a minimized panel is not forced open
    ''' again.
    ''' </summary>
    Private Sub UcKP_NavData_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcKP_NavData.SizeChanged
        'Immer die Größe des Bildschirms bestimmen
        If panMoveKP_NavData.Minimize = False And panMoveKP_NavData.MinimizeAlways = False Then
            panMoveKP_NavData.Height = (UcKP_NavData.Top + UcKP_NavData.Height) + panMoveKP_NavData.BorderWidth
        End If
    End Sub

    ''' <summary>
    ''' Same height-following rule for the KP_Objekt panel.
    ''' </summary>
    Private Sub UcKP_Objekt_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcKP_Objekt.SizeChanged
        'Immer die Größe des Bildschirms bestimmen
        If panMoveKP_Objekt.Minimize = False And panMoveKP_Objekt.MinimizeAlways = False Then
            panMoveKP_Objekt.Height = (UcKP_Objekt.Top + UcKP_Objekt.Height) + panMoveKP_Objekt.BorderWidth
        End If
    End Sub

#End Region

    Private Sub btnNachtsichtModus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNachtsichtModus.Click

    End Sub

    ''' <summary>
    ''' Both GRIB time buttons share this handler. Plus steps TimeID forward by 1 and minus steps it
    ''' back by 1, for example 5 becomes 4.
    ''' </summary>
    Private Sub btnGRIB_Time_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGRIB_Time_Minus.Click, btnGRIB_Time_Plus.Click
        Dim zahl As Integer = 1
        Cursor = Cursors.WaitCursor
        If sender Is btnGRIB_Time_Minus Then zahl = -1
        ' TimeID is an indexed property. The visible map region corners go in as indices together
        ' with the new value.
        oEngine.Wetter.TimeID(oEngine.MapRegionGeoOL, oEngine.MapRegionGeoUR) = oEngine.Wetter.TimeID + zahl
        ' The wait cursor stays on while the GRIB menu is rebuilt, and is reset at the end.
        UpdateGRIBMenue()

        Cursor = Cursors.Default
    End Sub

#Region "Anzeige der Wetterdaten bei Mausklick"
    ''' <summary>
    ''' Sets up grdInfo with 2 columns and 9 rows. Column 0 takes the resource labels in the same
    ''' order that oEngine_Wetter_ShowInfo writes them.
    ''' </summary>
    Private Sub InitGridWetterInfo()
        With Me.grdInfo
            .Cols.Count = 2
            .Rows.Count = 9

            .Item(0, 0) = My.Resources.GRIB_Position
            .Item(1, 0) = My.Resources.GRIB_Wind
            .Item(2, 0) = My.Resources.GRIB_WindMax
            .Item(3, 0) = My.Resources.GRIB_Flow
            .Item(4, 0) = My.Resources.GRIB_Pressure
            .Item(5, 0) = My.Resources.GRIB_WaveMax
            .Item(6, 0) = My.Resources.GRIB_Temperature
            .Item(7, 0) = My.Resources.GRIB_WaveDir
            .Item(8, 0) = My.Resources.GRIB_WavePeriode

            ' The value column is left-aligned, the label column fits its text, and the last
            ' column stretches to the grid width.
            .Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
            .AutoSizeCols(0)
            .ExtendLastCol = True
        End With
    End Sub

    ''' <summary>
    ''' Fills the info grid for a clicked map point. With GRIB data, each row passes its own
    ''' existence flag, and wind values also show Beaufort from Convert_Kn2Bft. Without data, only
    ''' the position and a no-data note are written.
    ''' </summary>
    Private Sub oEngine_Wetter_ShowInfo(ByVal oPixPos As cPixPos, ByVal oGRIB_Pnt As cGRIB_Point) Handles oEngine.Wetter_ShowInfo
        Dim intZ As Integer = 0
        ' Text("0.0 kn", "") formats a GRIB value with the first pattern. The position row is
        ' always passed True.
        If oGRIB_Pnt Is Nothing = False Then
            With oGRIB_Pnt
                SetGribInfoItem(intZ, True, My.Resources.GRIB_Position, .Position.y_Text & " " & .Position.x_Text, False)
                SetGribInfoItem(intZ, .oWind0.blnExist, My.Resources.GRIB_Wind, .oWindDirection.Text("0 °", "") & " " & .oWindSpeed.Text("0.0 kn", "") & " (" & Convert_Kn2Bft(.oWindSpeed.sngValue) & "Bft)", False)
                SetGribInfoItem(intZ, .oWindMax.blnExist, My.Resources.GRIB_WindMax, .oWindMax.Text("0.0 kn", "") & " (" & Convert_Kn2Bft(.oWindMax.sngValue) & " Bft)", False)
                SetGribInfoItem(intZ, .oFlowDirection.blnExist, My.Resources.GRIB_Flow, .oFlowDirection.Text("0 °", "") & " " & .oFlowSpeed.Text("0.0 kn", ""), False)
                SetGribInfoItem(intZ, .oPressure.blnExist, My.Resources.GRIB_Pressure, .oPressure.Text("0.0 hPa", ""), False)
                SetGribInfoItem(intZ, .oWaveMax.blnExist, My.Resources.GRIB_WaveMax, .oWaveMax.Text("0.0 m", ""), False)
                SetGribInfoItem(intZ, .oTemperature.blnExist, My.Resources.GRIB_Temperature, .oTemperature.Text("0.0 °", ""), False)
                SetGribInfoItem(intZ, .oWaveDirection.blnExist, My.Resources.GRIB_WaveDir, .oWaveDirection.Text("0.0 °", ""), False)
                SetGribInfoItem(intZ, .oWavePeriod.blnExist, My.Resources.GRIB_WavePeriode, .oWavePeriod.Text("0 s", ""), False)

            End With

        Else
            ' With no GRIB point, the clicked display pixel is converted to a geo position so the
            ' position row can still be filled.
            Dim oGeoPos As cGeoPos = oEngine.geoPos_dispPix(oPixPos)

            SetGribInfoItem(intZ, True, My.Resources.GRIB_Position, oGeoPos.y_Text & " " & oGeoPos.x_Text, False)
            SetGribInfoItem(intZ, True, "", My.Resources.GRIB_DatenNotExist, False)

        End If
        ' The info panel is adjusted to the click position after the rows are filled.
        InfoPanelAnpassen(oPixPos, False)

    End Sub

#End Region

    ''' <summary>
    ''' Reuses grdInfo for AIS ship details in five rows: speed, course, position, MMSI and name.
    ''' blnRefreshOnly is passed through to each SetGribInfoItem call.
    ''' </summary>
    Private Sub ShowInfo_AISSchiff(ByVal oSchiff As cAISSchiff, ByVal blnRefreshOnly As Boolean)
        Dim intZ As Integer = 0
        ' With no ship, placeholder text is shown. Rows 0 to 4 of the value column are then
        ' colored Firebrick.
        If oSchiff Is Nothing Then
            SetGribInfoItem(intZ, True, My.Resources.VueG, "- - - - - -", blnRefreshOnly)
            SetGribInfoItem(intZ, True, My.Resources.KueG, "- - - - - -", blnRefreshOnly)
            SetGribInfoItem(intZ, True, My.Resources.GRIB_Position, "- - - - - -", blnRefreshOnly)
            SetGribInfoItem(intZ, True, My.Resources.MMSI, "", blnRefreshOnly)
            SetGribInfoItem(intZ, True, My.Resources.Name, "", blnRefreshOnly)

            grdInfo.GetCellRange(0, 1, 4, 1).StyleNew.ForeColor = Color.Firebrick

        Else
            With oSchiff
                SetGribInfoItem(intZ, True, My.Resources.VueG, .VueG.ToString("0.0 kn"), blnRefreshOnly)
                SetGribInfoItem(intZ, True, My.Resources.KueG, .KueG.ToString("0 °"), blnRefreshOnly)
                SetGribInfoItem(intZ, True, My.Resources.GRIB_Position, .Position.y_Text & " " & .Position.x_Text, blnRefreshOnly)
                SetGribInfoItem(intZ, True, My.Resources.MMSI, .lngMMSIUserID.ToString("0"), blnRefreshOnly)
                SetGribInfoItem(intZ, True, My.Resources.Name, .strSchiffsname, blnRefreshOnly)
            End With
            ' With a ship, the same cell range goes back to the grid's normal fore color, so a
            ' Firebrick color left over from a missing ship does not stay.
            grdInfo.GetCellRange(0, 1, 4, 1).StyleNew.ForeColor = Me.grdInfo.ForeColor

        End If
        ' The value column alignment is set again, because this path can run without
        ' InitGridWetterInfo having just run.
        Me.grdInfo.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

    End Sub
End Class
