' Groups the form's menu buttons, sizes the engine's menu areas, lays out panels against the form
' and the map panel, and copies stored settings from clsDaten into the drawing engine and the
' instrument panels. InitMenu fills the per-submenu button collections, and ControlChecked can
' walk such a collection to uncheck all but one member, while CheckButtonsAnpassen does the same
' for the main menu buttons. PositioniereControls sizes panKarte before it places the
' bottom-anchored navigation panels, because their Top is computed from panKarte.Height.
' UpdateBetriebseinstellungen applies colours, widths and speeds and restores movable panel
' positions through ControlleMovePanelPosition, while UpdateInstrumente sets panel visibility and
' button enablement from the GPS source and the planning type.
Imports BelneNix.DKConst
Imports BelneNix.DKText
Imports BelneNix.DKFkt
Imports BelneNix
Imports TeamKernel
Imports TeamControls_V2
Imports elvelix.vistanaut.Config


Partial Public Class frmMain
    Inherits Form_DK

#Region " Menueu zuordnunge etc."
    ''' <summary>
    ''' Puts each submenu's buttons into its own collection so a group can be handled as a whole. It
    ''' then fills the 3x3 CBtnMove grid, where indices run 0 to 2: corners get diagonal arrows, the
    ''' middle row left and right, and the centre a chart image.
    ''' </summary>
    Private Sub InitMenu()
        With Me.colMnuRoute
            .Add(Me.btnRoute_PktAddEnd)
            .Add(Me.btnRoute_PktAddLoad)
            .Add(Me.btnRoute_PktAddMdl)
            .Add(Me.btnRoute_PktDel)
            .Add(Me.btnRoute_PktMove)
            .Add(Me.btnRoute_Save)
            .Add(Me.btnRoute_Load)
            .Add(Me.btnRoute_Info)
        End With
        With Me.colMnuPeilung
            .Add(Me.btnPeilungWinkelMaus)
            .Add(Me.btnPeilungWinkel)
        End With
        With Me.colMnuKreuzpeilung
            .Add(Me.btnKPeilung_PosMaus)
            .Add(Me.btnKPeilungWinkelMaus)
        End With
        With Me.colMnuAlarmzonen
            .Add(Me.btnAZ_AddEnd)
            .Add(Me.btnAZ_AddMdl)
            .Add(Me.btnAZ_Del)
            .Add(Me.btnAZ_Move)
        End With
        With Me.colMnuTextmarkierungen
            .Add(Me.btnTM_Neu)
            .Add(Me.btnTM_Move)
            .Add(Me.btnTM_Del)
            .Add(Me.btnTM_Change)
        End With

        With Me.CBtnMove
            ' PressButton is set on the grid itself before any of its cells are configured.
            .PressButton = True
            Me.Config_DKButton(.Cell(0, 0), My.Resources.Move_li_oben)
            Me.Config_DKButton(.Cell(0, 1), My.Resources.Move_oben)
            Me.Config_DKButton(.Cell(0, 2), My.Resources.Move_re_oben)

            Me.Config_DKButton(.Cell(1, 0), My.Resources.Move_links)
            Me.Config_DKButton(.Cell(1, 0), My.Resources.Move_links)
            ' The second argument is a Boolean, so the check-button overload is chosen and the
            ' centre cell also gets CheckButton = False in addition to its image and empty text.
            Me.Config_DKButton(.Cell(1, 1), False, My.Resources.Karte_default)
            Me.Config_DKButton(.Cell(1, 2), My.Resources.Move_rechts)
            Me.Config_DKButton(.Cell(2, 0), My.Resources.Move_li_unten)
            Me.Config_DKButton(.Cell(2, 1), My.Resources.Move_unten)
            Me.Config_DKButton(.Cell(2, 2), My.Resources.Move_re_unten)
        End With
        Me.panOptionen.Visible = False
    End Sub
    ''' <summary>
    ''' Each menu area gets a size plus R_Width and R_Height, all given as design pixels multiplied
    ''' by the screen factors. CInt rounds half to even, so 54 * 1.25 = 67.5 becomes 68 and 54 *
    ''' 1.75 = 94.5 becomes 94. Regatta and GPS share 156x158 with 54x68, and navigation and chart
    ''' share 366x198 with 54x98.
    ''' </summary>
    Private Sub SetMenuAreaSize()

        With Me.oEngine.MenuArea
            ' The area is hidden and disabled while its values change, and Update runs only after
            ' all four areas hold their new sizes.
            .Visible = False
            .Enabled = False
            .Size(enumMenuBereich.enRegatta) = New Size(CInt(156 * DKConst.sngWidthFaktor), CInt(158 * DKConst.sngHeightFaktor))
            .R_Width(enumMenuBereich.enRegatta) = CInt(54 * DKConst.sngWidthFaktor)
            .R_Height(enumMenuBereich.enRegatta) = CInt(68 * DKConst.sngHeightFaktor)
            .Size(enumMenuBereich.enGPS) = New Size(CInt(156 * DKConst.sngWidthFaktor), CInt(158 * DKConst.sngHeightFaktor))
            .R_Width(enumMenuBereich.enGPS) = CInt(54 * DKConst.sngWidthFaktor)
            .R_Height(enumMenuBereich.enGPS) = CInt(68 * DKConst.sngHeightFaktor)
            .Size(enumMenuBereich.enNavigation) = New Size(CInt(366 * DKConst.sngWidthFaktor), CInt(198 * DKConst.sngHeightFaktor))
            .R_Width(enumMenuBereich.enNavigation) = CInt(54 * DKConst.sngWidthFaktor)
            .R_Height(enumMenuBereich.enNavigation) = CInt(98 * DKConst.sngHeightFaktor)
            .Size(enumMenuBereich.enKartographie) = New Size(CInt(366 * DKConst.sngWidthFaktor), CInt(198 * DKConst.sngHeightFaktor))
            .R_Width(enumMenuBereich.enKartographie) = CInt(54 * DKConst.sngWidthFaktor)
            .R_Height(enumMenuBereich.enKartographie) = CInt(98 * DKConst.sngHeightFaktor)
            .Enabled = True
            .Update()
            .Visible = True
        End With
    End Sub
    ''' <summary>
    ''' Makes the main menu buttons behave like a radio group: every listed button other than
    ''' btnChecked is unchecked, and btnChecked keeps its current state. btnMessen is unchecked
    ''' unconditionally.
    ''' </summary>
    Private Sub CheckButtonsAnpassen(ByVal btnChecked As ButtonMenu_DK)

        Me.btnMessen.Checked = False
        ButtonAnpassen(btnChecked, Me.btnWegpunkte)
        ButtonAnpassen(btnChecked, Me.btnPeilung)
        ButtonAnpassen(btnChecked, Me.btnRouten)
        ButtonAnpassen(btnChecked, Me.btnOptionen)
        ButtonAnpassen(btnChecked, Me.btnKreuzPeilung)
        ButtonAnpassen(btnChecked, Me.btnAlarmZonen)
        ButtonAnpassen(btnChecked, Me.btnTextmarkierungen)
    End Sub
    Private Sub ButtonAnpassen(ByVal btnChecked As ButtonMenu_DK, ByVal btnNotChecked As ButtonMenu_DK)
        ' Compares by reference, so only the same instance is spared; passing Nothing unchecks the
        ' button.
        If btnChecked IsNot btnNotChecked Then
            btnNotChecked.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Base overload that the other two call first. Omitted arguments reset the image to Nothing
    ''' and the text to an empty string, so any earlier image or caption is replaced.
    ''' </summary>
    Private Sub Config_DKButton(ByVal btn As Button_T, _
                            Optional ByVal img As Image = Nothing, _
                                Optional ByVal str As String = "", _
                                Optional ByVal intLevel As enumProgrammState = 0, _
                                Optional ByVal intAktion As enumProgrammState = 0)

        With btn
            .Image = img
            .Text = str
        End With
    End Sub
    ''' <summary>
    ''' Chosen when a Boolean and an Integer follow the button. It applies the image and text
    ''' through the base overload first, then sets PressButton and its interval.
    ''' </summary>
    Private Sub Config_DKButton(ByVal btn As Button_T, _
                             ByVal blnPressButton As Boolean, _
                             ByVal intPressButtonIntervall As Integer, _
                            Optional ByVal img As Image = Nothing, _
                            Optional ByVal str As String = "", _
                            Optional ByVal intLevel As enumProgrammState = 0, _
                            Optional ByVal intAktion As enumProgrammState = 0)
        Me.Config_DKButton(btn, img, str, intLevel, intAktion)
        With btn
            .PressButton = blnPressButton
            .PressButtonIntervall = intPressButtonIntervall

        End With
    End Sub
    ''' <summary>
    ''' Chosen when only a Boolean follows the button. The base overload sets the image and text,
    ''' then the check behaviour is set.
    ''' </summary>
    Private Sub Config_DKButton(ByVal btn As Button_T, _
                                ByVal blnCheckButton As Boolean, _
                            Optional ByVal img As Image = Nothing, _
                            Optional ByVal str As String = "", _
                            Optional ByVal intLevel As enumProgrammState = 0, _
                            Optional ByVal intAktion As enumProgrammState = 0)

        Me.Config_DKButton(btn, img, str, intLevel, intAktion)
        btn.CheckButton = blnCheckButton

    End Sub
