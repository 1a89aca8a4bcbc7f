''' <summary>
''' Shows every catalog from ChartEngine.cKatalog.colKataloge in a single-column, read-only grid and
''' lets the user pick one. OnLoad builds the grid, fills it and preselects the row whose Nummer
''' equals the current NrAuswahl. On OK, the selected row index plus one picks the catalog from the
''' 1-based collection. Its number is saved to the configuration, becomes the new NrAuswahl, and the
''' dialog closes with OK.
''' </summary>
Public Class frmKatalog

    ''' <summary>
    ''' Filled in step with the grid, so element i holds the catalog shown in row i.
    ''' </summary>
    Private aoKataloge() As ChartEngine.cKatalog

#Region "Construction - Destruction"

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Code nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Grid setup and filling run before MyBase.OnLoad raises Load, so Load handlers already see
    ''' the filled grid.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        InitGridKataloge()
        FillGridKataloge()
        MyBase.OnLoad(e)
    End Sub

#End Region

#Region "Grids"

    Private Sub InitGridKataloge()
        With grdKataloge
            .AllowEditing = False
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel

            ' With no fixed rows, grid row 0 is the first catalog; the OK handler relies on this
            ' offset of one to the collection index.
            .Rows.Fixed = 0
            .Cols.Fixed = 0

            .Rows.Count = 0
            .Cols.Count = 1

            .ExtendLastCol = True
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        End With
    End Sub

    Private Sub FillGridKataloge()
        Dim intListNum As Integer = 1
        Dim intSelectedRow As Integer = -1

        With grdKataloge
            ' The collection is 1-based, so catalog 3 goes into row 2 and aoKataloge(2).
            For intListNum = 1 To ChartEngine.cKatalog.Anzahl
                ReDim Preserve aoKataloge(intListNum - 1)
                .Rows.Count = intListNum
                aoKataloge(intListNum - 1) = CType(ChartEngine.cKatalog.colKataloge(intListNum), ChartEngine.cKatalog)
                .Item(intListNum - 1, 0) = aoKataloge(intListNum - 1).Name
                .Rows(intListNum - 1).UserData = aoKataloge(intListNum - 1).Nummer
                If aoKataloge(intListNum - 1).Nummer = ChartEngine.cKatalog.NrAuswahl Then
                    intSelectedRow = intListNum - 1
                End If
            Next
            .AutoSizeCol(.Cols.Fixed, .Cols.Count - 1)

            ' Stays -1 when no catalog matches NrAuswahl, and then no row is preselected.
            If intSelectedRow >= 0 Then
                .Row = intSelectedRow
            End If
        End With
    End Sub

#End Region

#Region "Button Events"

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim oKat As ChartEngine.cKatalog

        Try
            ' Guard code.
            With grdKataloge
                ' Row is -1 when nothing is selected, which is below Rows.Fixed of 0.
                If .Row < .Rows.Fixed Then Exit Sub
            End With

            ' Variables for enhanced readibility.
            oKat = CType(ChartEngine.cKatalog.colKataloge(grdKataloge.Row + 1), ChartEngine.cKatalog)

            ' Set selected chart.
            Config.clsDaten.KatalogNr = oKat.Nummer
            ' If Save throws, the empty Catch skips the next steps, so NrAuswahl keeps its old
            ' value and the dialog stays open.
            Config.clsDaten.Save()

            ChartEngine.cKatalog.NrAuswahl = oKat.Nummer
            ' Setting DialogResult closes the modal dialog.
            Me.DialogResult = DialogResult.OK


        Catch ex As Exception
            ' Basic exception handling.
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Set return code and exit.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmKatalog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region

End Class
