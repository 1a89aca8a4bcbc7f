''' <summary>
''' Edits one polar diagram object: its name and length sit in text controls, its parameter sets are
''' listed in a flex grid, and the ucDiagramm control draws one coloured curve per parameter set.
''' The constructor copies the object's fields into the controls and builds the grid headers, and
''' the Load event then fills the rows and selects the first curve. The add, edit, delete and load
''' handlers each replace or change oPolardiagramm through a child dialog. Each then rebuilds the
''' grid with FillGrid and keeps the selected grid row and the highlighted curve in step. Save
''' writes the name and length back, stores the object and its points, records its intID in the
''' configuration and closes with OK.
''' </summary>
Public Class frmPolardiagramm
    Public oPolardiagramm As clsPolarDiagramm
    Dim colDiagramm As Color = Color.Green
    ''' <summary>
    ''' Stays True until Load has filled the grid, so that RowColChange events raised while rows are
    ''' built do not select a curve.
    ''' </summary>
    Dim blnInit As Boolean = True
    ''' <summary>
    ''' Column holding the wind speed text. The handlers parse it back with CSng and pass it to
    ''' GetParamaterNr, so a grid row is never assumed to equal a parameter index.
    ''' </summary>
    Dim intVCol As Integer = 1


    Sub New(ByVal oPolardiagrammInit As clsPolarDiagramm)
        InitializeComponent()
        oPolardiagramm = oPolardiagrammInit
        txtName.Text = oPolardiagramm.strName
        nudLWL.Value = oPolardiagramm.sngLaenge
        Call InitGrid()
    End Sub

    ''' <summary>
    ''' Column 0 holds the colour swatch and column 1 the wind speed, followed by five column pairs
    ''' of angle and boat speed, 12 columns in all. Merging applies to fixed cells only, so equal
    ''' header texts in neighbouring cells join into one cell.
    ''' </summary>
    Private Sub InitGrid()
        With grd
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = False
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
            .Rows.Fixed = 2
            .Cols.Fixed = 1
            .Cols.Count = 12
            .Rows.Count = .Rows.Fixed
            .Item(0, 0) = "  "
            .Item(1, 0) = "  "
            .Item(0, 1) = My.Resources.PD_V_Wind
            .Item(1, 1) = My.Resources.PD_V_Wind

            .Cols(0).AllowMerging = True
            .Cols(1).AllowMerging = True
            .Rows(0).AllowMerging = True
            .Rows(1).AllowMerging = True
            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly


            For i As Integer = 0 To 4
                ' For example, i = 2 gives columns 6 and 7, both headed "3" in row 0, with degrees
                ' and knots beneath them in row 1.
                .Item(0, 2 * i + 2) = CStr(i + 1)
                .Item(0, 2 * i + 3) = CStr(i + 1)
                .Item(1, (2 * i + 2)) = " ° "
                .Item(1, (2 * i + 3)) = " " & BelneNix.DKText.kn & " "
            Next
            .Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            .Rows(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            .AutoSizeRow(0)
            .Cols(0).Width = 20
            .ExtendLastCol = False
        End With
    End Sub

    ''' <summary>
    ''' Clears all data rows and adds one row per parameter, painting column 0 in that curve's
    ''' colour from ucDiagramm(i). Pass True when the number of curves may have changed, so the
    ''' diagram is rebuilt from the object. Edit passes False because it has already called Change.
    ''' </summary>
    Private Sub FillGrid(ByVal blnInitDiagramm As Boolean)
        If blnInitDiagramm Then ucDiagramm.Init(oPolardiagramm)
        With grd
            .Rows.Count = .Rows.Fixed
            For i As Integer = 0 To oPolardiagramm.intAnzahlParameter - 1
                Dim row As Integer = .Rows.Fixed + i
                .Rows.Count = row + 1
                If i = 0 Then
                    .Item(row, 0) = "    "
                End If
                ' This rounded text is what the handlers later parse to find the parameter, so the
                ' lookup sees the value at two decimals.
                .Item(row, 1) = oPolardiagramm.Parameter(i).sngV_Wind.ToString("0.00")
                .GetCellRange(row, 0, row, 0).StyleNew.BackColor = ucDiagramm(i)

                For j As Integer = 0 To 4
                    .Cols(2 * j + 2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    .Cols(2 * j + 3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

                    .Item(row, 2 * j + 2) = oPolardiagramm.Parameter(i).Values(j).sngPhi_Wind.ToString("0.0")
                    .Item(row, 2 * j + 3) = oPolardiagramm.Parameter(i).Values(j).sngV_Schiff.ToString("0.00")
                Next
            Next
            .AutoSizeCols(1, .Cols.Count - 1, 0)
        End With
        ' Delete and edit need a data row to be selected, and Save also needs a name that is not
        ' blank.
        Dim blnEnabled As Boolean = (grd.Row >= grd.Rows.Fixed)
        btnParamDelete.Enabled = blnEnabled
        btnParamEdit.Enabled = blnEnabled
        btnSave.Enabled = (blnEnabled) And (txtName.Text.Trim.Length <> 0)
    End Sub

    Private Sub btnParamAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParamAdd.Click
        ' The new curve takes its colour from the next free slot, the index equal to the current
        ' count.
        Dim frmPE As New frmPD_ParamEdit(oPolardiagramm, ucDiagramm(oPolardiagramm.intAnzahlParameter))
        If frmPE.ShowDialog = Windows.Forms.DialogResult.OK Then
            oPolardiagramm = frmPE.oPolardiagramm
            FillGrid(True)
            ' The new parameter is taken to be the last one, so both the curve and the grid
            ' selection move to the end.
            ucDiagramm.SelectKurve(oPolardiagramm, oPolardiagramm.intAnzahlParameter - 1)
            grd.Row = grd.Rows.Count - 1
        End If
        frmPE.Dispose()
    End Sub

    Private Sub btnParamEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParamEdit.Click
        Dim intS As Integer = grd.Row - grd.Rows.Fixed
        If intS < 0 Then Exit Sub
        ' Turns the selected row's wind speed back into a parameter index.
        intS = oPolardiagramm.GetParamaterNr(CSng(grd.Item(grd.Row, intVCol)))
        Dim frmPE As New frmPD_ParamEdit(oPolardiagramm, intS, ucDiagramm(intS))
        If frmPE.ShowDialog = Windows.Forms.DialogResult.OK Then
            oPolardiagramm = frmPE.oPolardiagramm
            ucDiagramm.Change(oPolardiagramm)
            FillGrid(False)
            SetSelectID(intS)
        End If
        frmPE.Dispose()
    End Sub

    Private Sub btnParamDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParamDelete.Click
        Dim intS As Integer = grd.Row - grd.Rows.Fixed
        ' The last remaining parameter cannot be deleted; the message puts the diagram name in
        ' place of %i.
        If oPolardiagramm.intAnzahlParameter = 1 Then
            BelneNix.Msg_DK.Message(My.Resources.PD_Param_Hinweis.Replace("%i", oPolardiagramm.strName), MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If intS < 0 Then Exit Sub
        intS = oPolardiagramm.GetParamaterNr(CSng(grd.Item(grd.Row, intVCol)))
        If BelneNix.Msg_DK.Message(My.Resources.PDPkt_Delete_Hinweis.Replace("%i", oPolardiagramm.Parameter(intS).sngV_Wind.ToString), MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        oPolardiagramm.Parameter_Delete(intS)
        FillGrid(True)
        ' Selects the row before the deleted one. For example, deleting index 3 selects 2, and
        ' deleting index 0 stays at 0.
        SetSelectID(Math.Max(intS - 1, 0))
    End Sub

    Private Sub btnPD_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPD_Load.Click
        Dim frmPL As New frmPD_Liste(oPolardiagramm, oPolardiagramm.DB)

        If frmPL.ShowDialog = Windows.Forms.DialogResult.OK Then
            oPolardiagramm = frmPL.oPolardiagramm
            ' When the list dialog returns OK but no diagram, the whole form closes with Cancel.
            If oPolardiagramm Is Nothing Then
                frmPL.Dispose()
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
            txtName.Text = oPolardiagramm.strName
            nudLWL.Value = oPolardiagramm.sngLaenge
            FillGrid(True)
            SetSelectID(0)
        End If
        frmPL.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The object is saved before its intID is written to the configuration, so the stored ID
        ' refers to the saved record.
        oPolardiagramm.strName = txtName.Text
        oPolardiagramm.sngLaenge = CSng(nudLWL.Value)
        oPolardiagramm.SaveDB()
        oPolardiagramm.SaveDB_Punkte()
        elvelix.vistanaut.Config.clsDaten.PolardiagrammID = oPolardiagramm.intID
        elvelix.vistanaut.Config.clsDaten.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Save needs both a name that is not blank and at least one parameter.
        btnSave.Enabled = (txtName.Text.Trim.Length <> 0) And (oPolardiagramm.intAnzahlParameter > 0)
    End Sub

    Private Sub frmPolardiagramm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frmPolardiagramm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid is filled while blnInit is still True, so row changes during filling are
        ' ignored, and curve 0 is then selected explicitly.
        FillGrid(True)
        blnInit = False
        ucDiagramm.SelectKurve(oPolardiagramm, 0)
    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        ' Both arguments are Nothing, which the edit handler does not read.
        btnParamEdit_Click(Nothing, Nothing)
    End Sub


    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.RowColChange
        If blnInit Then Exit Sub
        Dim intS As Integer = grd.Row - grd.Rows.Fixed
        If intS < 0 Then Exit Sub
        intS = oPolardiagramm.GetParamaterNr(CSng(grd.Item(grd.Row, intVCol)))
        ucDiagramm.SelectKurve(oPolardiagramm, intS)
    End Sub

    ''' <summary>
    ''' inID is a parameter index, and its grid row is offset by the fixed rows, so index 2 becomes
    ''' row 4. The curve is selected even when no data rows exist.
    ''' </summary>
    Private Sub SetSelectID(ByVal inID As Integer)
        If oPolardiagramm.intAnzahlParameter > 0 Then
            grd.Row = grd.Rows.Fixed + inID
        End If
        ucDiagramm.SelectKurve(oPolardiagramm, inID)
    End Sub

    Private Sub StandardButton_dk1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StandardButton_dk1.Click
        ' Opens the comment dialog for the current diagram, and its result is not checked.
        Dim frmK As New frmPD_Kommentar(oPolardiagramm)
        frmK.ShowDialog()
        frmK.Dispose()
    End Sub

End Class
