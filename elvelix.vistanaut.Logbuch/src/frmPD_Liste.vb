' Lists every polar diagram loaded from the given database in a two-column grid (name, comment),
' and returns the user's choice through the public oPolardiagramm field. The constructor loads the
' array aoPD, sets up the grid and fills it. Grid rows map to array indices offset by the single
' fixed header row, and the Delete, Edit and OK handlers all rely on that mapping. Add hands back
' a newly constructed diagram instead. OK also writes the chosen ID to the configuration and saves
' it.
Imports BelneNix.DKConst

Public Class frmPD_Liste
    Public oPolardiagramm As clsPolarDiagramm
    Private aoPD() As clsPolarDiagramm
    Private strDB As String

    Public Sub New(ByVal oPolardiagrammInit As clsPolarDiagramm, ByVal strDBInit As String)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oPolardiagramm = oPolardiagrammInit
        strDB = strDBInit
        ' The result may be Nothing, which FillGrid checks for before reading the array.
        aoPD = clsPolarDiagramm.LoadDB_Alle(strDB)
        InitGrid()
        FillGrid()
    End Sub

    Private Sub InitGrid()
        With Me.grd
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
            .Rows.Fixed = 1
            .Cols.Fixed = 0
            .Cols.Count = 2
            .Rows.Count = .Rows.Fixed
            .Cols(0).Caption = My.Resources.PD_Bezeichnung
            .Cols(1).Caption = My.Resources.PD_Kommentar
            .AutoSizeCols()
            .ExtendLastCol = True
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds all data rows from aoPD and preselects the row whose intID matches oPolardiagramm,
    ''' falling back to the first data row. For example, with one fixed row and three diagrams, a
    ''' match at index 1 selects grid row 2.
    ''' </summary>
    Private Sub FillGrid()
        Dim bZeileGewaehlt As Boolean
        Dim i As Integer
        Dim iRowSelected As Integer = -1
        Dim iRow As Integer
        With Me.grd
            .Rows.Count = .Rows.Fixed
            If Not aoPD Is Nothing Then
                For i = 0 To aoPD.GetUpperBound(0)
                    iRow = i + .Rows.Fixed
                    .Rows.Count = iRow + 1
                    .Item(iRow, 0) = aoPD(i).strName
                    .Item(iRow, 1) = aoPD(i).strKommentar
                    If Not Me.oPolardiagramm Is Nothing AndAlso aoPD(i).intID = Me.oPolardiagramm.intID Then
                        iRowSelected = iRow
                    End If
                    .AutoSizeRow(iRow)
                Next
            End If
        End With
        ' A row is selected only when the grid has data rows;
        ' otherwise Delete stays disabled.
        bZeileGewaehlt = (Me.grd.Rows.Count > Me.grd.Rows.Fixed)
        If bZeileGewaehlt Then
            If iRowSelected = -1 Then
                iRowSelected = Me.grd.Rows.Fixed
            End If
            Me.grd.Row = iRowSelected
        End If
        Me.btnDelete.Enabled = bZeileGewaehlt
    End Sub

    Private Sub btnParamAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Passes -1 as the ID and closes with OK without changing the list or the configuration.
        Me.oPolardiagramm = New clsPolarDiagramm(-1, Me.strDB)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Converts the grid row to an array index; a negative value means only the header is
        ' current.
        Dim iRow As Integer = Me.grd.Row - Me.grd.Rows.Fixed
        If iRow < 0 Then Return
        If BelneNix.Msg_DK.Message(My.Resources.PD_Delete_Hinweis.Replace("%i", Me.aoPD(iRow).strName), MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) <> System.Windows.Forms.DialogResult.Yes Then
            Return
        End If
        Me.aoPD(iRow).DeleteDB()
        Dim i As Integer
        ' Shifts later entries down by one, then shrinks the array. Deleting index 0 of three
        ' moves items 1 and 2 to 0 and 1, so the upper bound becomes 1. Deleting the last
        ' remaining item leaves an empty array, so FillGrid adds no rows and disables Delete.
        For i = iRow To Me.aoPD.GetUpperBound(0) - 1
            Me.aoPD(i) = Me.aoPD(i + 1)
        Next
        ReDim Preserve Me.aoPD(Me.aoPD.GetUpperBound(0) - 1)
        FillGrid()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim formPD_Kommentar As frmPD_Kommentar
        Dim iRow As Integer = Me.grd.Row - Me.grd.Rows.Fixed
        If iRow < 0 Then Return
        ' Reached through grd_DoubleClick, which passes Nothing for both arguments; they are not
        ' read.
        formPD_Kommentar = New frmPD_Kommentar(Me.aoPD(iRow))
        If formPD_Kommentar.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Stores the object returned by the editor, then refreshes the grid to show its edited
            ' text.
            Me.aoPD(iRow) = formPD_Kommentar.oPolardiagramm
            FillGrid()
        End If
        formPD_Kommentar.Dispose()
    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
        Me.btnEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim iRow As Integer = Me.grd.Row - Me.grd.Rows.Fixed
        ' Without a data row, both the result and the stored configuration ID are cleared to
        ' -1/Nothing.
        If iRow < 0 Then
            Me.oPolardiagramm = Nothing
            vistanaut.Config.clsDaten.PolardiagrammID = -1
        Else
            Me.oPolardiagramm = Me.aoPD(iRow)
            vistanaut.Config.clsDaten.PolardiagrammID = Me.aoPD(iRow).intID
        End If
        vistanaut.Config.clsDaten.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
