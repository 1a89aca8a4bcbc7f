''' <summary>
''' Shows the waypoints of a route's optimised track in a grid with a two-row header, along with any
''' constant flow or wind parameters used, and sizes the form to fit. The constructor builds the
''' header once and, if the route has an OptimalTrack, calls InitParam and then FillGrid. The
''' parameter button opens a parameter dialog and, on OK, takes the route it returns and runs both
''' methods again. InitParam arranges the panels and the form height, and FillGrid rebuilds the data
''' rows from the track's points.
''' </summary>
Public Class frmRoutenOptmierung
    Dim oRoute As ChartEngine.cRoute
    Dim oEngine As ChartEngine.cEngine
    ''' <summary>
    ''' Holds panFlow's designer position, read before any layout change, so InitParam can move the
    ''' panel back after shifting it up.
    ''' </summary>
    Dim intPanFlowTop As Integer

    Public Sub New(ByVal oRouteInit As ChartEngine.cRoute, ByVal oEngineInit As ChartEngine.cEngine)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        intPanFlowTop = panFlow.Top
        ' The route reference may later be replaced by the one returned from the parameter dialog.
        oRoute = oRouteInit
        oEngine = oEngineInit

        ' Rows 0 and 1 are both fixed header rows; with FixedOnly merging, only header cells are
        ' merged.
        With grdPunkte
            .Rows.Count = 2
            .Rows.Fixed = 2
            .Cols.Fixed = 0
            .Cols.Count = 10
            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly

            ' Columns 0 to 4 and 9 repeat the same text in both header rows so the two cells merge
            ' vertically into one.
            .Item(0, 0) = My.Resources.Breite
            .Item(1, 0) = My.Resources.Breite
            .Item(0, 1) = My.Resources.Laenge
            .Item(1, 1) = My.Resources.Laenge
            .Item(0, 2) = My.Resources.KueG
            .Item(1, 2) = My.Resources.KueG
            .Item(0, 3) = My.Resources.VueG
            .Item(1, 3) = My.Resources.VueG
            .Item(0, 4) = My.Resources.KursZumWind
            .Item(1, 4) = My.Resources.KursZumWind
            ' Columns 5 and 6 share their top text so row 0 merges them horizontally, and row 1
            ' marks column 6 as the total; columns 7 and 8 follow the same pattern.
            .Item(0, 5) = My.Resources.Distanz & " [" & BelneNix.DKText.sm & "]"
            .Item(0, 6) = My.Resources.Distanz & " [" & BelneNix.DKText.sm & "]"
            .Item(1, 6) = My.Resources.Gesamt
            .Item(0, 7) = My.Resources.Zeit & " [h]"
            .Item(0, 8) = My.Resources.Zeit & " [h]"
            .Item(1, 8) = My.Resources.Gesamt
            .Item(0, 9) = "ETA"
            .Item(1, 9) = "ETA"

            'Mergin-Handling für einzelne Spalten festlegen 
            Dim c As Integer
            ' Merging must be enabled per column for identical adjacent header cells to join.
            For c = 0 To .Cols.Count - 1
                .Cols(c).AllowMerging = True
                .Cols(c).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            Next

            .Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            .Cols.MinSize = 60
            .Rows(0).AllowMerging = True
            .Rows(1).AllowMerging = True

            .AutoSizeRow(0)

            .ExtendLastCol = True
        End With

        ' Without an OptimalTrack the grid keeps only its header and the panels keep their
        ' designer state.
        If Not oRoute.OptimalTrack Is Nothing Then
            InitParam()

            FillGrid()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub FillGrid()
        'Grid für Wegpunkte füllen
        Dim oPkt() As ChartEngine.cRouteOpt_Punkt = oRoute.OptimalTrack.aoPkt
        Dim i As Integer
        Dim sngDauer_neu As Single
        Dim sngDistanz_Gesamt As Single
        sngDauer_neu = 0
        Dim sFormatEinzelDist As String
        Dim sFormatEinzelDauer As String

        sFormatEinzelDist = "0.0"
        sFormatEinzelDauer = "0.0"


        With grdPunkte
            ' Cutting back to the two header rows keeps repeated calls from appending duplicate
            ' rows.
            .Rows.Count = 2
            For i = 0 To oPkt.Length - 1
                .Rows.Add()
                .Item(.Rows.Count - 1, 0) = oPkt(i).geoPos.y_Text
                .Item(.Rows.Count - 1, 1) = oPkt(i).geoPos.x_Text
                .Item(.Rows.Count - 1, 2) = oPkt(i).sngKurs.ToString("0.0")
                .Item(.Rows.Count - 1, 3) = oPkt(i).sngVSchiff.ToString("0.00")
                .Item(.Rows.Count - 1, 4) = oPkt(i).sngKursZumWind.ToString("0.00")
                'Formatierung der Zahlen (großer Maßstab => mehr Nachkommastellen )
                If i = 0 Then
                    Select Case oPkt(i).sngDistanz
                        Case Is <= 0.005F
                            sFormatEinzelDist = "0.0000"
                        Case Is <= 0.05F
                            sFormatEinzelDist = "0.000"
                        Case Is <= 0.5F
                            sFormatEinzelDist = "0.00"
                        Case Else
                            'bleibt "0.0"
                    End Select

                    Select Case oPkt(oPkt.Length - 1).sngDauer
                        Case Is <= 0.005F
                            sFormatEinzelDauer = "0.0000"
                        Case Is <= 0.05F
                            sFormatEinzelDauer = "0.000"
                        Case Is <= 0.5F
                            sFormatEinzelDauer = "0.00"
                        Case Else
                            'bleibt "0.0"
                    End Select
                End If
                ' Running sum of the leg distances, shown in the total column.
                sngDistanz_Gesamt += oPkt(i).sngDistanz
                .Item(.Rows.Count - 1, 5) = oPkt(i).sngDistanz.ToString(sFormatEinzelDist)
                .Item(.Rows.Count - 1, 6) = sngDistanz_Gesamt.ToString(sFormatEinzelDist)
                If i <> 0 Then
                    ' sngDauer is treated as cumulative hours from the start, so the leg time is
                    ' the difference from the previous point. For example, 1.5 followed by 2.25
                    ' gives 0.75. The first row shows 0.
                    sngDauer_neu = oPkt(i).sngDauer - oPkt(i - 1).sngDauer
                Else
                    sngDauer_neu = 0
                End If
                .Item(.Rows.Count - 1, 7) = sngDauer_neu.ToString(sFormatEinzelDauer)
                .Item(.Rows.Count - 1, 8) = oPkt(i).sngDauer.ToString(sFormatEinzelDauer)
                ' ETA is the track's start date plus the cumulative hours.
                .Item(.Rows.Count - 1, 9) = oRoute.OptimalTrack.datStartDate.AddHours(oPkt(i).sngDauer).ToString("dd.MM.yyyy HH:mm:ss")
            Next i
            .AutoSizeCols()
        End With
    End Sub

    Private Sub InitParam()
        ' The base height is 70, plus the height of each panel that will be shown; IIf yields 1 or
        ' 0. For example, with both constant and panels 40 high, the height is 150.
        panOpt.Height = 70
        panOpt.Height += panFlow.Height * CInt(IIf(oRoute.OptimalTrack.blnConstantFlow, 1, 0))
        panOpt.Height += panWind.Height * CInt(IIf(oRoute.OptimalTrack.blnConstantWind, 1, 0))
        ' Places the grid below panOpt, leaving a gap equal to panOpt's own top offset.
        grdPunkte.Top = panOpt.Top * 2 + panOpt.Height

        btnParam.Visible = True

        Height = grdPunkte.Top + grdPunkte.Height + 150

        panFlow.Visible = oRoute.OptimalTrack.blnConstantFlow
        panWind.Visible = oRoute.OptimalTrack.blnConstantWind

        ' When only the flow is constant, the wind panel is hidden, so panFlow moves up into its
        ' place; otherwise it returns to its designer position.
        If Not oRoute.OptimalTrack.blnConstantWind And oRoute.OptimalTrack.blnConstantFlow Then
            panFlow.Top = panWind.Top
        Else
            panFlow.Top = intPanFlowTop
        End If

        lblFlowPhi.Text = oRoute.OptimalTrack.sngPhiFlowConst.ToString("0")
        lblFlowV.Text = oRoute.OptimalTrack.sngVFlowConst.ToString("0.00")
        lblWindPhi.Text = oRoute.OptimalTrack.sngPhiWindConst.ToString("0")
        lblWindV.Text = oRoute.OptimalTrack.sngVWindConst.ToString("0.00")

        ' The GRIB label appears only when neither flow nor wind is constant.
        lblGrib.Visible = (Not oRoute.OptimalTrack.blnConstantFlow And Not oRoute.OptimalTrack.blnConstantWind)
    End Sub


    Private Sub btnOptimierung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParam.Click
        Dim fOeD As New frmRoutenOptParam(oRoute, oEngine)

        If fOeD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The grid and layout are then rebuilt from the route returned by the dialog.
            oRoute = fOeD.oRoute

            InitParam()

            FillGrid()
        End If
    End Sub

    Private Sub panOpt_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panOpt.Paint

    End Sub
End Class
