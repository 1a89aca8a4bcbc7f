' Shows one dialog in three modes: load a stored route, save the passed route, or show route
' information. In load mode the stored routes fill grdRouten, and the selected one's waypoints
' fill grdPunkte. In save and info mode grdPunkte shows the passed oRoute. The caller reads the
' result from the public oRoute and blnZumGPS after DialogResult is set. OnLoad runs Init and then
' ControlsPositionieren. Throughout, grid row Rows.Fixed + k stands for waypoint k of the shown
' route, and blnInit holds back row-change reactions until the grids are filled.
Imports TeamKernel
Imports TeamControls_V2
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.GPS
Imports BelneNix
Imports C1.Win.C1FlexGrid


''' <summary>
''' Kurzinfos zum Dialog
''' </summary>
Public Class frmRouten
    Inherits Form_DK

#Region "Definitionen"


    ''' <summary>
    ''' Es gibt 3 Typen dieses Form:
    ''' </summary>
    Public Enum enumTyp
        ''' <summary>
        ''' ... Laden einer Route
        ''' </summary>
        enLoad
        ''' <summary>
        ''' ... Speichern der übergebenen Route
        ''' </summary>
        enSave
        ''' <summary>
        ''' ... Information anzeigen
        ''' </summary>
        enInfo
    End Enum

#End Region
#Region "Variablen"

#Region "Exemplarvariablen"
    ''' <summary>
    ''' Input route in save and info mode; in load mode the load buttons replace it with the
    ''' selected stored route, so the caller must read it after the dialog closes.
    ''' </summary>
    Public oRoute As cRoute
    Private oGPS As clsGPS
    Private oEngine As cEngine
    Private oKurspilot As clsKurspilot
    ''' <summary>
    ''' Filled by FillGridRouten; each grdRouten data row keeps the DB_ID of one entry in its
    ''' UserData, which GetSelectRoute uses to map back from the row.
    ''' </summary>
    Private aoSavedRouten() As cRoute   ' alle aus der DB geladenen Routen
    Private udtTyp As enumTyp
    ''' <summary>
    ''' True until Init has filled the grids, so grdRouten_RowColChange ignores the row changes
    ''' caused by filling.
    ''' </summary>
    Private blnInit As Boolean = True
    ''' <summary>
    ''' Set only by btnLoadZumGPS_Click, so the caller can tell "load" from "load and send to the
    ''' GPS".
    ''' </summary>
    Public blnZumGPS As Boolean = False
#End Region
#Region "Properties"
#End Region
#Region "Konstruktoren"

    ''' <param name="udtTypInit">Wird erwartet: Laden,Speichern oder Info von Routen</param>
    Public Sub New(ByVal udtTypInit As enumTyp, ByVal oRouteInit As cRoute, ByVal oGPSInit As clsGPS, ByVal oEngineInit As cEngine, ByVal oKurspilotInit As clsKurspilot)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem Aufruf InitializeComponent() durchführen.

        udtTyp = udtTypInit
        ' Only stored here; the grids are built later in Init, called from OnLoad, so changing
        ' these fields after construction and before showing still takes effect.
        oRoute = oRouteInit
        oGPS = oGPSInit
        oEngine = oEngineInit
        oKurspilot = oKurspilotInit

    End Sub

#End Region
#End Region
#Region "Methoden"

