''' <summary>
''' Dialog that lists the AIS ships held by the chart engine in a read-only, sortable grid and lets
''' the user move the chart to one of them. The constructor stores the engine, sets up the fifteen
''' grid columns once and fills them. The refresh button rebuilds the rows from the engine's current
''' list. Hidden columns 3 and 4 keep each ship's raw y and x next to the formatted position text.
''' The map button uses them to build a position for the selected row, marks that ship's MMSI as
''' selected in the engine and sets the chart reference there.
''' </summary>
Public Class frmAISObjekte

#Region "Deklaration"
    ''' <summary>
    ''' Source of the ship list and target of the selection; FillGrid and btnKarte_Click both read
    ''' it.
    ''' </summary>
    Dim oEngine As ChartEngine.cEngine
#End Region


    Public Sub New(ByVal oEngineInit As ChartEngine.cEngine)
        MyBase.New()


        'Dieser Aufruf ist erforderlich für den Windows Form-Designer.
        InitializeComponent()

        ' Must be set before FillGrid, which reads AISSchiffe from it.
        oEngine = oEngineInit

        InitGrid()
        FillGrid()

    End Sub

#Region "Grid"
    Private Sub InitGrid()

        With Me.grd
            ' Only the size changes to 11; the font family and style are kept.
            .Font = New Font(.Font.Name, 11, .Font.Style)

            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowEditing = False
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.Free
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel
            .Rows.Fixed = 1
            .Cols.Fixed = 0
            ' Indices 0 to 14 match the columns FillGrid writes. Because Cols.Fixed is 0, the name
            ' column sorts like any other.
            .Cols.Count = 15
            ' Leaves only the header row until FillGrid adds ships.
            .Rows.Count = .Rows.Fixed

            .Cols(0).Caption = My.Resources.Resources.Name
            .Cols(1).Caption = My.Resources.Resources.MMSI
            .Cols(2).Caption = My.Resources.Resources.Position_str
            .Cols(5).Caption = My.Resources.Resources.Positionsgenauigkeit
            .Cols(6).Caption = My.Resources.Resources.KueG
            .Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
            .Cols(7).Caption = My.Resources.Resources.VueG
            .Cols(7).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
            .Cols(8).Caption = My.Resources.Resources.Navigationsstatus
            .Cols(9).Caption = My.Resources.Resources.TurnRate
            .Cols(9).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
            .Cols(10).Caption = My.Resources.Resources.Rufzeichen
            .Cols(11).Caption = My.Resources.Resources.Schiffstyp
            .Cols(12).Caption = My.Resources.Resources.ETA + " UT"
            .Cols(13).Caption = My.Resources.Resources.Bestimmungsort
            .Cols(14).Caption = My.Resources.Resources.Zeitstempel

            ' Columns 3 and 4 hold the numeric y and x that btnKarte_Click reads back, so they
            ' stay hidden but must not be removed.
            .Cols(3).Visible = False
            .Cols(4).Visible = False

            'Editierfähige Zellen kennzeichnen: --------------------------------------------------------
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
            .ExtendLastCol = True

        End With

    End Sub

    Private Sub FillGrid()

        With Me.grd
            ' Drops all data rows so a refresh rebuilds the list instead of appending to it.
            .Rows.Count = .Rows.Fixed

            ' If the list is Nothing, the grid stays empty and btnKarte keeps its previous enabled
            ' state.
            If Not Me.oEngine.AISSchiffe Is Nothing Then
                Dim i As Integer
                Dim sel_row As Integer = -1

                Dim objAISSchiff As ChartEngine.cAISSchiff

                For i = 0 To Me.oEngine.AISSchiffe.Anzahl - 1
                    objAISSchiff = Me.oEngine.AISSchiffe.AISSchiff_ByIndex(i)
                    If Not objAISSchiff Is Nothing Then
                        ' Row count follows the index, so a Nothing entry before a valid one
                        ' leaves a blank row. For example, ships at 0 and 2 with Nothing at 1 give
                        ' three data rows, and the second is blank.
                        .Rows.Count = .Rows.Fixed + i + 1
                        .Item(.Rows.Fixed + i, 0) = objAISSchiff.strSchiffsname
                        .Item(.Rows.Fixed + i, 1) = objAISSchiff.lngMMSIUserID.ToString("0")
                        ' Remembers the row of the ship the engine has selected; if several rows
                        ' match, the last one wins.
                        If objAISSchiff.lngMMSIUserID = Me.oEngine.AISSchiffe.SelectedID Then
                            sel_row = .Rows.Fixed + i
                        End If
                        .Item(.Rows.Fixed + i, 2) = objAISSchiff.Position.y_Text & " " & objAISSchiff.Position.x_Text
                        .Item(.Rows.Fixed + i, 3) = objAISSchiff.Position.y
                        .Item(.Rows.Fixed + i, 4) = objAISSchiff.Position.x
                        .Item(.Rows.Fixed + i, 5) = objAISSchiff.PositionAccuracy_Text
                        .Item(.Rows.Fixed + i, 6) = objAISSchiff.KueG.ToString("0°")
                        .Item(.Rows.Fixed + i, 7) = objAISSchiff.VueG.ToString("0.0") & " " & BelneNix.DKText.kn
                        .Item(.Rows.Fixed + i, 8) = objAISSchiff.Navigationsstatus_Text
                        .Item(.Rows.Fixed + i, 9) = objAISSchiff.sngRateOfTurn.ToString("0.0") & " °/min"
                        .Item(.Rows.Fixed + i, 10) = objAISSchiff.strRufzeichen
                        .Item(.Rows.Fixed + i, 11) = objAISSchiff.Schiffstyp_Text
                        .Item(.Rows.Fixed + i, 12) = objAISSchiff.strETA_UTC
                        .Item(.Rows.Fixed + i, 13) = objAISSchiff.strBestimmungsort
                        .Item(.Rows.Fixed + i, 14) = objAISSchiff.Timestamp.ToString("HH:mm:ss")
                    End If

                Next

                .AutoSizeCols()

                ' sel_row stays -1 when no ship matches, and the current row is then left as it
                ' is.
                If sel_row >= .Rows.Fixed Then
                    .Row = sel_row
                    .ShowCell(.Row, 0)
                End If

                ' The map button only works when at least one data row exists.
                Me.btnKarte.Enabled = (.Rows.Count > .Rows.Fixed)

            End If

        End With

    End Sub
