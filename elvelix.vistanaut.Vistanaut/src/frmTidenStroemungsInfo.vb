' Shows tide or current data for one station in a dialog, with each UTC time also shown in local
' time for the configured time zone. The tide constructor takes the series and the day's high/low
' summary, fills a three-column grid and shows the tide panel. The current constructor takes a
' current series, widens the grid for a fourth column and hides that panel. Each constructor sets
' the reference UTC date before filling, because every local time is built on that date. Cancel
' only sets the dialog result.
Imports BelneNix
Imports elvelix.vistanaut.ChartEngine.NavionicsCharts
Imports elvelix.vistanaut.Config

Public Class frmTidenStroemungsInfo

    Private datReferenzLokal As Date
    ''' <summary>
    ''' Only its date part is used in Convert_UTCtoLocal, as the day on which each station time of
    ''' day is placed.
    ''' </summary>
    Private datReferenzUTC As Date
    Private strStationsname As String = ""
    Private audtInfo_T() As tideData
    Private udtHighsAndLows_T As tideHighsAndLowsData
    Private audtInfo_C() As currentData


    Public Sub New(ByVal datInitReferenzUTC As Date, ByVal strInitStationsname As String, ByVal udtInitHighsAndLows As tideHighsAndLowsData, ByVal audtInitInfo() As tideData)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Titel = My.Resources.Gezeitendaten
        datReferenzUTC = datInitReferenzUTC
        ' The local reference time is shown in the date label and also selects which UTC offset
        ' the info label reports.
        datReferenzLokal = TeamKernel.TeamTools.UTCToDatesetting(datReferenzUTC, clsDaten.ZeitzoneKennung)
        lblDatum.Text = datReferenzLokal.ToString("dd.MM.yyyy HH:mm")

        Dim intOffset As Integer = TeamKernel.TeamTools.UTCOffset_Hours(clsDaten.ZeitzoneKennung, datReferenzLokal)
        ' The designer text carries a %H placeholder that becomes the whole-hour offset, e.g. 2
        ' for UTC+2. If the text has no %H, it stays unchanged.
        lblInfo.Text = lblInfo.Text.Replace("%H", intOffset.ToString)

        strStationsname = strInitStationsname
        lblStationsname.Text = strStationsname

        udtHighsAndLows_T = udtInitHighsAndLows
        audtInfo_T = audtInitInfo

        FillGrid_TidenInfo()
    End Sub

    Public Sub New(ByVal datInitReferenzUTC As Date, ByVal strInitStationsname As String, ByVal audtInitInfo() As currentData)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Titel = My.Resources.Stroemungsdaten
        datReferenzUTC = datInitReferenzUTC
        datReferenzLokal = TeamKernel.TeamTools.UTCToDatesetting(datReferenzUTC, clsDaten.ZeitzoneKennung)
        lblDatum.Text = datReferenzLokal.ToString("dd.MM.yyyy HH:mm")

        Dim intOffset As Integer = TeamKernel.TeamTools.UTCOffset_Hours(clsDaten.ZeitzoneKennung, datReferenzLokal)
        lblInfo.Text = lblInfo.Text.Replace("%H", intOffset.ToString)

        strStationsname = strInitStationsname
        lblStationsname.Text = strStationsname

        ' Makes room for the fourth column that FillGrid_StroemungsInfo adds.
        grdInfo.Width += 240

        audtInfo_C = audtInitInfo

        FillGrid_StroemungsInfo()
    End Sub

    ''' <summary>
    ''' Expects "HH:mm:ss" text such as "23:30:00". Blank input gives blank, and text starting with
    ''' "--:--" is returned unchanged. Any other failure, such as text shorter than five characters
    ''' or non-digit parts, falls to the Catch and returns the input with " UT" appended.
    ''' </summary>
    Private Function Convert_UTCtoLocal(ByVal strTimeUTC As String) As String
        Try
            If strTimeUTC.Trim = "" Then Return ""
            If strTimeUTC.Substring(0, 5) = "--:--" Then Return strTimeUTC

            Dim datLokal As Date
            Dim datUhrzeitUTC As Date

            Dim intHour As Integer = CInt(strTimeUTC.Substring(0, 2))
            Dim intMinute As Integer = CInt(strTimeUTC.Substring(3, 2))
            Dim intSecond As Integer = CInt(strTimeUTC.Substring(6, 2))

            ' The date part is the reference date, so the offset used is the one in force on that date.
            datUhrzeitUTC = datReferenzUTC.Date
            datUhrzeitUTC = datUhrzeitUTC.AddHours(intHour)
            datUhrzeitUTC = datUhrzeitUTC.AddMinutes(intMinute)
            datUhrzeitUTC = datUhrzeitUTC.AddSeconds(intSecond)

            datLokal = TeamKernel.TeamTools.UTCToDatesetting(datUhrzeitUTC, clsDaten.ZeitzoneKennung)

            Return datLokal.ToString("HH:mm:ss")
        Catch ex As Exception
            Return strTimeUTC & " UT"
        End Try
    End Function

    Private Sub FillGrid_TidenInfo()
        With grdInfo
            .AllowEditing = False
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = DKConst.ForeColorLabel
            .ExtendLastCol = True
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None

            ' Resetting to the header row alone means each fill starts with an empty body.
            .Rows.Count = 1
            .Rows.Fixed = 1

            .Cols.Count = 3
            .Cols.Fixed = 0

            .Item(0, 0) = My.Resources.Uhrzeit
            .Item(0, 1) = My.Resources.Uhrzeit & " UT"
            .Item(0, 2) = My.Resources.Tidenhoehe

            If Not audtInfo_T Is Nothing Then
                ' The loop uses the array's own bounds, so each element adds exactly one row, in
                ' array order.
                For intRows As Integer = audtInfo_T.GetLowerBound(0) To audtInfo_T.GetUpperBound(0)
                    .Rows.Count += 1
                    .Item(.Rows.Count - 1, 0) = Convert_UTCtoLocal(audtInfo_T(intRows).timeUTC)
                    .Item(.Rows.Count - 1, 1) = audtInfo_T(intRows).timeUTC
                    ' The intensity field is shown as a height in metres with one decimal, e.g.
                    ' 2.46 becomes "2.5 m".
                    .Item(.Rows.Count - 1, 2) = Format(audtInfo_T(intRows).intensity, "0.0") & " m"
                Next intRows

                ' An empty but non-Nothing array leaves only the header, and the grid is disabled.
                ' If the array is Nothing, Enabled keeps its designer value.
                If .Rows.Count <= .Rows.Fixed Then
                    .Enabled = False
                Else
                    .Enabled = True
                End If
            End If
        End With

        ' The summary times pass through the same conversion, so "--:--" entries appear as given.
        lblFirstHigh_Zeit.Text = Convert_UTCtoLocal(udtHighsAndLows_T.strTideTime_FirstHigh)
        lblFirstLow_Zeit.Text = Convert_UTCtoLocal(udtHighsAndLows_T.strTideTime_FirstLow)
        lblSecondHigh_Zeit.Text = Convert_UTCtoLocal(udtHighsAndLows_T.strTideTime_SecondHigh)
        lblSecondLow_Zeit.Text = Convert_UTCtoLocal(udtHighsAndLows_T.strTideTime_SecondLow)

        ' The summary heights are formatted like the grid column, with one decimal and a metre
        ' suffix.
        lblFirstHigh_m.Text = udtHighsAndLows_T.dblDensity_FirstHigh.ToString("0.0") & " m"
        lblFirstLow_m.Text = udtHighsAndLows_T.dblDensity_FirstLow.ToString("0.0") & " m"
        lblSecondHigh_m.Text = udtHighsAndLows_T.dblDensity_SecondHigh.ToString("0.0") & " m"
        lblSecondLow_m.Text = udtHighsAndLows_T.dblDensity_SecondLow.ToString("0.0") & " m"

        ' The high/low panel is made visible only in the tide view.
        panTiden.Visible=True
    End Sub

    Private Sub FillGrid_StroemungsInfo()
        With grdInfo
            .AllowEditing = False
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = DKConst.ForeColorLabel
            .ExtendLastCol = True
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None

            .Rows.Count = 1
            .Rows.Fixed = 1

            .Cols.Count = 4
            .Cols.Fixed = 0

            .Item(0, 0) = My.Resources.Uhrzeit
            .Item(0, 1) = My.Resources.Uhrzeit & " UT"
            .Item(0, 2) = My.Resources.Stroemung_Winkel
            .Item(0, 3) = My.Resources.Stroemung_Intensitaet

            If Not audtInfo_C Is Nothing Then
                For intRows As Integer = audtInfo_C.GetLowerBound(0) To audtInfo_C.GetUpperBound(0)
                    .Rows.Count += 1
                    .Item(.Rows.Count - 1, 0) = Convert_UTCtoLocal(audtInfo_C(intRows).timeUTC)
                    .Item(.Rows.Count - 1, 1) = audtInfo_C(intRows).timeUTC
                    ' Angle and intensity get two decimals and no unit, unlike the tide height
                    ' column.
                    .Item(.Rows.Count - 1, 2) = Format(audtInfo_C(intRows).angle, "0.00")
                    .Item(.Rows.Count - 1, 3) = Format(audtInfo_C(intRows).intensity, "0.00")
                Next intRows

                If .Rows.Count <= .Rows.Fixed Then
                    .Enabled = False
                Else
                    .Enabled = True
                End If
            End If
        End With

        ' The tide panel is hidden because the current view has no high/low summary to fill it.
        panTiden.Visible = False
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a form shown modally closes it and returns Cancel to the caller.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