#End Region
#Region " Responsive Display"
    Private Sub PositioniereControls()
        'Positioniert alle Controls
        If Me.btnKurspilot.Checked Then
            ' With the Kurspilot shown, the map gives up either a right-hand strip or a bottom
            ' strip. For example, a 1024-wide form with a 200-wide right strip leaves an 824-wide
            ' map panel at full form height.
            If Me.blnKurspilotRechts Then
                Me.panKarte.Width = Me.Width - cintKurspilotWidth
                Me.panKarte.Height = Me.Height
            Else
                Me.panKarte.Height = Me.Height - cintKurspilotHeight
                Me.panKarte.Width = Me.Width
            End If
        Else
            Me.panKarte.Height = Me.Height
            Me.panKarte.Width = Me.Width

        End If
        '============================================================================
        'Controls des Hauptmenüs
        '============================================================================
        With Me.panRouten
            ' Every main menu panel is pinned to the top and re-centred on each call, so the
            ' panels stay centred after the form is resized.
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panRouten)
        End With
        With Me.panWegpunkte
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panWegpunkte)
        End With
        With Me.panPeilung
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panPeilung)
        End With
        With Me.panKreuzPeilung
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panKreuzPeilung)
        End With
        With Me.panOptionen
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panOptionen)
        End With
        With Me.panTextmarkierungen
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panTextmarkierungen)
        End With
        With Me.panAlarmzonen
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panAlarmzonen)
        End With
        'Controls des Hauptmenüs Ende===============================================
        '============================================================================

        'Controls des Navigationsmenüs
        '============================================================================
        With Me.panKoppelNav
            ' Bottom-aligned to panKarte rather than to the form, so in the bottom layout it sits
            ' above the Kurspilot strip. Adding BorderWidth moves it down by its border: a map
            ' height of 648, a panel height of 100 and a border of 2 give Top = 550.
            .Top = Me.panKarte.Height - Me.panKoppelNav.Height + Me.panKoppelNav.BorderWidth
            TeamTools.CenterControlHorizontal(Me.panKoppelNav)
        End With
        With Me.panFilm
            .Top = Me.panKarte.Height - Me.panFilm.Height + Me.panFilm.BorderWidth
            TeamTools.CenterControlHorizontal(Me.panFilm)
        End With
        With Me.panKoppelNavPosWahl
            .Top = 0
            TeamTools.CenterControlHorizontal(Me.panKoppelNavPosWahl)
        End With
        'Controls des Navigationsmenüs Ende=========================================
        '============================================================================

        With Me.panMoveGRIB
            ' Centred on both axes; unlike the other panels, Top is not set first.
            TeamTools.CenterControlHorizontal(Me.panMoveGRIB)
            TeamTools.CenterControlVertikal(Me.panMoveGRIB)
        End With

        ' The bottom-strip and right-strip geometries are both recomputed on every call, whichever
        ' layout is active. They use the same constants that were subtracted from panKarte above,
        ' so each strip exactly fills the space the map gave up.
        With Me.UcKP
            .Height = cintKurspilotHeight
            .Top = Me.Height - cintKurspilotHeight
            .Left = 0
            .Width = Me.Width

        End With

        With Me.panKPParent
            .Width = cintKurspilotWidth
            .Height = Me.Height
            .Top = 0
            .Left = Me.Width - cintKurspilotWidth
        End With



    End Sub

