' Edits the program's operating settings, which live in the shared Config.clsDaten object: preview
' colours and line widths, distance rings, waypoint-reached rules, ship size, object transparency,
' time zone and the GRIB display options. OnLoad copies the stored values into the controls while
' blnLoad is True, so the change handlers skip during that copy. After that, each handler writes
' its control straight back to Config.clsDaten and invalidates the matching preview panel, whose
' Paint handler redraws from the same settings. Save persists these live edits, and Cancel calls
' Reload to drop them. Closing is refused while oGRIB reports an active import, and a changed
' flow/weather choice sets blnGribRefresh.
Imports BelneNix

Partial Public Class frmBetriebsEinstellungen
    Inherits BelneNix.Form_DK

    ''' <summary>
    ''' Shared by every instance of the form. The constructor sets it to 1 before using it, so the
    ''' first menu button is the one checked on each open.
    ''' </summary>
    Private Shared intInitMenu As Integer = 1

    ''' <summary>
    ''' Only its blnImportAktiv flag is read here, in FormClosing, to keep the dialog open while an
    ''' import runs.
    ''' </summary>
    Private WithEvents oGRIB As New clsGRIB

    Public Sub New(ByVal oEngineInit As elvelix.vistanaut.ChartEngine.cEngine, ByVal oLogbuchInit As Logbuch.clsLogBuch)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        oEngine = oEngineInit
        oLog = oLogbuchInit

        'Zeitzone
        cmbZeitZone.Items.Add("UT (GMT)")
        ' Together with the UT entry above, the item order defines the stored ZeitzoneKennung
        ' index: 0 UT, 1 the Windows setting, 2 MEZ, 3 MESZ. Reordering these entries changes what
        ' saved indices mean.
        cmbZeitZone.Items.Add(My.Resources.WindowsEinstellung)
        cmbZeitZone.Items.Add("MEZ (UT+1)")
        cmbZeitZone.Items.Add("MESZ (UT+2)")

        'ausgeblendete Menüpunkte
        chkAlarmzonen.Enabled = False
        chkTextmarkierungen.Enabled = False
        Panel_DK1.Enabled = False
        panRoute.Enabled = False

        'Buttons deaktivieren
        Me.btnMenu_2.Enabled = False
        Me.btnMenu_3.Enabled = False
        Me.btnPolardiagramm.Enabled = False

        'Menüpunkt initialisieren
        intInitMenu = 1
        ' intInitMenu was just set to 1, so this Select takes Case Else and checks btnMenu_1, and
        ' MenueAnpassen receives 1.
        Select Case intInitMenu
            Case 2
                btnMenu_2.Checked = True
            Case 3
                btnMenu_3.Checked = True
            Case Else
                btnMenu_1.Checked = True
        End Select
        MenueAnpassen(intInitMenu)

        'Einheiten
        Label_DK15.Text = DKText.kn
        Label_DK17.Text = DKText.sm

    End Sub

    ''' <summary>
    ''' Shared by all eight colour buttons. The sender picks which Config.clsDaten colour preloads
    ''' the dialog. On OK, it also picks which colour is overwritten and which preview panel is
    ''' invalidated, so that panel's Paint handler redraws in the new colour. Cancelling the dialog
    ''' leaves the setting untouched.
    ''' </summary>
    Private Sub btnFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFarbeDR.Click, btnFarbeRouten.Click, btnFarbeFahne.Click, btnFarbeVorauspeilung.Click, btnFarbeTrack.Click, btnFarbePeilung.Click, btnFarbeKPeilung1.Click, btnFarbeKPeilung2.Click
        Dim oColorDialog As New ColorDialog

        If sender Is Me.btnFarbeDR Then
            oColorDialog.Color = Config.clsDaten.DistanzRingeColor
        ElseIf sender Is Me.btnFarbeRouten Then
            oColorDialog.Color = Config.clsDaten.RoutenColor
        ElseIf sender Is Me.btnFarbeFahne Then
            oColorDialog.Color = Config.clsDaten.WPFahneColor
        ElseIf sender Is Me.btnFarbeVorauspeilung Then
            oColorDialog.Color = Config.clsDaten.VorauspeilungColor
        ElseIf sender Is Me.btnFarbeTrack Then
            oColorDialog.Color = Config.clsDaten.TrackColor
        ElseIf sender Is Me.btnFarbePeilung Then
            oColorDialog.Color = Config.clsDaten.PeilungColor
        ElseIf sender Is Me.btnFarbeKPeilung1 Then
            oColorDialog.Color = Config.clsDaten.Kreuzpeilung1Color
        ElseIf sender Is Me.btnFarbeKPeilung2 Then
            oColorDialog.Color = Config.clsDaten.Kreuzpeilung2Color
        End If

        If oColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If sender Is Me.btnFarbeDR Then
                Config.clsDaten.DistanzRingeColor = oColorDialog.Color
                Me.panDRShow.Invalidate()
            ElseIf sender Is Me.btnFarbeRouten Then
                Config.clsDaten.RoutenColor = oColorDialog.Color
                Me.panRoutenShow.Invalidate()
            ElseIf sender Is Me.btnFarbeFahne Then
                Config.clsDaten.WPFahneColor = oColorDialog.Color
                Me.panWPShow.Invalidate()
            ElseIf sender Is Me.btnFarbeVorauspeilung Then
                Config.clsDaten.VorauspeilungColor = oColorDialog.Color
                Me.panVorauspeilungShow.Invalidate()
            ElseIf sender Is Me.btnFarbeTrack Then
                Config.clsDaten.TrackColor = oColorDialog.Color
                Me.panTrackShow.Invalidate()
            ElseIf sender Is Me.btnFarbePeilung Then
                Config.clsDaten.PeilungColor = oColorDialog.Color
                Me.panPeilungShow.Invalidate()
            ElseIf sender Is Me.btnFarbeKPeilung1 Then
                Config.clsDaten.Kreuzpeilung1Color = oColorDialog.Color
                Me.panKPeilung1Show.Invalidate()
            ElseIf sender Is Me.btnFarbeKPeilung2 Then
                Config.clsDaten.Kreuzpeilung2Color = oColorDialog.Color
                Me.panKPeilung2Show.Invalidate()
            End If
        End If

        oColorDialog.Dispose()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' While blnLoad is True, each guarded ValueChanged/CheckedChanged handler returns at once,
        ' so filling the controls does not write the same values back or repeat side effects.
        blnLoad = True
        chkTextmarkierungen.Checked = Config.clsDaten.Textmarkierungen
        chkAlarmzonen.Checked = Config.clsDaten.Alarmzonen
        'Autopilot
        If Config.clsDaten.GPS_Autopilot = False Then
            chkAutopilot.Checked = False
            chkAutopilot.Enabled = False
        Else
            chkAutopilot.Checked = clsKurspilot.AutopilotAktiv
            chkAutopilot.Enabled = True
        End If

        'DistanzRinge
        If Config.clsDaten.DistanzRingeNachZeit Then
            tbDRValue.Value = Config.clsDaten.DistanzRingeValue
            rbDR_nZeit.Checked = True
        Else
            tbDRValue.Value = Config.clsDaten.DistanzRingeValue * 10
            rbDR_nDistanz.Checked = True
        End If


        If Config.clsDaten.DistanzRingeNachZeit Then
            lblDRValue.Text = Config.clsDaten.DistanzRingeValue.ToString
            lblDRValue.Text &= " min"
        Else
            ' Distance mode shows one decimal, e.g. 2.5 appears as "2.5" plus the DKText.sm unit,
            ' using the current culture's decimal separator.
            lblDRValue.Text = Format(Config.clsDaten.DistanzRingeValue, "0.0")
            lblDRValue.Text &= " " & DKText.sm
        End If

        tbDRLineWidth.Value = Config.clsDaten.DistanzLineWidth
        tbTrackLineWidth.Value = Config.clsDaten.TrackLineWidth
        tbRoutenLineWidth.Value = Config.clsDaten.RoutenLineWidth

        Me.nudDRAnzahl.Value = Config.clsDaten.DistanzRingeAnz
        Me.nudWPErreichtDistanz.Value = Config.clsDaten.WPErreichtDistanz_sm
        Me.chkWPErreichtDistanz.Checked = Config.clsDaten.WPErreicht_nach_Distanz
        Me.chkWPErreichtOrtho.Checked = Config.clsDaten.WPErreicht_nach_Ortho


        ' SchiffGroesse is a factor: 1.2 becomes slider position 120 and the label "120 %".
        tbSchiffGroesse.Value = Config.clsDaten.SchiffGroesse * 100
        Me.lblSchiffGroesse.Text = tbSchiffGroesse.Value.ToString & " %"

        tbPeilungLineWidth.Value = Config.clsDaten.PeilungLineWidth
        Me.nudBezugsgeschw.Value = Config.clsDaten.Bezugsgeschwindigkeit

        Try
            ' The combo index is the stored ZeitzoneKennung. An index outside the four entries
            ' throws, and the catch falls back to UT at index 0.
            cmbZeitZone.SelectedIndex = Config.clsDaten.ZeitzoneKennung
        Catch ex As Exception
            cmbZeitZone.SelectedIndex = 0
        End Try

        ' blnLoad is cleared here, before the transparency and checkbox settings below, so those
        ' assignments do run their handlers whenever they change a control's value.
        blnLoad = False

        'Transparenz
        Me.tbObjektTransparenz.Maximum = 80
        Me.tbObjektTransparenz.Minimum = 0
        ' The slider shows 100 minus the stored transparency, clamped to 0..80: stored 70 gives
        ' 30, and stored 10 gives 90, which is clamped to 80. Because blnLoad is already False, a
        ' changed slider value fires tbObjektTransparenz_ValueChanged and stores the clamped
        ' figure back, here 20.
        Dim tempWert As Integer = 100 - Config.clsDaten.ObjektTransparenz
        tempWert = Math.Max(Math.Min(tempWert, 80), 0)
        tbObjektTransparenz.Value = tempWert
        tbObjektTransparenz.SmallChange = 1
        tbObjektTransparenz.LargeChange = 10

        'Performance
        Me.chkDistanzringe.Checked = Config.clsDaten.DistanzRingeAktiv
        ' CheckedChanged fires only when Checked actually changes. The handler is therefore called
        ' directly to match the panel's Enabled state and preview to the loaded value, and it also
        ' writes the setting.
        Call Me.chkDistanzringe_CheckedChanged(Nothing, Nothing)
        Me.chkVorauspeilung.Checked = Config.clsDaten.VorauspeilungAktiv
        Me.chkWendewinkel.Checked = Config.clsDaten.WendewinkelAktiv
        ' Called with a Nothing sender, so it only sets the enabled state of the preview and
        ' colour button. Neither sender branch matches, so this call writes no setting.
        Call Me.chkWendewinkelVorauspeilung_CheckedChanged(Nothing, Nothing)
        Me.chkTrack.Checked = Config.clsDaten.TrackAktiv
        ' Called for the same reason as the distance-ring handler: the track controls are enabled
        ' or disabled even if Checked did not change.
        Call Me.chkTrack_CheckedChanged(Nothing, Nothing)
        Me.chkTooltips.Checked = Config.clsDaten.TooltipsAktiv
        Me.chkPlanortControl.Checked = Config.clsDaten.PlanortControlAktiv


        ' The flow/weather choice at open is remembered so FormClosing can tell whether it
        ' changed.
        blnFlowFile_by_Start = Config.clsDaten.GRIB_FlowFile
        Me.rbFlow.Checked = Config.clsDaten.GRIB_FlowFile
        Me.rbWaether.Checked = Not Config.clsDaten.GRIB_FlowFile
        Call SetGRIB_WaetherParameter()

        'Farbeinstellungen initialisieren
        Me.panVorauspeilungShow.BackColor = Me.BackColor
        Me.panWPShow.BackColor = Me.BackColor
        Me.panTrackShow.BackColor = Me.BackColor
        Me.panRoutenShow.BackColor = Me.BackColor
        Me.panPeilungShow.BackColor = Me.BackColor
        Me.panKPeilung1Show.BackColor = Me.BackColor
        Me.panKPeilung2Show.BackColor = Me.BackColor
        Me.panDRShow.BackColor = Me.BackColor

        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' The weather checkboxes reflect the stored flags only in weather mode. When rbFlow is checked
    ''' they are cleared and disabled, while the stored flags stay unchanged.
    ''' </summary>
    Private Sub SetGRIB_WaetherParameter()
        Me.chkGRIB_Weather.Checked = (Config.clsDaten.GRIB_ShowWeather And Not Me.rbFlow.Checked)
        Me.chkGRIB_WaveMax.Checked = (Config.clsDaten.GRIB_ShowWaveMax And Not Me.rbFlow.Checked)
        Me.chkGRIB_Wind.Checked = (Config.clsDaten.GRIB_ShowWind And Not Me.rbFlow.Checked)
        Me.chkGRIB_WindMax.Checked = (Config.clsDaten.GRIB_ShowWindMax And Not Me.rbFlow.Checked)

        Me.chkGRIB_Weather.Enabled = Not Me.rbFlow.Checked
        Me.chkGRIB_WaveMax.Enabled = Not Me.rbFlow.Checked
        Me.chkGRIB_Wind.Enabled = Not Me.rbFlow.Checked
        Me.chkGRIB_WindMax.Enabled = Not Me.rbFlow.Checked
    End Sub

    Private Sub tbDRLineWidht_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDRLineWidth.ValueChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.DistanzLineWidth = tbDRLineWidth.Value
        Me.panDRShow.Invalidate()
    End Sub

    ''' <summary>
    ''' Switching the radio pair fires both handlers, and each sets the same flag to the same value.
    ''' tbDRValue_ValueChanged then reads the unchanged slider position in the new unit, e.g.
    ''' position 25 means 2.5 sm in distance mode but 25 min in time mode.
    ''' </summary>
    Private Sub rbDR_nZeit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDR_nZeit.CheckedChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.DistanzRingeNachZeit = rbDR_nZeit.Checked
        tbDRValue_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub rbDR_nDistanz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDR_nDistanz.CheckedChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.DistanzRingeNachZeit = Not rbDR_nDistanz.Checked
        tbDRValue_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub tbSchiffGroesse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSchiffGroesse.ValueChanged
        If blnLoad Then Exit Sub
        ' Converts the slider percentage back to a factor, e.g. 85 gives 0.85.
        Config.clsDaten.SchiffGroesse = tbSchiffGroesse.Value / 100
        lblSchiffGroesse.Text = tbSchiffGroesse.Value.ToString & " %"
    End Sub

    Private Sub tbBezugsgeschw_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If blnLoad Then Exit Sub
        Config.clsDaten.Bezugsgeschwindigkeit = nudBezugsgeschw.Value
    End Sub

    ''' <summary>
    ''' Also called directly by the radio handlers with Nothing arguments. It reads the mode from
    ''' Config.clsDaten, so that flag must be set before the call. Distance mode divides by 10, so
    ''' position 7 stores 0.7 and shows "0.7".
    ''' </summary>
    Private Sub tbDRValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDRValue.ValueChanged
        If blnLoad Then Exit Sub
        If Config.clsDaten.DistanzRingeNachZeit Then
            Config.clsDaten.DistanzRingeValue = tbDRValue.Value
            lblDRValue.Text = Config.clsDaten.DistanzRingeValue.ToString
            lblDRValue.Text &= " min"
        Else
            Config.clsDaten.DistanzRingeValue = tbDRValue.Value / 10
            lblDRValue.Text = Format(Config.clsDaten.DistanzRingeValue, "0.0")
            lblDRValue.Text &= " " & DKText.sm
        End If
    End Sub

    ''' <summary>
    ''' Each change is already in Config.clsDaten because the handlers write immediately. Save
    ''' persists them, and the OK result ends a ShowDialog call.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Speichern
        Config.clsDaten.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Reload is needed because the handlers have already changed Config.clsDaten while the dialog
    ''' was open. Without it, cancelled edits would stay in effect.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Config.clsDaten.Reload()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Draws a horizontal sample line in the setting's colour and width. The track preview stays
    ''' empty when chkTrack is off, and the look-ahead preview stays empty when both of its
    ''' checkboxes are off. The look-ahead line is drawn 2 pixels wide, and one Peilung width
    ''' applies to all three bearing previews.
    ''' </summary>
    Private Sub panShow_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panVorauspeilungShow.Paint, panPeilungShow.Paint, panKPeilung1Show.Paint, panKPeilung2Show.Paint, panTrackShow.Paint, panDRShow.Paint, panRoutenShow.Paint
        Dim Gra As Graphics = e.Graphics
        ' Beige is only a starting value, and each panel this handler serves replaces it below.
        Dim myPen As New Pen(Drawing.Color.Beige)
        Dim pan As Panel = CType(sender, Panel)

        If pan Is Me.panTrackShow Then
            If Not Me.chkTrack.Checked Then
                myPen.Dispose()
                Exit Sub
            End If
            myPen.Color = Config.clsDaten.TrackColor
            myPen.Width = Config.clsDaten.TrackLineWidth
        End If
        If pan Is Me.panVorauspeilungShow Then
            If Not Me.chkVorauspeilung.Checked And Not Me.chkWendewinkel.Checked Then
                myPen.Dispose()
                Exit Sub
            End If
            myPen.Color = Config.clsDaten.VorauspeilungColor
            myPen.Width = 2
        End If
        If pan Is Me.panRoutenShow Then
            myPen.Color = Config.clsDaten.RoutenColor
            myPen.Width = Config.clsDaten.RoutenLineWidth
        End If
        If pan Is Me.panDRShow Then
            myPen.Color = Config.clsDaten.DistanzRingeColor
            myPen.Width = Config.clsDaten.DistanzLineWidth
        End If
        If pan Is Me.panPeilungShow Or pan Is Me.panKPeilung1Show Or pan Is Me.panKPeilung2Show Then
            myPen.Width = Config.clsDaten.PeilungLineWidth
            If pan Is Me.panPeilungShow Then
                myPen.Color = Config.clsDaten.PeilungColor
            ElseIf pan Is Me.panKPeilung1Show Then
                myPen.Color = Config.clsDaten.Kreuzpeilung1Color
            ElseIf pan Is Me.panKPeilung2Show Then
                myPen.Color = Config.clsDaten.Kreuzpeilung2Color
            End If
        End If

        Dim intY As Integer
        ' Centres the line vertically with allowance for pen width, using CInt's banker's
        ' rounding. For height 20 and width 3, CInt(8.5)=8 plus CInt(1.5)=2 gives y = 10. The line
        ' runs from x 5 to Width-10.
        intY = CInt((pan.Height - myPen.Width) / 2) + CInt(myPen.Width / 2)

        Gra.DrawLine( _
            myPen, _
            5, _
            intY, _
            pan.Width - 10, _
            intY _
        )

        myPen.Dispose()
    End Sub

    ''' <summary>
    ''' The waypoint flag preview is a solid fill of the whole panel rather than a line.
    ''' </summary>
    Private Sub pan_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panWPShow.Paint
        Dim Gra As Graphics = e.Graphics
        Dim mybrush As New System.Drawing.SolidBrush(Config.clsDaten.WPFahneColor)
        Dim pan As Panel = CType(sender, Panel)

        Gra.FillRectangle( _
            mybrush, _
            0, _
            0, _
            pan.Width, _
            pan.Height _
        )

        mybrush.Dispose()
    End Sub

    Private Sub chkDistanzringe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDistanzringe.CheckedChanged
        If blnLoad Then Exit Sub

        ' Disabling this panel greys out all distance-ring settings inside it at once.
        panDistanzRingeEinstell.Enabled = chkDistanzringe.Checked
        Me.panDRShow.Invalidate()
        Config.clsDaten.DistanzRingeAktiv = chkDistanzringe.Checked
    End Sub

    Private Sub tbTrackLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTrackLineWidth.ValueChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.TrackLineWidth = tbTrackLineWidth.Value
        Me.panTrackShow.Invalidate()
    End Sub

    Private Sub tbRoutenLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRoutenLineWidth.ValueChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.RoutenLineWidth = tbRoutenLineWidth.Value
        Me.panRoutenShow.Invalidate()
    End Sub

    Private Sub tbPeilungLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPeilungLineWidth.ValueChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.PeilungLineWidth = tbPeilungLineWidth.Value
        ' One width setting drives all three bearing previews, so each is redrawn.
        Me.panPeilungShow.Invalidate()
        Me.panKPeilung1Show.Invalidate()
        Me.panKPeilung2Show.Invalidate()
    End Sub

    Private Sub chkWendewinkelVorauspeilung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVorauspeilung.CheckedChanged, chkWendewinkel.CheckedChanged
        If blnLoad Then Exit Sub
        ' The look-ahead preview stays usable while either option is on. The sender checks make
        ' only the checkbox that changed write its own flag.
        Dim blnFreigabe As Boolean = (chkWendewinkel.Checked Or chkVorauspeilung.Checked)
        panVorauspeilungShow.Enabled = blnFreigabe
        btnFarbeVorauspeilung.Enabled = blnFreigabe
        Me.panVorauspeilungShow.Invalidate()
        If sender Is Me.chkVorauspeilung Then
            Config.clsDaten.VorauspeilungAktiv = chkVorauspeilung.Checked
        End If
        If sender Is Me.chkWendewinkel Then
            Config.clsDaten.WendewinkelAktiv = chkWendewinkel.Checked
        End If
    End Sub

    Private Sub chkTrack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTrack.CheckedChanged
        If blnLoad Then Exit Sub
        Dim blnFreigabe As Boolean = chkTrack.Checked
        panTrackShow.Enabled = blnFreigabe
        btnFarbeTrack.Enabled = blnFreigabe
        tbTrackLineWidth.Enabled = blnFreigabe
        Me.panTrackShow.Invalidate()
        Config.clsDaten.TrackAktiv = chkTrack.Checked
    End Sub

    Private Sub chkPlanortControl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPlanortControl.CheckedChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.PlanortControlAktiv = chkPlanortControl.Checked
    End Sub

    Private Sub chkTooltips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTooltips.CheckedChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.TooltipsAktiv = chkTooltips.Checked
    End Sub

    Private Sub nudDRAnzahl_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDRAnzahl.ValueChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.DistanzRingeAnz = Me.nudDRAnzahl.Value
    End Sub

    Private Sub tbObjektTransparenz_ValueChanged(sender As Object, e As EventArgs) Handles tbObjektTransparenz.ValueChanged
        If blnLoad Then Exit Sub
        ' This is the inverse of the load conversion: slider 30 stores 70.
        Config.clsDaten.ObjektTransparenz = 100 - tbObjektTransparenz.Value
    End Sub

    Private Sub btnTransparenzDefault_Click(sender As Object, e As EventArgs) Handles btnTransparenzDefault.Click
        ' Slider position 40 stores 60. The setting is written explicitly because ValueChanged
        ' does not fire when the slider already sits at 40.
        tbObjektTransparenz.Value = 40
        Config.clsDaten.ObjektTransparenz = 100 - tbObjektTransparenz.Value
    End Sub

    Private Sub frmBetriebsEinstellungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is cancelled for as long as oGRIB reports an import in progress.
        e.Cancel = oGRIB.blnImportAktiv
        ' This handler only sets blnGribRefresh to True, never clears it, and does so when the
        ' flow choice differs from its value at load.
        If blnFlowFile_by_Start <> Me.rbFlow.Checked Then blnGribRefresh = True
    End Sub

    Private Sub frmBetriebsEinstellungen_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Private Sub cmbZeitZone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZeitZone.SelectedIndexChanged
        If blnLoad Then Exit Sub
        ' The stored value is the combo position, so it depends on the item order set in the
        ' constructor.
        Config.clsDaten.ZeitzoneKennung = cmbZeitZone.SelectedIndex
    End Sub

    Private Sub chkWPErreichtOrtho_CheckedChanged(sender As Object, e As EventArgs) Handles chkWPErreichtOrtho.CheckedChanged
        If blnLoad Then Exit Sub
        ' At least one waypoint-reached rule must stay on. Unchecking the last one re-checks it
        ' and returns, and that re-check fires this handler again, which now passes and stores
        ' True.
        If Me.chkWPErreichtDistanz.Checked = False And Me.chkWPErreichtOrtho.Checked = False Then
            Me.chkWPErreichtOrtho.Checked = True
            Exit Sub
        End If
        Config.clsDaten.WPErreicht_nach_Ortho = Me.chkWPErreichtOrtho.Checked
    End Sub

    Private Sub chkWPErreichtDistanz_CheckedChanged(sender As Object, e As EventArgs) Handles chkWPErreichtDistanz.CheckedChanged
        If blnLoad Then Exit Sub
        ' Applies the same rule from the distance side, so the two checkboxes can never both end
        ' up off.
        If Me.chkWPErreichtDistanz.Checked = False And Me.chkWPErreichtOrtho.Checked = False Then
            Me.chkWPErreichtDistanz.Checked = True
            Exit Sub
        End If
        Config.clsDaten.WPErreicht_nach_Distanz = Me.chkWPErreichtDistanz.Checked
    End Sub

    Private Sub nudWPErreichtDistanz_ValueChanged(sender As Object, e As EventArgs) Handles nudWPErreichtDistanz.ValueChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.WPErreichtDistanz_sm = Me.nudWPErreichtDistanz.Value
    End Sub

    Private Sub nudBezugsgeschw_ValueChanged(sender As Object, e As EventArgs) Handles nudBezugsgeschw.ValueChanged
        If blnLoad Then Exit Sub
        Config.clsDaten.Bezugsgeschwindigkeit = Me.nudBezugsgeschw.Value
    End Sub

End Class
