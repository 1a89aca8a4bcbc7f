' A dialog that works in one of two modes. In load mode it lists stored waypoints, and the user
' can pick one, delete it, center the chart on it or send it to the GPS. In save mode it names a
' given point and stores it. Init shows or hides panels by mode and, in load mode, fills the
' catalog combo and then the grid. Filter changes rerun FillGridPunkte, which gets points from
' cPunkt.LoadDB and writes one row per point. Button handlers rebuild a cGeoPos from the selected
' row's hidden coordinate columns.
Imports elvelix.vistanaut.ChartEngine
Imports BelneNix
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.GPS

Public Class frmWegpunkt
    Private oWegpunkt As cPunkt
    Private oEngine As cEngine
    Private udtTyp As enumTyp
    ''' <summary>
    ''' These three filter choices are shared across instances and are written only when a point is
    ''' loaded, so the next dialog opens with the filters of the last successful load.
    ''' </summary>
    Private Shared blnKatalogAlle As Boolean = False
    Private Shared blnNurEigene As Boolean = False
    Private Shared blnSucheUmkreis As Boolean = False
    ''' <summary>
    ''' True until Init has finished setting controls; FillGridPunkte exits while it is set, so
    ''' checkbox and combo events raised during setup don't query the database.
    ''' </summary>
    Private blnInit As Boolean = True
    ''' <summary>
    ''' Optional centre for the distance search; it is handed to cPunkt.LoadDB together with the
    ''' radius from nudDistanz.
    ''' </summary>
    Private oPosAkt As cGeoPos
    Private oGPS As clsGPS

    Public Enum enumTyp
        enLoad = 0
        enSave = 1
    End Enum

    Public Sub New(ByVal udtTypInit As enumTyp, ByVal oWegpunktInit As cPunkt, ByVal oEngineInit As cEngine, ByVal oGPSInit As clsGPS, Optional ByVal oPosAktInit As cGeoPos = Nothing)
        MyBase.New()
        InitializeComponent()
        udtTyp = udtTypInit
        oWegpunkt = oWegpunktInit
        oEngine = oEngineInit
        oPosAkt = oPosAktInit
        oGPS = oGPSInit
    End Sub

    ''' <summary>
    ''' In load mode, btnLoad_Click replaces this with a new point holding only the selected row's
    ''' position and name; in save mode it is the point passed in, renamed and saved.
    ''' </summary>
    Public ReadOnly Property Wegpunkt() As cPunkt
        Get
            Return oWegpunkt
        End Get
    End Property

    ''' <summary>
    ''' Runs from OnLoad, so the controls are configured before the Load event fires.
    ''' </summary>
    Private Sub Init()
        Dim i As Integer = 40
        panPunkte.Visible = udtTyp = enumTyp.enLoad
        panOptionen1.Visible = udtTyp = enumTyp.enLoad
        panOptionen2.Visible = udtTyp = enumTyp.enLoad
        panName.Visible = udtTyp = enumTyp.enSave
        btnSave.Visible = udtTyp = enumTyp.enSave
        btnLoad.Visible = udtTyp = enumTyp.enLoad
        btnKarte.Visible = udtTyp = enumTyp.enLoad
        btnDelete.Visible = udtTyp = enumTyp.enLoad
        btnZumGPS.Visible = (udtTyp = enumTyp.enLoad)


        Select Case udtTyp

            Case enumTyp.enLoad
                panOptionen1.Top = i
                panOptionen2.Top = i
                clsYNP4.PositionereControl(panGPS, i)
                clsYNP4.PositionereControl(panPunkte, i)
                Titel = My.Resources.WP_Laden

            Case enumTyp.enSave
                clsYNP4.PositionereControl(panName, i)
                Me.Width = 420
                Titel = My.Resources.WP_Speichern

        End Select
        ' The dialog height is derived from the running offset i plus the cancel button's height
        ' and a 30-pixel margin.
        Me.Height = i + btnCancel.Height + 30

        If udtTyp = enumTyp.enLoad Then
            Call InitGridPunkte()
            Call FillComboKataloge()
            ' Setting these checkboxes raises CheckedChanged, but with blnInit still True the grid
            ' fill there is skipped; blnInit is cleared just before the single explicit fill
            ' below.
            If blnSucheUmkreis Then chkDistanz.Checked = True
            If blnNurEigene Then chkEigene.Checked = True
            blnInit = False
            nudDistanz.Enabled = chkDistanz.Checked
            Call FillGridPunkte()
            btnKarte.Left = (Me.Width - btnKarte.Width) / 2
        Else
            panName.Top = 40
            txtName.Text = oWegpunkt.Name
            If cKatalog.Auswahl IsNot Nothing Then
                lblKatalog.Text = cKatalog.Auswahl.Name
            Else
                lblKatalog.Text = "??"
            End If
        End If

        ' Applies in both modes: saving needs a name that is not blank after trimming;
        ' txtName_TextChanged keeps this current.
        btnSave.Enabled = txtName.Text.Trim.Length <> 0
        ' Shows the last waypoint number that was sent successfully, which btnZumGPS_Click stores.
        nudWPNr.Value = clsDaten.SendToGPS_Wegpunkt_Nr
        blnInit = False
    End Sub

    Private Sub InitGridPunkte()
        With grdPunkte
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

            .ForeColor = BelneNix.DKConst.ForeColorLabel
            .Rows.Fixed = 1
            .Cols.Fixed = 1
            ' Column layout: 0 number, 1 name, 2 catalog, 3 and 4 formatted latitude and
            ' longitude, 5 y and 6 x as raw values, 7 distance, 8 own-point flag; handlers read
            ' these by index.
            .Cols.Count = 9
            .Rows.Count = .Rows.Fixed
            .Cols(0).Caption = My.Resources.Nr
            .Cols(1).Caption = My.Resources.Name
            .Cols(2).Caption = My.Resources.Karte
            .Cols(3).Caption = My.Resources.Breite
            .Cols(4).Caption = My.Resources.Laenge
            .Cols(7).Caption = My.Resources.Entfernung
            .Cols(5).Visible = False 'y-Koordinate
            .Cols(6).Visible = False 'x-Koordinate
            .Cols(7).Visible = False 'Entfernung
            .Cols(8).Visible = False 'Eigen(1)->Update möglich, Original(0)->Update nicht möglich
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
            .ExtendLastCol = True
        End With
    End Sub

    ''' <summary>
    ''' The combo lists each catalog from the 1-based cKatalog.colKataloge, then an extra last entry
    ''' with number -2 that stands for all catalogs. For example, with three catalogs and the point
    ''' in the second, x becomes 1. With no match, or if the last load used all catalogs, x becomes
    ''' 3, the extra entry.
    ''' </summary>
    Private Sub FillComboKataloge()
        Dim lstKataloge As New Collection
        Dim oKatalog As cKatalog
        Dim i As Integer
        Dim x As Integer = -1
        For i = 1 To cKatalog.colKataloge.Count
            oKatalog = CType(cKatalog.colKataloge(i), cKatalog)
            lstKataloge.Add(oKatalog)
            If oKatalog.Name = oWegpunkt.KatalogName Then
                x = i - 1
            End If
        Next
        lstKataloge.Add(New cKatalog(-2, My.Resources.Alle, "", ""))

        ' Binding and selecting raise SelectedIndexChanged, whose grid fill is skipped while
        ' blnInit is True.
        cmbKataloge.DataSource = lstKataloge
        If x = -1 Or blnKatalogAlle = True Then
            x = cmbKataloge.Items.Count - 1
        End If
        cmbKataloge.SelectedIndex = x
        cmbKataloge.DisplayMember = "Name"
        cmbKataloge.ValueMember = "Nummer"
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch for the current filters. Catalog number -1 is passed when the
    ''' last combo entry is selected, and the real catalog number otherwise. Form and grid redraw
    ''' are switched off for the duration and restored in Finally, even after an error.
    ''' </summary>
    Private Sub FillGridPunkte()

        Dim b, r As Integer
        Dim s As String = ""
        Dim aPunkte() As cPunkt
        Dim lngKatalog As Integer
        Dim oKatalog As cKatalog

        If blnInit = True Then Exit Sub
        Try

            lngKatalog = -1
            Call Enable(False)

            grdPunkte.Rows.Count = grdPunkte.Rows.Fixed
            If cmbKataloge.SelectedIndex <> cmbKataloge.Items.Count - 1 Then
                oKatalog = CType(cmbKataloge.SelectedItem, cKatalog)
                lngKatalog = oKatalog.Nummer
            End If
            aPunkte = Nothing
            cPunkt.LoadDB(aPunkte, lngKatalog, chkEigene.Checked, chkDistanz.Checked, oPosAkt, CInt(nudDistanz.Value))

            With grdPunkte
                If aPunkte IsNot Nothing Then
                    For b = 0 To aPunkte.GetUpperBound(0)

                        ' Data rows start after the header row, so point b lands in row b + 1, and
                        ' the row count grows one row at a time.
                        r = b + grdPunkte.Rows.Fixed
                        .Rows.Count = r + 1
                        .Rows(r).UserData = aPunkte(b).WPNummer
                        .Item(r, 0) = aPunkte(b).WPNummer
                        .Item(r, 1) = aPunkte(b).Name
                        .Item(r, 2) = aPunkte(b).KatalogName
                        ' Degrees are shown as absolute values, and the sign becomes the
                        ' hemisphere letter. For example, y_g = -12 with y_m = 5.25 gives "S 12°
                        ' 05.2500' ".
                        .Item(r, 3) = Math.Abs(aPunkte(b).Position.y_g).ToString("00") & "° " & aPunkte(b).Position.y_m.ToString("00.0000") & "' "
                        If aPunkte(b).Position.y_g >= 0 Then
                            .Item(r, 3) = "N " & .Item(r, 3).ToString
                        Else
                            .Item(r, 3) = "S " & .Item(r, 3).ToString
                        End If

                        .Item(r, 4) = Math.Abs(aPunkte(b).Position.x_g).ToString("000") & "° " & aPunkte(b).Position.x_m.ToString("00.0000") & "' "
                        If aPunkte(b).Position.x_g >= 0 Then
                            .Item(r, 4) = "E " & .Item(r, 4).ToString
                        Else
                            .Item(r, 4) = "W " & .Item(r, 4).ToString
                        End If

                        .Item(r, 5) = aPunkte(b).Position.y
                        .Item(r, 6) = aPunkte(b).Position.x
                        ' The distance from LoadDB's ZusatzInfo is written only when the radius
                        ' filter is on, matching the visibility of column 7.
                        If chkDistanz.Checked Then
                            .Item(r, 7) = Format(aPunkte(b).ZusatzInfo, "0.00") & " " & BelneNix.DKText.sm
                        End If
                        If aPunkte(b).Eigene = True Then
                            .Item(r, 8) = "1"
                        Else
                            .Item(r, 8) = "0"
                        End If

                    Next

                    .AutoSizeCols()
                End If

                ' Called directly so the button states follow the refilled grid, including
                ' disabling everything when no rows came back.
                Call grdPunkte_RowColChange(Nothing, Nothing)
            End With

        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            Call Enable(True)

        End Try

    End Sub

    ''' <summary>
    ''' False shows a wait cursor and suspends grid redraw while rows are added; True undoes both.
    ''' </summary>
    Private Sub Enable(ByVal blnVal As Boolean)
        Me.Enabled = blnVal
        If blnVal Then
            Me.Cursor = Cursors.Default
            grdPunkte.Redraw = True
        Else
            Me.Cursor = Cursors.WaitCursor
            grdPunkte.Redraw = False
        End If
    End Sub


    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        ' The filter state is stored only here, on a successful pick, and is not stored on cancel.
        blnSucheUmkreis = chkDistanz.Checked
        blnNurEigene = chkEigene.Checked

        If cmbKataloge.SelectedIndex = cmbKataloge.Items.Count - 1 Then
            blnKatalogAlle = True
        Else
            blnKatalogAlle = False
        End If

        With grdPunkte
            Dim nRow As Integer = .Row
            ' Nothing happens unless a data row is selected.
            If nRow < .Rows.Fixed Then Exit Sub

            ' The cGeoPos is built from column 6 (x) then column 5 (y), the same order used by
            ' every handler below.
            oWegpunkt = New cPunkt(New cGeoPos(CSng(.Item(nRow, 6).ToString), CSng(.Item(nRow, 5).ToString)))
            oWegpunkt.Name = .Item(nRow, 1).ToString
        End With

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnKarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKarte.Click
        Try
            Dim oPos As cGeoPos
            With grdPunkte
                Dim nRow As Integer = .Row
                If nRow < .Rows.Fixed Then Exit Sub
                oPos = New cGeoPos(CSng(.Item(nRow, 6).ToString), CSng(.Item(nRow, 5).ToString))
                ' Turns off GPS-driven chart orientation before moving the reference position to
                ' the selected point.
                clsYNP4.KartenausrichtungGPS = False
                oEngine.setReferencePos_KeepChart(oPos)
            End With

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub


    Private Sub chkEigene_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEigene.CheckedChanged
        Call FillGridPunkte()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If oWegpunkt Is Nothing Then Exit Sub
        oWegpunkt.Name = txtName.Text
        ' Overwrites the point's catalog with the current selection, if there is one. The dialog
        ' stays open when SaveDB returns False.
        If cKatalog.Auswahl IsNot Nothing Then
            oWegpunkt.KatalogName = cKatalog.Auswahl.Name
            oWegpunkt.KatalogNr = cKatalog.Auswahl.Nummer
        End If
        ' Whether the point is stored is decided by SaveDB's return value.
        If oWegpunkt.SaveDB Then Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        btnSave.Enabled = txtName.Text.Trim.Length <> 0

    End Sub

    Private Sub cmbKataloge_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKataloge.SelectedIndexChanged
        Call FillGridPunkte()
    End Sub

    Private Sub chkDistanz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDistanz.CheckedChanged
        nudDistanz.Enabled = chkDistanz.Checked
        ' The distance column is shown only while the radius filter is on.
        grdPunkte.Cols(7).Visible = chkDistanz.Checked
        lblTitelSM.Enabled = chkDistanz.Checked
        Call FillGridPunkte()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Call Init()
        MyBase.OnLoad(e)
    End Sub

    Private Sub nudDistanz_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDistanz.ValueChanged
        ' The radius only affects results while the distance filter is checked, so other changes
        ' don't trigger a reload.
        If chkDistanz.Checked Then Call FillGridPunkte()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        With grdPunkte
            Dim nRow As Integer = .Row
            If nRow < .Rows.Fixed Then Exit Sub

            ' Only rows flagged "1" in column 8, the user's own points, can be deleted; others
            ' only show a message.
            If CStr(.Item(.Row, 8)) <> "1" Then
                BelneNix.Msg_DK.Message(My.Resources.Msg_WPKannNichtGeloeschtWerden, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' The point to delete is identified by its waypoint number from column 0; afterwards
            ' the grid is reloaded.
            Dim oWP As New cPunkt(New cGeoPos(CSng(.Item(nRow, 6).ToString), CSng(.Item(nRow, 5).ToString)))
            oWP.WPNummer = CInt(.Item(nRow, 0))
            oWP.DeleteDB()
            oWP = Nothing

        End With


        Call FillGridPunkte()
    End Sub


    Private Sub grdPunkte_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPunkte.RowColChange

        With grdPunkte
            ' With no data rows, every row-dependent button is disabled.
            If .Rows.Count <= .Rows.Fixed Then
                btnDelete.Enabled = False
                btnKarte.Enabled = False
                btnLoad.Enabled = False
                btnZumGPS.Enabled = False
                Exit Sub
            End If

            ' A selection on the header row is moved to the first data row, and this call returns
            ' without changing the buttons.
            If .Row < .Rows.Fixed Then
                .Row = .Rows.Fixed
                Exit Sub
            End If

            If udtTyp = enumTyp.enLoad Then
                ' Delete is offered only for own points; the other actions work for any row.
                btnDelete.Enabled = CStr(.Item(.Row, 8)) = "1"
                btnKarte.Enabled = True
                btnLoad.Enabled = True
                btnZumGPS.Enabled = True
            End If

        End With

    End Sub

    Private Sub frmWegpunkt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The point panel stretches down to the cancel button, and the map button stays centered.
        panPunkte.Height = btnCancel.Top - panPunkte.Top
        btnKarte.Left = (Me.Width - btnKarte.Width) / 2

    End Sub

    Private Sub btnZumGPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZumGPS.Click
        Dim nRow As Integer = grdPunkte.Row
        If nRow < grdPunkte.Rows.Fixed Then Exit Sub
        Dim oPos As New cGeoPos(CSng(grdPunkte.Item(nRow, 6).ToString), CSng(grdPunkte.Item(nRow, 5).ToString))

        ' Sends y, x and the chosen number to the device; the number is remembered only if the
        ' send succeeds.
        If oGPS.Send_Wegpunkt(oPos.y, oPos.x, CInt(nudWPNr.Value)) Then
            clsDaten.SendToGPS_Wegpunkt_Nr = CInt(nudWPNr.Value)
        End If
    End Sub
End Class