#End Region
#Region "Sonstiges"
    ''' <summary>
    ''' A Nothing sender counts as checked, so every button in col is unchecked. An unchecked sender
    ''' changes nothing. Each item is cast with CType to ButtonMenu_DK, so col must hold only such
    ''' controls or an InvalidCastException is thrown.
    ''' </summary>
    Private Sub ControlChecked(ByVal col As Collection, ByVal sender As Button_T)
        Dim blnCheck As Boolean = False
        Dim item As Control
        Dim btn As ButtonMenu_DK

        If sender Is Nothing Then blnCheck = True Else blnCheck = sender.Checked

        If blnCheck Then
            For Each item In col
                btn = CType(item, ButtonMenu_DK)
                If btn IsNot sender Then
                    btn.Checked = False
                End If
            Next
        End If
    End Sub
    Private Sub UpdateBetriebseinstellungen()
        'Methode wird bei Änderungen sowie bei Programmstart angerufen
        With Me.oEngine.Distanzringe
            .LineColor(clsDaten.ObjektTransparenz) = clsDaten.DistanzRingeColor
            .AnzahlKreise = clsDaten.DistanzRingeAnz
            .LineWidth = clsDaten.DistanzLineWidth
            ' In time mode the setting is minutes, converted to miles as minutes * speed / 60: 30
            ' min at a speed of 6 gives 3 sm. The spacing therefore reflects the speed at the
            ' moment of this call, and a speed of 0 collapses the rings to zero spacing.
            If clsDaten.DistanzRingeNachZeit = False Then
                .Abstand_sm = CSng(clsDaten.DistanzRingeValue)
                ' The label shows one decimal in distance mode and whole minutes in time mode.
                Me.lblDistRinge.Text = Format(clsDaten.DistanzRingeValue, "0.0") & " " & DKText.sm
            Else
                'Umrechnen in Zeit
                .Abstand_sm = clsDaten.DistanzRingeValue * CSng(Me.oGPS.NavDaten.oVueg.Value) / 60
                Me.lblDistRinge.Text = Format(clsDaten.DistanzRingeValue, "0") & " min"
            End If
        End With
        Me.oEngine.Schiff.GroesseFaktor = clsDaten.SchiffGroesse


        'Bezugsgeschwindigkeiten
        Me.oEngine.Vorauspeilung.LineColor(clsDaten.ObjektTransparenz) = clsDaten.VorauspeilungColor
        ' The forward bearing and the AIS ships use the same reference speed, so changing the
        ' setting scales both together.
        Me.oEngine.Vorauspeilung.V_Bezug = CSng(clsDaten.Bezugsgeschwindigkeit)
        Me.oEngine.AISSchiffe.V_Bezug = CSng(clsDaten.Bezugsgeschwindigkeit)
        Me.oEngine.Wendewinkel.LineColor(clsDaten.ObjektTransparenz) = clsDaten.VorauspeilungColor
        ' The tacking angle is fixed at 30 here and is not taken from the settings.
        Me.oEngine.Wendewinkel.RWK = 30

        Me.oEngine.Track.LineColor(clsDaten.ObjektTransparenz) = clsDaten.TrackColor
        Me.oEngine.Track.LineWidth = clsDaten.TrackLineWidth
        Me.oEngine.Route.LineColor(clsDaten.ObjektTransparenz) = clsDaten.RoutenColor
        Me.oEngine.Route.LineWidth = clsDaten.RoutenLineWidth

        Me.oEngine.FahneWpR3D.FussColor(clsDaten.ObjektTransparenz) = clsDaten.RoutenColor
        Me.oEngine.FahneWpR3D.FlaggeColor(clsDaten.ObjektTransparenz) = clsDaten.WPFahneColor


        ' The plain waypoint flag always has a black foot, while the route waypoint flag above
        ' uses the route colour for its foot.
        Me.oEngine.FahneWp3D.FussColor(clsDaten.ObjektTransparenz) = Color.Black
        Me.oEngine.FahneWp3D.FlaggeColor(clsDaten.ObjektTransparenz) = clsDaten.WPFahneColor

        Me.oEngine.Peilung.LineWidth = clsDaten.PeilungLineWidth
        Me.oEngine.KreuzPeilung1.LineWidth = clsDaten.PeilungLineWidth
        Me.oEngine.KreuzPeilung2.LineWidth = clsDaten.PeilungLineWidth
        Me.oEngine.Peilung.LineColor(clsDaten.ObjektTransparenz) = clsDaten.PeilungColor
        Me.oEngine.KreuzPeilung1.LineColor(clsDaten.ObjektTransparenz) = clsDaten.Kreuzpeilung1Color
        Me.oEngine.KreuzPeilung2.LineColor(clsDaten.ObjektTransparenz) = clsDaten.Kreuzpeilung2Color

        Me.panMovePlanortControl.Visible = clsDaten.PlanortControlAktiv

        Dim intX As Integer
        Dim intY As Integer
        'Positionieren der MovePanels
        'KP 
        Dim r As Size = Me.oEngine.MenuArea.Size(enumMenuBereich.enRegatta)
        ' Default positions form columns that start 20 px right of the regatta menu area. The top
        ' row sits just below panRouten and the bottom row ends just above panKoppelNav. Each
        ' later column moves right by the previous panel's width plus 5: a regatta width of 156
        ' gives x = 176, and a 200-wide nav data panel puts the next column at 381.
        intX = r.Width + 20
        intY = Me.panKarte.Height - Me.panKoppelNav.Height
        ' The stored coordinates are passed ByRef, so a position reset to its default is written
        ' back into the clsDaten setting. Panels that are not Moveable are left where they are.
        If Me.panMoveKP_NavData.Moveable Then Me.ControlleMovePanelPosition(Me.panMoveKP_NavData, _
                                                                            clsDaten.Instrumente_KPNavDataXPos, _
                                                                            clsDaten.Instrumente_KPNavDataYPos, _
                                                                            New Point(intX, Me.panRouten.Height))
        If Me.panMoveAutobahn.Moveable Then Me.ControlleMovePanelPosition(Me.panMoveAutobahn, _
                                                                       clsDaten.Instrumente_AutobahnXPos, _
                                                                       clsDaten.Instrumente_AutobahnYPos, _
                                                                       New Point(intX, intY - Me.panMoveAutobahn.Height))
        intX = intX + Me.panMoveKP_NavData.Width + 5
        If Me.panMoveKP_SKK.Moveable Then Me.ControlleMovePanelPosition(Me.panMoveKP_SKK, _
                                                                        clsDaten.Instrumente_KPSKKXPos, _
                                                                        clsDaten.Instrumente_KPSKKYPos, _
                                                                        New Point(intX, Me.panRouten.Height))
        If Me.panMoveWindlupe.Moveable Then Me.ControlleMovePanelPosition(Me.panMoveWindlupe, _
                                                                     clsDaten.Instrumente_WindlupeXPos, _
                                                                     clsDaten.Instrumente_WindlupeYPos, _
                                                                     New Point(intX, intY - Me.panMoveWindlupe.Height))



        'Kurspilot
        intX = intX + Me.panMoveKP_SKK.Width + 5
        ' The Kurspilot object panel and the plan position control share the third column, at the
        ' top and the bottom respectively.
        If Me.panMoveKP_Objekt.Moveable Then Me.ControlleMovePanelPosition(Me.panMoveKP_Objekt, _
                                                                            clsDaten.Instrumente_KPObjektXPos, _
                                                                            clsDaten.Instrumente_KPObjektYPos, _
                                                                            New Point(intX, Me.panRouten.Height))


        'Planortcontrol
        If Me.panMovePlanortControl.Moveable Then Me.ControlleMovePanelPosition(Me.panMovePlanortControl, _
                                                                                clsDaten.PlanortControlXPos, _
                                                                                clsDaten.PlanortControlYPos, _
                                                                                New Point(intX, intY - Me.panMovePlanortControl.Height))

        ' Waypoint-reached detection can use a distance threshold, an orthogonal crossing, or
        ' both, each switched by its own setting.
        Me.oEngine.Route.CheckWPEreichtDistanz = clsDaten.WPErreicht_nach_Distanz
        Me.oEngine.Route.CheckWPEreichtOrtho = clsDaten.WPErreicht_nach_Ortho
        Me.oEngine.Route.WPErreichtDistanz_sm = clsDaten.WPErreichtDistanz_sm

        ' The GRIB display flags are copied one to one from the settings into the weather layer.
        Me.oEngine.Wetter.FlowFile = clsDaten.GRIB_FlowFile
        Me.oEngine.Wetter.ShowWaveMax = clsDaten.GRIB_ShowWaveMax
        Me.oEngine.Wetter.ShowWeather = clsDaten.GRIB_ShowWeather
        Me.oEngine.Wetter.ShowWind = clsDaten.GRIB_ShowWind
        Me.oEngine.Wetter.ShowWindMax = clsDaten.GRIB_ShowWindMax

        Me.UpdateChartObjekteAktiv()

        Me.ToolTip_DK1.Active = clsDaten.TooltipsAktiv
        Me.UcKP_Ansteuerung.Autopilot = clsKurspilot.AutopilotAktiv

    End Sub
    ''' <summary>
    ''' Each axis is checked on its own and only against the primary screen's bounds. A coordinate
    ''' is reset when it lies within 10 px of the far edge or beyond it, or when the panel's far
    ''' edge is less than 10 px from the near edge. On a 1920-wide screen x = 1915 is reset, while x
    ''' = -190 with a width of 200 ends at 10 and is kept.
    ''' </summary>
    Private Sub ControlleMovePanelPosition(ByVal pan As PanelMenuMove_DK, _
                                           ByRef x As Integer, _
                                           ByRef y As Integer, _
                                           ByVal pntDefault As Point)
        'Überprüft ob das panel im sichtbaren Bereich liegt
        'Wenn nicht wird das Panel an die standardposition gesetzt
        If x >= Screen.PrimaryScreen.Bounds.Width - 10 Or _
            x + pan.Width < 10 Then
            x = pntDefault.X
        End If
        If y >= Screen.PrimaryScreen.Bounds.Height - 10 Or _
            y + pan.Height < 10 Then
            y = pntDefault.Y
        End If

        ' The possibly corrected values are applied to the panel and, through ByRef, returned to
        ' the caller.
        pan.Left = x

        pan.Top = y

    End Sub

    Private Sub UpdateInstrumente()
        ' The steering and object instruments need a GPS source and any planning type other than
        ' none. The Autobahn instrument below needs route planning specifically, and the Windlupe
        ' needs valid GPS data. Nav data and the plan position control depend only on their
        ' settings.
        Me.panMoveKP_SKK.Visible = clsDaten.Instrumente_KPSKK And _
                                    Me.oGPS.NavDatasource <> GPS.clsGPS.enumGPSDatasource.enNone And _
                                    Me.oKurspilot.TypPlanung <> clsKurspilot.enumTypPlanung.enNone

        Me.panMoveKP_Objekt.Visible = clsDaten.Instrumente_KPObjekt And _
                                      Me.oGPS.NavDatasource <> GPS.clsGPS.enumGPSDatasource.enNone And _
                                      Me.oKurspilot.TypPlanung <> clsKurspilot.enumTypPlanung.enNone

        Me.panMoveAutobahn.Visible = clsDaten.Instrumente_Autobahn And _
                                     Me.oGPS.NavDatasource <> GPS.clsGPS.enumGPSDatasource.enNone And _
                                     Me.oKurspilot.TypPlanung = clsKurspilot.enumTypPlanung.enROUTE

        Me.panMoveWindlupe.Visible = clsDaten.Instrumente_Windlupe And Me.udtGPSStatus = enumGPSStatus.enValidGPSDaten

        Me.panMoveKP_NavData.Visible = clsDaten.Instrumente_KPNavData
        Me.panMovePlanortControl.Visible = clsDaten.PlanortControlAktiv

        ' Checked reflects the stored setting, not visibility, so a button can stay checked while
        ' its panel is hidden for lack of GPS or planning.
        Me.btnInstrKPAnsteuerung.Checked = clsDaten.Instrumente_KPSKK
        Me.btnInstrKPObj.Checked = clsDaten.Instrumente_KPObjekt
        Me.btnInstrWindlupe.Checked = clsDaten.Instrumente_Windlupe
        Me.btnInstrAutobahn.Checked = clsDaten.Instrumente_Autobahn
        Me.btnInstrKPNav.Checked = clsDaten.Instrumente_KPNavData
        Me.btnInstrPlanort.Checked = clsDaten.PlanortControlAktiv

        'Fix wegen activecontrol error
        Me.btnInstrAutobahn.Enabled = (Me.oGPS.NavDatasource <> GPS.clsGPS.enumGPSDatasource.enNone) And (Me.oKurspilot.TypPlanung = clsKurspilot.enumTypPlanung.enROUTE)
        ' Enablement uses the same prerequisites as visibility, without the user setting, so a
        ' button is only usable when its panel could actually appear.
        Me.btnInstrKPAnsteuerung.Enabled = (Me.oGPS.NavDatasource <> GPS.clsGPS.enumGPSDatasource.enNone) And (Me.oKurspilot.TypPlanung <> clsKurspilot.enumTypPlanung.enNone)
        Me.btnInstrKPObj.Enabled = (Me.oGPS.NavDatasource <> GPS.clsGPS.enumGPSDatasource.enNone) And (Me.oKurspilot.TypPlanung <> clsKurspilot.enumTypPlanung.enNone)
        Me.btnInstrWindlupe.Enabled = Me.udtGPSStatus = enumGPSStatus.enValidGPSDaten
    End Sub

#End Region


End Class