#End Region

#Region "Resize"

    Private Sub frmAISObjekte_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Centres the button horizontally; a width of 400 and a button of 100 give a Left of 150.
        Me.btnKarte.Left = (Me.Width - Me.btnKarte.Width) / 2
    End Sub
#End Region

#Region "Button Klick"
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.FillGrid()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnKarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKarte.Click
        Try

            Dim row As Integer = Me.grd.Row
            ' Does nothing when the header row is current or no row is selected.
            If row < Me.grd.Rows.Fixed Then Exit Sub
            ' x from column 4 comes first, then y from column 3. A blank row makes this conversion
            ' throw, and the outer handler reports it.
            Dim pos As New VistaCore.cGeoPos(CSng(Me.grd.Item(row, 4).ToString), CSng(Me.grd.Item(row, 3).ToString))

            clsYNP4.KartenausrichtungGPS = False
            Try
                ' A value that cannot convert to Long is ignored, so the chart still moves without
                ' the selection being updated.
                Dim mmsiID As Long = CType(Me.grd.Item(row, 1), Long)
                Me.oEngine.AISSchiffe.SelectedID = mmsiID
            Catch ex As Exception
            End Try
            Me.oEngine.setReferencePos_KeepChart(pos)

        Catch ex As Exception
            ' Any other failure is passed to AppError.Message rather than leaving the click
            ' handler.
            TeamKernel.AppError.Message(ex, False)
        End Try
    End Sub
#End Region

End Class
