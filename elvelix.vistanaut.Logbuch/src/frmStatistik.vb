' Shows a read-only summary of one logbook statistics object in two grids: start and end date,
' time and position, then speed, distance and running time split into total, sail and motor. The
' constructor stores the statistics object, and OnLoad selects nautical units and builds and fills
' both grids. Each grid has an Init step that sets layout and captions and a Fill step that writes
' values, and Init must run first. Toggling the km option repeats only the statistics grid's Init
' and Fill, because both its captions and its values depend on the unit.
Imports TeamKernel

Public Class frmStatistik
#Region "Initialisation"
    Dim datDatum As Date
    ''' <summary>
    ''' Set only in the constructor and read by both Fill methods, so it must not be Nothing when
    ''' the form loads.
    ''' </summary>
    Dim oStatistik As clsLogBuch.clsLogStatistik
#End Region

#Region "Button-Events"
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting the result before closing lets a caller of ShowDialog see Cancel.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

#Region "Constructor"
    Public Sub New(ByVal oStatistikInit As clsLogBuch.clsLogStatistik)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        oStatistik = oStatistikInit
    End Sub

    Private Sub InitGridAllgemein()
        With Me.grdStartEnde
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel
            .Cols.Count = 3
            ' Row 0 and column 0 are headers, so this gives four data rows and the two columns
            ' Start and Ende.
            .Rows.Count = 5
            .Cols(1).Caption = My.Resources.Start
            .Cols(2).Caption = My.Resources.Ende

            .Rows(1).Caption = My.Resources.Datum
            .Rows(2).Caption = My.Resources.Uhrzeit
            ' Rows 3 and 4 share the Position caption, and merging is enabled on column 0, so the
            ' two captions can show as one header over the y and x values.
            .Rows(3).Caption = My.Resources.Position
            .Rows(4).Caption = My.Resources.Position
            .Cols(0).AllowMerging = True
            .Rows(1).AllowMerging = True
            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictAll

            .Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            For i As Integer = 1 To 2
                .Cols(i).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            Next
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        End With ' Grid_DK
    End Sub

    Private Sub FillGridAllgemein()
        With Me.grdStartEnde
            .Item(1, 1) = oStatistik.datStartLokal.ToString("dd.MM.yyyy")
            .Item(1, 2) = oStatistik.datEndeLokal.ToString("dd.MM.yyyy")
            .Item(2, 1) = oStatistik.datStartLokal.ToString("HH:mm:ss")
            .Item(2, 2) = oStatistik.datEndeLokal.ToString("HH:mm:ss")
            .Item(3, 1) = oStatistik.oPosStart.y_Text
            .Item(3, 2) = oStatistik.oPosEnde.y_Text
            .Item(4, 1) = oStatistik.oPosStart.x_Text
            .Item(4, 2) = oStatistik.oPosEnde.x_Text
            .Cols(0).Width = 200
            ' With a grid width of 600, column 1 gets (600 - 2 - 200) / 2 = 199 and column 2 gets
            ' 600 - 200 - 199 - 4 = 197, so the leftover pixels go to the last column.
            .Cols(1).Width = (.Width - 2 - .Cols(0).Width) / 2
            .Cols(2).Width = .Width - .Cols(0).Width - .Cols(1).Width - 4
        End With ' grdStartEnde
    End Sub

    Private Sub InitGridStatistik()
        With Me.grdStatistik
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .Cols.Count = 4
            .Rows.Count = 4
            .Cols(1).Caption = My.Resources.Gesamt
            .Cols(2).Caption = My.Resources.unterSegel
            .Cols(3).Caption = My.Resources.unterMotor
            ' The unit captions are decided here, which is why this method is called again
            ' whenever the unit option changes.
            If rbKm.Checked Then
                .Rows(1).Caption = My.Resources.Geschwindigkeit + " [km/h]"
                .Rows(2).Caption = My.Resources.Weg_u_Grund + " [km]"
            Else
                .Rows(1).Caption = My.Resources.Geschwindigkeit + " [" + BelneNix.DKText.kn + "]"
                .Rows(2).Caption = My.Resources.Weg_u_Grund + " [" + BelneNix.DKText.sm + "]"
            End If
            .Rows(3).Caption = My.Resources.Fahrzeit + " [h]"

            .Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            For i As Integer = 1 To 3
                .Cols(i).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            Next
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        End With ' grdStatistik
    End Sub

    Private Sub FillGridStatistik()
        With Me.grdStatistik
            ' The statistics values are in knots and nautical miles, so they are shown unchanged
            ' in the nautical case and converted only when km is selected.
            If rbKm.Checked = False Then
                .Item(1, 1) = oStatistik.Geschwindigkeit_Gesamt.ToString("0.00")
                .Item(1, 2) = oStatistik.Geschwindigkeit_Segel.ToString("0.00")
                .Item(1, 3) = oStatistik.Geschwindigkeit_Motor.ToString("0.00")
                .Item(2, 1) = oStatistik.sngDistanz_Gesamt.ToString("0.00")
                .Item(2, 2) = oStatistik.sngDistanz_Segel.ToString("0.00")
                .Item(2, 3) = oStatistik.sngDistanz_Motor.ToString("0.00")
            Else
                .Item(1, 1) = TeamTools.Convert_Kn2Kmh(oStatistik.Geschwindigkeit_Gesamt).ToString("0.00")
                .Item(1, 2) = TeamTools.Convert_Kn2Kmh(oStatistik.Geschwindigkeit_Segel).ToString("0.00")
                .Item(1, 3) = TeamTools.Convert_Kn2Kmh(oStatistik.Geschwindigkeit_Motor).ToString("0.00")
                .Item(2, 1) = TeamTools.Convert_sm2km(oStatistik.sngDistanz_Gesamt).ToString("0.00")
                .Item(2, 2) = TeamTools.Convert_sm2km(oStatistik.sngDistanz_Segel).ToString("0.00")
                .Item(2, 3) = TeamTools.Convert_sm2km(oStatistik.sngDistanz_Motor).ToString("0.00")
            End If
            ' Running time has no unit variant and is written the same in both modes.
            .Item(3, 1) = oStatistik.Fahrzeit_Gesamt
            .Item(3, 2) = oStatistik.Fahrzeit_Segel
            .Item(3, 3) = oStatistik.Fahrzeit_Motor

            .Cols(0).Width = 200
            ' With a grid width of 700, columns 1 and 2 get (700 - 3 - 200) / 3, which is 165.67
            ' and is stored as 166, and column 3 gets 700 - 200 - 332 - 4 = 164.
            .Cols(1).Width = (.Width - 3 - .Cols(0).Width) / 3
            .Cols(2).Width = .Cols(1).Width
            .Cols(3).Width = .Width - .Cols(0).Width - .Cols(1).Width * 2 - 4
        End With ' grdStatistik
    End Sub
#End Region

#Region "Overrides Methods"
    ''' <summary>
    ''' The default unit is set and both grids are filled before the base class raises Load, so Load
    ''' handlers see finished grids.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Vorgabe setzen
        rbSM.Checked = True

        InitGridAllgemein()
        FillGridAllgemein()
        InitGridStatistik()
        FillGridStatistik()

        ' Basisklasse aufrufen
        MyBase.OnLoad(e)
    End Sub
#End Region

    ''' <summary>
    ''' CheckedChanged fires both when rbKm is checked and when it is unchecked, so switching either
    ''' way rebuilds the captions and then the values.
    ''' </summary>
    Private Sub rbKm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbKm.CheckedChanged
        InitGridStatistik()
        FillGridStatistik()
    End Sub
End Class