#Region "Exemplarmethoden"
    ''' <summary>
    ''' Das Form wird konfiguriert nachdem die relevanten Dateninformationen vorhanden sind. 
    ''' Sichtbarkeit, Enabled, TabIndex aller relevanten Controls werden gesetzt.
    ''' </summary>
    Private Sub Init()
        ' Every visibility flag depends only on the mode fixed in the constructor: the route list
        ' is hidden in info mode, the name panel appears only when saving, and the GPS and
        ' optimisation parts only in info mode.
        panRouten.Visible = udtTyp <> enumTyp.enInfo 'Routenliste sichtbar?
        panName.Visible = udtTyp = enumTyp.enSave
        btnLoad.Visible = udtTyp = enumTyp.enLoad
        btnSave.Visible = udtTyp = enumTyp.enSave
        btnOverwrite.Visible = udtTyp = enumTyp.enSave
        btnDelete.Visible = udtTyp = enumTyp.enLoad
        btnZumGPS.Visible = udtTyp = enumTyp.enInfo
        btnOptimierung.Visible = udtTyp = enumTyp.enInfo
        btnLoadZumGPS.Visible = udtTyp = enumTyp.enLoad
        ' Stays disabled until a fill routine finds rows to reverse; FillGridRouten and
        ' FillGrid_RoutenPunkte enable it.
        chkInverse.Enabled = False
        lblTitelWegstrecke.Visible = udtTyp <> enumTyp.enLoad
        lblWegstrecke.Visible = udtTyp <> enumTyp.enLoad
        panZumGPS.Visible = udtTyp = enumTyp.enInfo


        ' The points grid needs its columns before either fill routine writes cells into it.
        InitGridPunkte()
        If udtTyp <> enumTyp.enInfo Then
            InitGridRouten()
            FillGridRouten()
            ' Cleared before the direct call below, which would otherwise return at once; in load
            ' mode that call shows the waypoints of the route FillGridRouten selected.
            blnInit = False
            grdRouten_RowColChange(Nothing, Nothing)
        End If


        blnInit = False
        ' Load mode shows waypoints only of a selected stored route, so the passed route is drawn
        ' only in save and info mode.
        If udtTyp <> enumTyp.enLoad Then
            FillGrid_RoutenPunkte(oRoute)
        End If


        blnInit = False


        ' Selection.r1 above Rows.Fixed - 1 means a data row, not the header, is selected; with an
        ' empty list these buttons stay off.
        btnOverwrite.Enabled = grdRouten.Selection.r1 > grdRouten.Rows.Fixed - 1
        btnLoad.Enabled = grdRouten.Selection.r1 > grdRouten.Rows.Fixed - 1
        btnPrint.Enabled = grdRouten.Selection.r1 > grdRouten.Rows.Fixed - 1

        ' Same rule as txtName_TextChanged, so a name of only spaces cannot be saved.
        btnSave.Enabled = txtName.Text.Trim.Length <> 0

        btnZumGPS.Enabled = True

        btnLoadZumGPS.Enabled = grdRouten.Selection.r1 > grdRouten.Rows.Fixed - 1

        ' The GPS controls are only visible in info mode, so they are set up only there.
        If udtTyp = enumTyp.enInfo Then InitZumGPS()
    End Sub

    ''' <summary>
    ''' Initialisiert die Komponenten im Bereich "Zusatz-> ZumGPS"
    ''' </summary>
    Public Sub InitZumGPS()

        Try
            ' The first Case sets only visibility and maxima and keeps this label text.
            lblWPNummer.Text = My.Resources.AbWP_Nr
            ' abhängig vom GPS:
            Select Case oGPS.GPSTyp
                ' These three types take no route number. Only the "send all" option is shown,
                ' moved into the place of the hidden "active only" option, and only the
                ' waypoint-number maximum differs per type.
                Case clsGPSTyp.enumGPSTyp.Furuno1623, clsGPSTyp.enumGPSTyp.Garmin, clsGPSTyp.enumGPSTyp.ComNavGPS710
                    lblRoutenNummer.Visible = False
                    rbZumGPSSenden_Aktiv.Visible = False
                    rbZumGPSSenden_Alle.Visible = True
                    rbZumGPSSenden_Alle.Left = rbZumGPSSenden_Aktiv.Left
                    lblRoutenNummer.Visible = False
                    nudRoutenNummer.Visible = False
                    Select Case oGPS.GPSTyp
                        Case clsGPSTyp.enumGPSTyp.Furuno1623
                            nudWPNummer.Maximum = 999
                        Case clsGPSTyp.enumGPSTyp.Garmin
                            nudWPNummer.Maximum = 99
                        Case clsGPSTyp.enumGPSTyp.ComNavGPS710
                            nudWPNummer.Maximum = 399

                    End Select
                    ' With the "active only" option hidden, checking this makes btnZumGPS_Click
                    ' send the whole route for these types.
                    rbZumGPSSenden_Alle.Checked = True
                ' These types take a route number, so its picker is shown. Both pickers get a
                ' type-specific maximum; a maximum of 0 leaves 0 as the only allowed route number,
                ' which matches the check in btnZumGPS_Click.
                Case clsGPSTyp.enumGPSTyp.AISPilot, clsGPSTyp.enumGPSTyp.Furuno1532, clsGPSTyp.enumGPSTyp.Raymarine, clsGPSTyp.enumGPSTyp.maxSea, clsGPSTyp.enumGPSTyp.Furuno1835, clsGPSTyp.enumGPSTyp.Navman7300, clsGPSTyp.enumGPSTyp.Furuno1934, clsGPSTyp.enumGPSTyp.ErsteSchritteGPS, clsGPSTyp.enumGPSTyp.LowranceT5200
                    lblWPNummer.Text = My.Resources.AbWP_Nr
                    rbZumGPSSenden_Aktiv.Visible = False
                    rbZumGPSSenden_Alle.Visible = False
                    lblRoutenNummer.Visible = True
                    nudRoutenNummer.Visible = True
                    Select Case oGPS.GPSTyp
                        Case clsGPSTyp.enumGPSTyp.Raymarine
                            nudWPNummer.Maximum = 999
                            nudRoutenNummer.Maximum = 999
                        Case clsGPSTyp.enumGPSTyp.AISPilot
                            nudWPNummer.Maximum = 999
                            nudRoutenNummer.Maximum = 99
                        Case clsGPSTyp.enumGPSTyp.Furuno1532
                            nudWPNummer.Maximum = 999
                            nudRoutenNummer.Maximum = 99
                        Case clsGPSTyp.enumGPSTyp.maxSea
                            nudWPNummer.Maximum = 999999
                            nudRoutenNummer.Maximum = 30
                        Case clsGPSTyp.enumGPSTyp.Furuno1835
                            nudWPNummer.Maximum = 999999
                            nudRoutenNummer.Maximum = 999
                        Case clsGPSTyp.enumGPSTyp.Navman7300
                            nudWPNummer.Maximum = 999
                            nudRoutenNummer.Maximum = 999
                        Case clsGPSTyp.enumGPSTyp.Furuno1934
                            nudWPNummer.Maximum = 999999
                            nudRoutenNummer.Maximum = 19
                        Case clsGPSTyp.enumGPSTyp.ErsteSchritteGPS
                            nudWPNummer.Maximum = 99
                            nudRoutenNummer.Maximum = 0
                        Case clsGPSTyp.enumGPSTyp.LowranceT5200
                            nudWPNummer.Maximum = 9999
                            nudRoutenNummer.Maximum = 20
                    End Select
                    ' Restores the last route number used. NumericUpDown throws when the stored
                    ' value is outside the new range, for example 25 with a maximum of 19, and 0
                    ' is used instead.
                    Try
                        nudRoutenNummer.Value = clsDaten.SendToGPS_Route_Nr
                    Catch ex As Exception
                        nudRoutenNummer.Value = 0
                    End Try
            End Select
            ' Same fallback for the stored start waypoint number, which is kept for all GPS types.
            Try
                nudWPNummer.Value = clsDaten.SendToGPS_Route_WPNr
            Catch ex As Exception
                nudWPNummer.Value = 0
            End Try
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' Die Controls werden horizontal neu positioniert. Umpositioniert wird abhängig vom Dialog-Typ.
    ''' </summary>
    Private Sub ControlsPositionieren()
        ' Running vertical position handed to clsYNP4.PositionereControl for each panel in turn;
        ' after the Select it sets the form height.
        Dim intY As Integer = 40


        Select Case udtTyp
            Case enumTyp.enLoad
                ' The order of calls is the top-to-bottom order of the panels. Save mode puts the
                ' name first and the stored list last, load mode starts with the list.
                clsYNP4.PositionereControl(panRouten, intY)
                clsYNP4.PositionereControl(panPunkte, intY)
                clsYNP4.PositionereControl(panZusatz, intY)
                Me.Titel = My.Resources.Route_Laden
            Case enumTyp.enSave
                panName.Top = 40
                clsYNP4.PositionereControl(panName, intY)
                clsYNP4.PositionereControl(panPunkte, intY)
                clsYNP4.PositionereControl(panZusatz, intY)
                clsYNP4.PositionereControl(panRouten, intY)
                Me.Titel = My.Resources.Route_Speichern
            Case enumTyp.enInfo
                ' In info mode the name panel is shown read-only only for a named route; an
                ' unnamed route shows just the points and extras.
                If oRoute.Name <> "" Then
                    txtName.Text = oRoute.Name
                    txtName.ReadOnly = True
                    panName.Visible = True
                    clsYNP4.PositionereControl(panName, intY)
                End If
                clsYNP4.PositionereControl(panPunkte, intY)
                clsYNP4.PositionereControl(panZusatz, intY)
                Me.Titel = My.Resources.Route_Info
        End Select

        ' Adds room for the button row (btnCancel.Height) plus a margin below the last panel.
        Me.Height = intY + btnCancel.Height + 30
    End Sub

    ''' <summary>
    ''' Initialisierungen des Routen-Punkte Grids
    ''' </summary>
    Private Sub InitGridPunkte()
        With grdPunkte
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            ' Load mode shows stored routes read-only; in the other modes only columns 7 and 8 can
            ' be edited, by the per-column flags below and grdPunkte_BeforeEdit.
            .AllowEditing = udtTyp <> enumTyp.enLoad
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = DKConst.ForeColorLabel

            .Rows.Fixed = 1
            .Cols.Fixed = 0

            'Titelzeile beschriften
            .Cols.Count = 9
            ' Clears all data rows and keeps only the header, so the fill routines can grow the
            ' grid one row per waypoint.
            .Rows.Count = .Rows.Fixed
            .Cols(0).Caption = My.Resources.Nr
            .Cols(1).Caption = My.Resources.KaK
            .Cols(2).Caption = My.Resources.SKK
            .Cols(3).Caption = My.Resources.Distanz
            .Cols(4).Caption = My.Resources.WegGesamt
            .Cols(5).Caption = My.Resources.Breite
            .Cols(6).Caption = My.Resources.Laenge
            .Cols(7).Caption = My.Resources.AblageRoutenOpt
            .Cols(8).Caption = My.Resources.Name
            .EditOptions = EditFlags.None
            For i As Integer = 0 To .Cols.Count - 1

                ' Column 7 holds the per-waypoint value kept in ZusatzInfo, and column 8 holds the
                ' waypoint name; grdPunkte_AfterEdit writes both back to the route.
                .Cols(i).AllowEditing = (i = 7) Or (i = 8)
            Next

            ' Column 7 is visible only in info mode (see FillGrid_RoutenPunkte), so its header and
            ' alignment are set only there.
            If udtTyp = enumTyp.enInfo Then
                .AutoSizeRow(0)
                .Cols(7).TextAlign = TextAlignEnum.CenterCenter
            End If

            .ExtendLastCol = True
        End With
    End Sub


    ''' <summary>
    ''' Initialisierungen des Routen Grids
    ''' </summary>
    Private Sub InitGridRouten()
        With grdRouten
            .FocusRect = FocusRectEnum.None
            .AllowSorting = AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .AllowEditing = False
            .EditOptions = EditFlags.None
            .ForeColor = DKConst.ForeColorLabel

            .Rows.Fixed = 1
            .Cols.Fixed = 0

            'Titelzeile beschriften
            .Cols.Count = 3
            .Cols(0).Caption = My.Resources.Name
            .Cols(1).Caption = My.Resources.AnzahlWegpunkte
            .Cols(2).Caption = My.Resources.StreckeGesamt

            .Rows.Count = .Rows.Fixed
            .ExtendLastCol = True

            ' Sizes the columns to their headers now; FillGridRouten sizes them again once names
            ' and numbers are in.
            .AutoSizeCols()
        End With


    End Sub

    ''' <summary>
    ''' Das Grid wird mit den gespeicherten Routen aus der Datenbank gefüllt
    ''' </summary>
    Private Sub FillGridRouten()

        ' The connection stays open for LoadDB and is closed in Finally even when loading fails.
        Databases.dbWPRouten.OpenConnection()
        With Databases.dbWPRouten
            Try

                Dim i As Integer
                Dim j As Integer

                ' Drops old rows so that refilling after a delete does not repeat entries.
                grdRouten.Rows.Count = grdRouten.Rows.Fixed

                ' LoadDB fills aoSavedRouten; the -1 argument is passed unchanged. When it returns
                ' 0, the points grid is only cleared.
                If cRoute.LoadDB(aoSavedRouten, -1) = 0 Then
                    FillGrid_RoutenPunkte(Nothing)
                Else


                    If aoSavedRouten IsNot Nothing Then


                        For i = 0 To aoSavedRouten.GetUpperBound(0)
                            With grdRouten
                                j = .Rows.Count
                                .Rows.Count += 1
                                ' DB_ID goes into UserData rather than a visible cell, so
                                ' GetSelectRoute can find the route even when two routes share a
                                ' name.
                                .Rows(.Rows.Count - 1).UserData = aoSavedRouten(i).DB_ID
                                .Item(j, 0) = aoSavedRouten(i).Name
                                .Item(j, 1) = aoSavedRouten(i).AnzahlWegpunkte.ToString("0")
                                .Item(j, 2) = aoSavedRouten(i).Wegstrecke.ToString("0.0")
                                ' Preselects the stored copy of the currently active route, if it
                                ' is in the list.
                                If oRoute.Aktiv Then
                                    If aoSavedRouten(i).DB_ID = oRoute.DB_ID Then grdRouten.Row = j
                                End If
                            End With
                        Next
                        ' When no row matched, the first data row is selected so a route is always
                        ' selected when the list is not empty.
                        If grdRouten.Row < grdRouten.Rows.Fixed Then
                            grdRouten.Row = grdRouten.Rows.Fixed
                        End If
                        grdRouten.AutoSizeCols()
                    End If
                End If

                ' All route actions depend on one rule: a data row is selected. This is false only
                ' when the list is empty.
                btnDelete.Enabled = grdRouten.Row >= grdRouten.Rows.Fixed
                btnOverwrite.Enabled = btnDelete.Enabled
                btnPrint.Enabled = btnDelete.Enabled
                chkInverse.Enabled = btnDelete.Enabled
                btnLoad.Enabled = btnDelete.Enabled
                btnLoadZumGPS.Enabled = btnDelete.Enabled

            Catch ex As Exception
                AppError.Message(ex, True)
            Finally
                .CloseConnection()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Setzt den Cursor auf WaitCursor bzw. auf Default
    ''' </summary>
    Private Sub Enable(ByVal blnVal As Boolean)
        ' Disabling the whole form blocks input while a grid is refilled. Turning off redraw
        ' avoids a repaint per added row; callers pair False and True in try/finally.
        Me.Enabled = blnVal

        If blnVal Then
            Me.Cursor = Cursors.Default
            grdPunkte.Redraw = True
        Else
            Me.Cursor = Cursors.WaitCursor
            grdPunkte.Redraw = False
        End If

    End Sub

    ''' <summary>
    ''' Das Grid wird mit den Punktdaten der Route gefüllt
    ''' </summary>
    ''' <param name="oRt">zu ladende Route</param>
    Private Sub FillGrid_RoutenPunkte(ByVal oRt As cRoute)
        ' Rebuilds the points grid from oRt; Nothing clears it to the header row. The Finally
        ' turns the form back on even after Exit Try or an error.
        Try
            Enable(False)

            Dim i As Integer
            Dim fltStrecke As Single
            Dim dblWK As Double

            grdPunkte.Rows.Count = grdPunkte.Rows.Fixed

            ' wenn keine Route vorhanden ist, dann ist hier fertig.
            If oRt Is Nothing Then Exit Try

            fltStrecke = 0
            With oRt
                '  i ist hier der Verweis auf den Wegpunkt der Route
                '  i ist die Rowpostion im Grid
                For i = 1 To oRt.AnzahlWegpunkte
                    ' Grows the grid by one row per waypoint. Row i (1-based, since Rows.Fixed is
                    ' 1) shows waypoint i-1.
                    grdPunkte.Rows.Count = i + 1
                    ' Wegpunkt-Nummer
                    grdPunkte.Item(i, 0) = i
                    ' rechtweisender Kurs = KaK zum Erreichen des Wegpunktes
                    grdPunkte.Item(i, 1) = .RWK(i - 1).ToString("0.0")
                    ' The steering correction is the change of course at a turning point, so it is
                    ' shown only for waypoints between the first and the last.
                    If i > 1 And i < .AnzahlWegpunkte Then
                        ' VB Mod keeps the sign of the dividend. The two steps after it fold the
                        ' difference into the range -180 to 180. Example: RWK(i-1)=10 and
                        ' RWK(i-2)=350 give -340, then +360 = 20, shown as a starboard correction
                        ' of 20.0.
                        dblWK = .RWK(i - 1) - .RWK(i - 2)
                        dblWK = dblWK Mod 360
                        If dblWK > 180 Then dblWK -= 360
                        If dblWK < -180 Then dblWK += 360
                        If dblWK > 0 Then
                            ' Steuerbordkorrektur ist erforderlich
                            grdPunkte.Item(i, 2) = My.Resources.SteuerungsKorrektur_SB & "  " & Math.Abs(dblWK).ToString("0.0")
                        Else
                            ' Backbordkorrektur ist erforderlich
                            grdPunkte.Item(i, 2) = My.Resources.SteuerungsKorrektur_BB & "  " & Math.Abs(dblWK).ToString("0.0")
                        End If
                    Else
                        ' First and last waypoints get an empty cell rather than a correction.
                        grdPunkte.Item(i, 2) = ""
                    End If
                    ' Strecke bis zu diesem Wegpunkt aufsummieren
                    fltStrecke += .Distanz(i - 1)

                    ' Strecke gerundet zwischen den beiden Wegpunkten im Grid eintragen
                    grdPunkte.Item(i, 3) = .Distanz(i - 1).ToString("0.0") & " " & DKText.sm

                    ' gerundete Strecke vom Start bis zu diesem Wegpunkt im Grid eintragen
                    grdPunkte.Item(i, 4) = fltStrecke.ToString("0.0") & " " & DKText.sm

                    ' Position in %° als Breitengrad in das Grid eintragen
                    grdPunkte.Item(i, 5) = Math.Abs(.Wegpunkt(i - 1).Position.y_g).ToString("00") & "° " & .Wegpunkt(i - 1).Position.y_m.ToString("00.0000") & "' "
                    ' Degrees were written with Math.Abs, so the hemisphere letter from y_dir is
                    ' put in front to carry the sign, for example "N 54° 12.3456' ".
                    grdPunkte.Item(i, 5) = .Wegpunkt(i - 1).Position.y_dir & " " & grdPunkte.Item(i, 5).ToString
                    ' Position in %° als Längengrad in das Grid eintragen
                    grdPunkte.Item(i, 6) = Math.Abs(.Wegpunkt(i - 1).Position.x_g).ToString("000") & "° " & .Wegpunkt(i - 1).Position.x_m.ToString("00.0000") & "' "
                    ' Same for longitude, with three-digit degrees and the x_dir letter in front.
                    grdPunkte.Item(i, 6) = .Wegpunkt(i - 1).Position.x_dir & " " & grdPunkte.Item(i, 6).ToString

                    ' The first waypoint is the start and has no value here, so it shows "-----".
                    ' grdPunkte_BeforeEdit blocks editing that cell for the same reason.
                    If i > 1 Then
                        ' A missing value is set to 20 on the waypoint itself, not only in the
                        ' grid, so the default is kept when the route is saved.
                        If .Wegpunkt(i - 1).ZusatzInfo Is Nothing Then .Wegpunkt(i - 1).ZusatzInfo = 20

                        grdPunkte.Item(i, 7) = Format(CSng(.Wegpunkt(i - 1).ZusatzInfo), "0.0")
                    Else
                        grdPunkte.Item(i, 7) = "-----"
                    End If
                    ' Name des Wegpunktes eintragen
                    grdPunkte.Item(i, 8) = .Wegpunkt(i - 1).Name
                Next
            End With
            ' SetEditCol is applied only to columns 7 and 8 and only outside load mode, matching
            ' the edit rules in InitGridPunkte.
            If udtTyp <> enumTyp.enLoad Then
                grdPunkte.SetEditCol(7)
                grdPunkte.SetEditCol(8)
            End If
            grdPunkte.Cols(7).Visible = udtTyp = enumTyp.enInfo
            grdPunkte.AutoSizeCols()

            lblWegstrecke.Text = oRt.Wegstrecke.ToString("0.0") & " " & DKText.sm
            ' Reversing makes sense only when at least one waypoint is shown.
            chkInverse.Enabled = grdPunkte.Rows.Count > grdPunkte.Rows.Fixed


        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
            Enable(True)
        End Try
    End Sub


    ''' <summary>
    ''' Maps the selected grdRouten row back to its route through the DB_ID in UserData. Returns
    ''' Nothing when no entry matches. It needs aoSavedRouten to be filled and grdRouten.Row to be a
    ''' data row.
    ''' </summary>
    Private Function GetSelectRoute() As cRoute
        For i As Integer = 0 To aoSavedRouten.GetUpperBound(0)
            If aoSavedRouten(i).DB_ID = CInt(grdRouten.Rows(grdRouten.Row).UserData) Then
                Return aoSavedRouten(i)
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Die Treffpunktnamen müssen vor Speichern, etc. noch gesichert werden. 
    ''' </summary>
    ''' <remarks>Wegen der Möglichkeit der Umkehrung.</remarks>
    Private Sub SaveWPNamen()
        ' Copies the names from column 8 back into the route, row Rows.Fixed + i to waypoint i.
        ' Without this, edited names would be lost whenever the grid is rebuilt from oRoute, for
        ' example after a reversal.
        For i As Integer = 0 To oRoute.AnzahlWegpunkte - 1
            oRoute.Wegpunkt(i).Name = grdPunkte.Item(grdPunkte.Rows.Fixed + i, 8).ToString
        Next
    End Sub


    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        ' Init must run before ControlsPositionieren; MyBase.OnLoad comes last, so Load handlers
        ' see a fully set-up form.
        Init()
        ControlsPositionieren()
        MyBase.OnLoad(e)

    End Sub
#End Region
#Region "Eventhandling"

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ' The selected stored route replaces the passed one; with the dialog result OK the caller
        ' takes oRoute as the loaded route.
        oRoute = GetSelectRoute()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnLoadZumGPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadZumGPS.Click
        blnZumGPS = True
        ' Same as btnLoad_Click, but also sets the flag telling the caller to send the route to
        ' the GPS.
        oRoute = GetSelectRoute()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Names are taken from the grid first so they are saved with the route.
        SaveWPNamen()
        oRoute.Name = txtName.Text
        ' SaveDB(False) creates a new record. On failure the dialog stays open with focus on the
        ' name, so the user can pick another one.
        If oRoute.SaveDB(False) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            txtName.Focus()
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If udtTyp <> enumTyp.enLoad Then
            SaveWPNamen()
        End If
        ' In save mode each toggle of chkInverse has already reversed oRoute, so reversing once
        ' more while it is checked gives the caller the original direction. In info mode the
        ' reversal is kept; in load mode the box reversed only the saved routes.
        If chkInverse.Checked And udtTyp = enumTyp.enSave Then
            oRoute.Inverse()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub grdRouten_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRouten.RowColChange
        ' Ignored while Init fills the grids, or when there is no list or no row selected; only
        ' load mode shows the selected stored route below.
        If blnInit Then Exit Sub
        If aoSavedRouten Is Nothing Then Exit Sub
        If grdRouten.Row < 0 Then Exit Sub
        If udtTyp = enumTyp.enLoad Then
            Dim oRt As cRoute
            oRt = GetSelectRoute()
            FillGrid_RoutenPunkte(oRt)
        End If


    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        btnSave.Enabled = txtName.Text.Trim.Length <> 0
    End Sub

    Private Sub chkInverse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInverse.CheckedChanged
        Dim i As Integer
        ' In save and info mode the passed route itself is reversed, after its edited names are
        ' secured, and then redrawn. Each toggle reverses it again.
        If udtTyp <> enumTyp.enLoad Then
            SaveWPNamen()
            oRoute.Inverse()
            FillGrid_RoutenPunkte(oRoute)
        Else

            ' Alle im Grid geführten Routen sollen gedreht werden:
            For i = 0 To aoSavedRouten.GetUpperBound(0)
                aoSavedRouten(i).Inverse()
            Next

            Dim oRt As cRoute
            ' anzeigen der selektierten drehen:
            oRt = GetSelectRoute()
            FillGrid_RoutenPunkte(oRt)

        End If


    End Sub


    Private Sub grdPunkte_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPunkte.AfterEdit

        ' Name des Wegpunktes: maximale Eingabe kann nur 30 Zeichen lang sein
        If grdPunkte.Col = 8 Then

            Dim s As String
            s = grdPunkte.Item(grdPunkte.Row, 8).ToString
            If s.Length > 30 Then
                s = s.Substring(0, 30)
                grdPunkte.Item(grdPunkte.Row, 8) = s
            End If
        End If

        ' A numeric entry in column 7 is stored at once in ZusatzInfo of waypoint e.Row -
        ' Rows.Fixed. grdPunkte_ValidateEdit has already rejected values that are not positive
        ' numbers.
        If grdPunkte.Col = 7 Then

            If IsNumeric(grdPunkte.Item(e.Row, 7)) Then
                oRoute.Wegpunkt(e.Row - grdPunkte.Rows.Fixed).ZusatzInfo = CSng(grdPunkte.Item(e.Row, 7))
            End If
        End If

    End Sub

    Private Sub grdPunkte_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPunkte.BeforeEdit
        ' Editieren ist erlaubt:
        e.Cancel = grdPunkte.Col <> 8 And grdPunkte.Col <> 7
        If grdPunkte.Col = 7 Then
            e.Cancel = grdPunkte.Row = grdPunkte.Rows.Fixed
        End If
    End Sub

    Private Sub grdPunkte_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPunkte.TextChanged

    End Sub

    Private Sub grdPunkte_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles grdPunkte.ValidateEdit
        ' Column 7 accepts only positive numbers: "0", "-2" or text cancel the edit and keep the
        ' old value.
        If grdPunkte.Col = 7 Then

            If IsNumeric(grdPunkte.Editor.Text) Then
                e.Cancel = CSng(grdPunkte.Editor.Text) <= 0
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub btnOverwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverwrite.Click
        ' Überschreiben
        If aoSavedRouten Is Nothing Then Exit Sub
        If grdRouten.Row < 0 Then Exit Sub
        Dim oTemp As cRoute
        oTemp = GetSelectRoute()
        SaveWPNamen()
        oRoute.DB_ID = oTemp.DB_ID
        oRoute.Name = oTemp.Name

        oRoute.SaveDB(True)
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' Löschen einer Route
        Dim i As Integer


        If aoSavedRouten Is Nothing Then Exit Sub
        If grdRouten.Row < 0 Then Exit Sub

        ' Keeps the row position (moved on by one when the first data row is deleted) so a nearby
        ' row can be selected after the list is reloaded.
        i = grdRouten.Row
        If grdRouten.Row = grdRouten.Rows.Fixed Then i += 1

        Dim oRt As cRoute
        oRt = GetSelectRoute()
        ' The selected route's data is removed with DeleteAll and its database entry with
        ' DeleteDB, and the object is then disposed; the list is reloaded from the database
        ' afterwards.
        oRt.DeleteAll()
        oRt.DeleteDB()
        oRt.Dispose()

        FillGridRouten()

        ' After the reload the remembered row may no longer exist; the error from setting it is
        ' then ignored and the reload's own selection stays.
        Try
            grdRouten.Row = i
        Catch ex As Exception
        End Try
        ' Redraws the points grid for whatever row is now selected.
        grdRouten_RowColChange(Nothing, Nothing)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim strName As String = txtName.Text
        ' In load mode the name box is hidden, so the PDF title and file name come from the
        ' selected list row; with no row selected the name is empty.
        If udtTyp = enumTyp.enLoad Then
            strName = ""
            If grdRouten.Row >= 0 Then
                strName = grdRouten.Item(grdRouten.Row, 0).ToString
            End If
        End If
        Dim strFilename As String = "Route_" & strName & ".pdf"
        ' The name can contain characters not allowed in file names, so the full name is corrected
        ' before the Dokumente folder is put in front.
        strFilename = BelneNix.DKTools.FilenameCorrection(strFilename)
        strFilename = Path.Dokumente & "\" & strFilename

        Dim oPDF As New BelneNix.PDFTableDokument(strFilename, PDFDokument.enumPaperOrientation.Landscape, _
                                             PDFDokument.enumPaperSize.A4, 8, My.Resources.Route_Info, strName)

        oPDF.Table.ColWidth(0) = 20
        oPDF.Table.ColWidth(1) = 18
        oPDF.Table.ColWidth(2) = 18
        oPDF.Table.ColWidth(3) = 26
        oPDF.Table.ColWidth(4) = 26
        oPDF.Table.ColWidth(5) = 35
        oPDF.Table.ColWidth(6) = 35
        ' The PDF has 8 columns; grid column 7 (the optimisation value) is left out, so PDF column
        ' 7 takes the name from grid column 8.
        oPDF.Table.ColWidth(7) = 120

        oPDF.Table.ColTitle(0) = My.Resources.Nr
        oPDF.Table.ColTitle(1) = My.Resources.KaK
        oPDF.Table.ColTitle(2) = My.Resources.SKK
        oPDF.Table.ColTitle(3) = My.Resources.Distanz
        oPDF.Table.ColTitle(4) = My.Resources.WegGesamt
        oPDF.Table.ColTitle(5) = My.Resources.Breite
        oPDF.Table.ColTitle(6) = My.Resources.Laenge
        oPDF.Table.ColTitle(7) = My.Resources.Name

        Dim i As Integer
        Dim row As Integer
        With grdPunkte
            row = 0
            ' One PDF row per waypoint row, copying the text already formatted in the grid, so the
            ' PDF matches what is on screen, reversal included.
            For i = .Rows.Fixed To .Rows.Count - 1
                oPDF.Table.AddRow()

                oPDF.Table.ItemValue(row, 0) = .Item(i, 0).ToString
                oPDF.Table.ItemValue(row, 1) = .Item(i, 1).ToString
                oPDF.Table.ItemValue(row, 2) = .Item(i, 2).ToString
                oPDF.Table.ItemValue(row, 3) = .Item(i, 3).ToString
                oPDF.Table.ItemValue(row, 4) = .Item(i, 4).ToString
                oPDF.Table.ItemValue(row, 5) = .Item(i, 5).ToString
                oPDF.Table.ItemValue(row, 6) = .Item(i, 6).ToString
                oPDF.Table.ItemValue(row, 7) = .Item(i, 8).ToString
                row += 1
            Next
        End With

        ' The PDF is opened only when Print reports success.
        If oPDF.Print(True) Then
            oPDF.Show()
        End If

    End Sub

#Region "Routen an GPS übergeben"
    Private Sub btnZumGPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZumGPS.Click

        ' Nothing is sent while the GPS port is closed; the user is told and the method ends.
        If oGPS.PortGPS.IsOpen = False Then
            Msg_DK.Message(My.Resources.SendToGPS_PortNichtOffen, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Dim i, iVon, iRoute, intWPNummer, intRNummer As Integer
        Dim strMsg As String = My.Resources.SendToGPS_RountenPktAnzahl_Hinweis 'Kann die max. Anzahl der Wegpunkt..

        ' Index of the waypoint selected in grdPunkte; it is used as the single waypoint to send,
        ' and the same row is selected again at the end.
        iVon = grdPunkte.Row - grdPunkte.Rows.Fixed

        Dim y() As Single = Nothing
        Dim x() As Single = Nothing

        Cursor = Cursors.WaitCursor
        Try
            ' Both numbers come from the pickers whose ranges InitZumGPS set for the current GPS
            ' type.
            intWPNummer = Convert.ToInt32(nudWPNummer.Value)        'Raymarine, Garmin
            intRNummer = Convert.ToInt32(nudRoutenNummer.Value)     'Furuno, Raymarine
            ' Die Start-Wegpunktnummer bleibt die eingestellte, auch wenn die Schleife ihre Zeile erreicht.
            iRoute = intWPNummer

            Select Case oGPS.GPSTyp
                ' For these types either only the selected waypoint is sent, as a one-element
                ' array, or all waypoints are sent in order. The choice is stored in clsDaten and
                ' in oKurspilot.Send2GPS_WPAktiv.
                Case clsGPSTyp.enumGPSTyp.Furuno1623, clsGPSTyp.enumGPSTyp.Garmin, clsGPSTyp.enumGPSTyp.ComNavGPS710

                    'Die Route nur von einem Punkt V zu einem Punkt B an das GPS senden.
                    If rbZumGPSSenden_Aktiv.Checked = True Then
                        clsDaten.SendToGPS_Route_ObAlleWP = False
                        ReDim y(0)
                        ReDim x(0)
                        ' I >= Von  bis  i <= Bis
                        y(0) = oRoute.Wegpunkt(iVon).Position.y
                        x(0) = oRoute.Wegpunkt(iVon).Position.x

                        ' wird überschrieben in TeamKurspilot
                        oKurspilot.Send2GPS_WPAktiv = True
                    Else

                        clsDaten.SendToGPS_Route_ObAlleWP = True

                        ' The arrays get one slot per data row in grdPunkte, so they match the
                        ' waypoints currently shown.
                        ReDim y(grdPunkte.Rows.Count - grdPunkte.Rows.Fixed - 1)
                        ReDim x(grdPunkte.Rows.Count - grdPunkte.Rows.Fixed - 1)

                        For i = grdPunkte.Rows.Fixed To grdPunkte.Rows.Count - 1
                            If i = intWPNummer Then intWPNummer = iRoute
                            y(i - grdPunkte.Rows.Fixed) = oRoute.Wegpunkt(i - grdPunkte.Rows.Fixed).Position.y
                            x(i - grdPunkte.Rows.Fixed) = oRoute.Wegpunkt(i - grdPunkte.Rows.Fixed).Position.x
                        Next

                        ' wird überschrieben in TeamKurspilot
                        oKurspilot.Send2GPS_WPAktiv = False
                    End If

                Case clsGPSTyp.enumGPSTyp.Raymarine, clsGPSTyp.enumGPSTyp.AISPilot, clsGPSTyp.enumGPSTyp.Furuno1532, clsGPSTyp.enumGPSTyp.maxSea, clsGPSTyp.enumGPSTyp.Furuno1835, clsGPSTyp.enumGPSTyp.Navman7300, clsGPSTyp.enumGPSTyp.Furuno1934, clsGPSTyp.enumGPSTyp.ErsteSchritteGPS, clsGPSTyp.enumGPSTyp.LowranceT5200

                    ' Types with a waypoint limit stop here when the route is too long. For
                    ' example, a route of 31 points for a type limited to 30 shows the warning
                    ' with %GPSTyp and "%i " filled in, and nothing is sent.
                    If oGPS.GPSTyp = clsGPSTyp.enumGPSTyp.maxSea Then
                        '  Bei GPS-Typ "maxSEA" größer als 30 Wegpunkte abbrechen
                        If oRoute.AnzahlWegpunkte > 30 Then
                            strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.maxSea))
                            strMsg = strMsg.Replace("%i ", "30")
                            GoTo anzeigen
                        End If
                    ElseIf oGPS.GPSTyp = clsGPSTyp.enumGPSTyp.Furuno1934 Then
                        ' Bei GPS-Typ "Furuno1934" sind nur 20 Wegpunkte erlaubt
                        If oRoute.AnzahlWegpunkte > 20 Then
                            strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.Furuno1934))
                            strMsg = strMsg.Replace("%i ", "20")
                            GoTo anzeigen
                        End If
                    ElseIf oGPS.GPSTyp = clsGPSTyp.enumGPSTyp.Raymarine Then
                        If oRoute.AnzahlWegpunkte > 30 Then
                            strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.Raymarine))
                            strMsg = strMsg.Replace("%i ", "30")
                            GoTo anzeigen
                        End If
                    ElseIf oGPS.GPSTyp = clsGPSTyp.enumGPSTyp.Navman7300 Then
                        If oRoute.AnzahlWegpunkte > 30 Then
                            strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.Navman7300))
                            strMsg = strMsg.Replace("%i ", "30")
                            GoTo anzeigen
                        End If
                    End If

                    ' Bei GPS-Typ wird die Routennummer-Nr geprüft
                    strMsg = My.Resources.SendToGPS_RountenNummer_Hinweis

                    Select Case oGPS.GPSTyp
                        Case clsGPSTyp.enumGPSTyp.maxSea
                            ' Route number limits per type: 0 to 30, 0 to 19, exactly 0, and 0 to
                            ' 20. Other types here only reject a negative number.
                            If intRNummer < 0 Or intRNummer > 30 Then
                                strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.maxSea))
                                strMsg = strMsg.Replace("%MAX ", 30.ToString)
                                GoTo anzeigen
                            End If

                        Case clsGPSTyp.enumGPSTyp.Furuno1934
                            If intRNummer < 0 Or intRNummer > 19 Then
                                strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.Furuno1934))
                                strMsg = strMsg.Replace("%MAX ", 19.ToString)
                                GoTo anzeigen
                            End If

                        Case clsGPSTyp.enumGPSTyp.ErsteSchritteGPS
                            If intRNummer > 0 Then
                                strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.ErsteSchritteGPS))
                                strMsg = strMsg.Replace("%MAX ", 0.ToString)
                                GoTo anzeigen
                            End If

                        Case clsGPSTyp.enumGPSTyp.LowranceT5200
                            If intRNummer < 0 Or intRNummer > 20 Then
                                strMsg = strMsg.Replace("%GPSTyp", clsGPSTyp.Typname(clsGPSTyp.enumGPSTyp.LowranceT5200))
                                strMsg = strMsg.Replace("%MAX ", 20.ToString)
                                GoTo anzeigen
                            End If
                        Case Else
                            If intRNummer < 0 Then GoTo anzeigen
                    End Select

                    ' i >= Von  bis  i <= Bis
                    ReDim y(grdPunkte.Rows.Count - grdPunkte.Rows.Fixed - 1)
                    ReDim x(grdPunkte.Rows.Count - grdPunkte.Rows.Fixed - 1)
                    For i = grdPunkte.Rows.Fixed To grdPunkte.Rows.Count - 1
                        If i = intWPNummer Then intWPNummer = iRoute
                        y(i - 1) = oRoute.Wegpunkt(i - 1).Position.y
                        x(i - 1) = oRoute.Wegpunkt(i - 1).Position.x
                    Next
                    ' The route number is stored only for types that use one; InitZumGPS restores
                    ' it the next time.
                    clsDaten.SendToGPS_Route_Nr = Convert.ToInt32(nudRoutenNummer.Value)
            End Select


            ' Wegpunktnummer übergeben (Raymarine, Navman7300, Garmin)
            clsDaten.SendToGPS_Route_WPNr = Convert.ToInt32(nudWPNummer.Value)
            clsDaten.Save()

            ' The coordinates go as y and x arrays together with the route and start waypoint
            ' numbers.
            oGPS.Send_Route(intRNummer, intWPNummer, y, x)

            ' Selects the waypoint row that was current when the button was pressed.
            grdPunkte.Row = iVon + grdPunkte.Rows.Fixed

            ' Successful path ends here; the label below is reached only by GoTo from a failed
            ' limit check.
            Exit Sub
anzeigen:
            ' Resets the cursor before the modal message so the user does not see a wait cursor
            ' while reading it.
            Cursor = Cursors.Default
            Msg_DK.Message(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region


    Private Sub frmRouten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub lblWPNummer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWPNummer.Click

    End Sub
#Region "Optimale Route Berechnen"

    ''' <summary>
    ''' Without an optimised track the parameter dialog opens first. If the track is still Nothing
    ''' afterwards, nothing more happens; otherwise the optimisation dialog opens.
    ''' </summary>
    Private Sub btnOptimierung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptimierung.Click

        'Vorgang zuerst initiieren
        If oRoute.OptimalTrack Is Nothing Then
            'Parameter-Dialog aufrufen
            Dim oDialog As New frmRoutenOptParam(oRoute, oEngine)
            oDialog.ShowDialog()
        End If

        'Wetter optmierte Route nicht eingestellt
        If oRoute.OptimalTrack Is Nothing Then Exit Sub

        Dim oOptmierung As New frmRoutenOptmierung(oRoute, oEngine)
        oOptmierung.ShowDialog()

    End Sub
#End Region



    Private Sub nudWPNummer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWPNummer.ValueChanged
        ' For the types without route numbers, the start waypoint number selects the matching row
        ' (number 0 = first waypoint), which btnZumGPS_Click uses for a single-waypoint send. A
        ' number past the last row is ignored.
        Select Case oGPS.GPSTyp
            Case clsGPSTyp.enumGPSTyp.Furuno1623, clsGPSTyp.enumGPSTyp.Garmin, clsGPSTyp.enumGPSTyp.ComNavGPS710
                Try
                    grdPunkte.Row = grdPunkte.Rows.Fixed + Convert.ToInt32(nudWPNummer.Value)
                Catch ex As Exception
                End Try
        End Select
    End Sub

#End Region
#End Region

End Class
