' Sets up the layout of four C1FlexGrid grids on the logbook form and fills the weather grid from
' the database. The Init routines fix header rows, captions, column counts and edit rights. The
' two technical grids also store string keys in UserData on their rows and columns. FillGridWetter
' writes into columns 0 to 10, so InitGridWetter must have run first to create them.
' FillGridWetter opens the connection, reads V_Wetter for the selected date and writes one grid
' row per record. It then enables the weather edit and delete buttons only when at least one row
' was read.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports BelneNix.DKConst
Imports TeamKernel
Imports TeamKernel.TeamTools
Imports elvelix.vistanaut.VistaCore
Imports TeamControls_V2

Partial Public Class frmLogBuch
    Inherits BelneNix.Form_DK


#Region "Grid-Initialisierung"
    ''' <summary>
    ''' Builds a read-only, row-selecting grid with one header row and no fixed column. Its 11
    ''' columns follow the order in which FillGridWetter writes the record fields.
    ''' </summary>
    Private Sub InitGridWetter()
        With grdWetter
            .FocusRect = FocusRectEnum.None
            .AllowSorting = AllowSortingEnum.None
            .HighLight = HighLightEnum.WithFocus
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = ForeColorLabel
            .Rows.Fixed = 1
            .Cols.Fixed = 0
            .Cols.Count = 11
            ' Setting the row count to the fixed count removes any data rows and leaves only the
            ' caption row.
            .Rows.Count = .Rows.Fixed
            .Cols(0).Caption = My.Resources.Uhrzeit
            .Cols(1).Caption = My.Resources.Uhrzeit & " UT"
            .Cols(2).Caption = My.Resources.Windrichtung
            .Cols(3).Caption = My.Resources.Windstaerke
            .Cols(4).Caption = My.Resources.Luftdruck
            .Cols(5).Caption = My.Resources.Temperatur
            .Cols(6).Caption = My.Resources.Luftfeuchtigkeit
            .Cols(7).Caption = My.Resources.Seegang
            .Cols(8).Caption = My.Resources.Sicht
            .Cols(9).Caption = My.Resources.Bewoelkung
            .Cols(10).Caption = My.Resources.Bemerkung
            .EditOptions = EditFlags.None
            .ExtendLastCol = True
            'Breite automatisch einstellen
            .AutoSizeCols()
        End With
    End Sub

    ''' <summary>
    ''' Same layout rules as the weather grid, with 9 columns for time, position, the two speed
    ''' values, status, sail/motor, sails and remark.
    ''' </summary>
    Private Sub InitGridNautik()
        With grdNautik
            .FocusRect = FocusRectEnum.None
            .AllowSorting = AllowSortingEnum.None
            .HighLight = HighLightEnum.WithFocus
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = ForeColorLabel
            .EditOptions = EditFlags.None
            .Rows.Fixed = 1
            .Cols.Fixed = 0
            .Cols.Count = 9
            .Rows.Count = .Rows.Fixed
            .Cols(0).Caption = My.Resources.Uhrzeit
            .Cols(1).Caption = My.Resources.Uhrzeit & " UT"
            .Cols(2).Caption = My.Resources.Position
            .Cols(3).Caption = My.Resources.VueG
            .Cols(4).Caption = My.Resources.KueG
            .Cols(5).Caption = My.Resources.Status
            .Cols(6).Caption = My.Resources.Segel_Motor
            .Cols(7).Caption = My.Resources.Segel
            .Cols(8).Caption = My.Resources.Bemerkung
            .EditOptions = EditFlags.None
            'Breite automatisch einstellen
            .AutoSizeCols()
            .ExtendLastCol = True
        End With
    End Sub

    ''' <summary>
    ''' Lays out a transposed checklist. Row 0 is the header and rows 1 to 12 are the items,
    ''' captioned in the fixed column 0. Column 1 holds one editable value per item, unlike the
    ''' other grids.
    ''' </summary>
    Private Sub InitGridTechnikKontrolle()

        With grdTechnikKontrolle
            .FocusRect = FocusRectEnum.None
            .AllowSorting = AllowSortingEnum.None
            .HighLight = HighLightEnum.WithFocus
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = ForeColorLabel
            .Rows.Fixed = 1
            .Cols.Fixed = 1
            .Cols.Count = 2
            .Rows.Count = 13
            .Rows(0).Caption = My.Resources.Kontrolle
            .Rows(1).Caption = My.Resources.Motoroel
            .Rows(2).Caption = My.Resources.Getriebeoel
            .Rows(3).Caption = My.Resources.Keilriemen
            .Rows(4).Caption = My.Resources.Dichtigkeit
            .Rows(5).Caption = My.Resources.Ruderanlage
            .Rows(6).Caption = My.Resources.Laternen
            .Rows(7).Caption = My.Resources.Batterie
            .Rows(8).Caption = My.Resources.Seenotsignale
            .Rows(9).Caption = My.Resources.Rettungskragen
            .Rows(10).Caption = My.Resources.Rettungswesten
            .Rows(11).Caption = My.Resources.Stehendes_Gut
            .Rows(12).Caption = My.Resources.Laufendes_Gut
            ' Each item row carries a "Chk_" key in UserData beside its localized caption. The
            ' header row has no key.
            .Rows(1).UserData = "Chk_Motoroel"
            .Rows(2).UserData = "Chk_Getriebeoel"
            .Rows(3).UserData = "Chk_Keilriemen"
            .Rows(4).UserData = "Chk_Dichtigkeit"
            .Rows(5).UserData = "Chk_Ruderanlage"
            .Rows(6).UserData = "Chk_Laternen"
            .Rows(7).UserData = "Chk_Batterie"
            .Rows(8).UserData = "Chk_Seenotsignale"
            .Rows(9).UserData = "Chk_Rettungskragen"
            .Rows(10).UserData = "Chk_Rettungswesten"
            .Rows(11).UserData = "Chk_StehendesGut"
            .Rows(12).UserData = "Chk_LaufendesGut"

            .Cols(1).Caption = " "
            ' A Boolean data type makes C1FlexGrid show and edit this column as check boxes.
            .Cols(1).DataType = GetType(Boolean)
            .SetEditCol(1)
            .AllowEditing = True
            .EditOptions = EditFlags.All
            .ExtendLastCol = True
            'Breite automatisch einstellen
            .AutoSizeCols()
        End With

    End Sub
    ''' <summary>
    ''' Lays out a consumption table with 7 consumable rows, keyed by name in row UserData. It has 4
    ''' editable quantity columns: carry-over, daily consumption, refuelling and new stock, keyed in
    ''' column UserData.
    ''' </summary>
    Private Sub InitGridTechnikVerbrauch()
        With grdTechnikVerbrauch
            .FocusRect = FocusRectEnum.None
            .AllowSorting = AllowSortingEnum.None
            .HighLight = HighLightEnum.WithFocus
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = ForeColorLabel
            .Rows.Fixed = 1
            .Cols.Fixed = 1
            .Cols.Count = 5
            .Rows.Count = 8

            .Rows(1).Caption = My.Resources.Wasser
            .Rows(2).Caption = My.Resources.Diesel
            .Rows(3).Caption = My.Resources.Gas
            .Rows(4).Caption = My.Resources.Benzin
            .Rows(5).Caption = My.Resources.Spiritus
            .Rows(6).Caption = My.Resources.Petroleum
            .Rows(7).Caption = My.Resources.Zweitaktoel

            .Rows(1).UserData = "Wasser"
            .Rows(2).UserData = "Diesel"
            .Rows(3).UserData = "Gas"
            .Rows(4).UserData = "Benzin"
            .Rows(5).UserData = "Spiritus"
            .Rows(6).UserData = "Petrolium"
            .Rows(7).UserData = "Zweitaktoel"

            .Cols(1).Caption = My.Resources.Ueberstrag
            .Cols(2).Caption = My.Resources.Tagesverbrauch
            .Cols(3).Caption = My.Resources.Betankung
            .Cols(4).Caption = My.Resources.neuer_Stand

            .Cols(1).UserData = "Uebertrag"
            .Cols(2).UserData = "Verbrauch"
            .Cols(3).UserData = "Betankung"
            .Cols(4).UserData = "Bestand"

            ' The fixed caption column gets 185 pixels, and the rest of the grid width is shared
            ' among the four quantity columns.
            .Cols(0).Width = 185
            ' Example with a grid Width of 600: (600 - 3 - 185) / 4 = 103. CInt rounds, so a Width
            ' of 601 gives 103.25, which also becomes 103.
            Dim breite As Integer = CInt((.Width - 3 - .Cols(0).Width) / 4)
            Dim c As Int32
            ' Runs over columns 1 to 4 only, because the loop starts at Cols.Fixed, which is 1.
            ' Each data column becomes left-aligned and gets the shared width.
            For c = .Cols.Fixed To .Cols.Count - 1
                .Cols(c).TextAlign = TextAlignEnum.LeftCenter
                If c <> 0 Then .Cols(c).Width = breite
            Next
            ' Gives the last column whatever width is left after rounding. With Width 600: 600 -
            ' 185 - 103 * 3 - 4 = 102, so the four columns together fill the grid.
            .Cols(4).Width = .Width - .Cols(0).Width - .Cols(1).Width * 3 - 4

            .AllowEditing = True
            .EditOptions = EditFlags.All
            .SetEditCols(1, .Cols.Count - 1)
        End With
    End Sub
#End Region

#Region "Grid-Inhalt füllen"
    ''' <summary>
    ''' Reloads the weather grid for the currently selected local date, one row per V_Wetter record.
    ''' </summary>
    Private Sub FillGridWetter()
        With dbLogbuch
            ' The connection is opened before the Try, so the Finally block closes it on every
            ' exit path. That includes the early Exit Sub when no reader is returned.
            .OpenConnection()
            Try
                Dim strSQL As String
                Dim strFields() As String
                Dim objValues() As Object
                strSQL = "SELECT * FROM V_Wetter"
                strFields = New String() {"Datumauswahl"}
                ' The single filter parameter Datumauswahl is derived from datDatumLokal by
                ' clsLogBuch.DatumAuswahl.
                objValues = New Object() {clsLogBuch.DatumAuswahl(datDatumLokal)}
                Dim dR As OleDbDataReader = .GetOleDatareader(strSQL, strFields, objValues, "", "ID")
                With grdWetter
                    ' Clears old data rows first, so a second call replaces the grid content
                    ' instead of appending to it.
                    .Rows.Count = .Rows.Fixed
                    ' A reader of Nothing is treated as no data. The grid stays empty and both
                    ' buttons are disabled before leaving.
                    If dR Is Nothing Then
                        btnDeleteWetter.Enabled = False
                        btnEditWetter.Enabled = False
                        Exit Sub
                    End If
                    ' Filling starts at row 1, directly below the caption row. The grid grows by
                    ' one row per record read.
                    Dim Zeile As Integer = .Rows.Fixed
                    While dR.Read
                        .Rows.Count = Zeile + 1
                        ' The record ID is kept in the row's UserData rather than in a visible
                        ' column.
                        .Rows(Zeile).UserData = dR("ID")
                        ' Both timestamps are converted by DBTimestampToDate, and only the time of
                        ' day is shown. The local time goes in column 0 and UT in column 1.
                        .Item(Zeile, 0) = DBTimestampToDate(dR("Timestamp_T").ToString).ToString("HH:mm:ss")
                        .Item(Zeile, 1) = DBTimestampToDate(dR("TimestampUTC_T").ToString).ToString("HH:mm:ss")
                        ' Each numeric column passes its own suffix and format, such as " °" with
                        ' "0" here or " m/s" with "0.0" for wind strength. The text columns from
                        ' sea state onward pass empty strings for both.
                        .Item(Zeile, 2) = clsDatabase.DBValueToText(dR("Windrichtung"), " °", "0", False)
                        .Item(Zeile, 3) = clsDatabase.DBValueToText(dR("Windstaerke_ms"), " m/s", "0.0", False)
                        .Item(Zeile, 4) = clsDatabase.DBValueToText(dR("Luftdruck"), " mbar", "0", False)
                        .Item(Zeile, 5) = clsDatabase.DBValueToText(dR("Temperatur"), " °C", "0", False)
                        .Item(Zeile, 6) = clsDatabase.DBValueToText(dR("Luftfeuchte"), " %", "0", False)
                        .Item(Zeile, 7) = clsDatabase.DBValueToText(dR("Seegang"), "", "", False)
                        .Item(Zeile, 8) = clsDatabase.DBValueToText(dR("Sicht"), "", "", False)
                        .Item(Zeile, 9) = clsDatabase.DBValueToText(dR("Bewoelkung"), "", "", False)
                        .Item(Zeile, 10) = clsDatabase.DBValueToText(dR("Kommentar"), "", "", False)
                        Zeile += 1
                    End While
                    'Breite automatisch einstellen
                    .AutoSizeCols()
                    ' With zero records the row count equals the fixed count, so edit and delete
                    ' stay disabled. One or more records enable them.
                    Dim blnEnable As Boolean = (.Rows.Count <> .Rows.Fixed)
                    btnDeleteWetter.Enabled = blnEnable
                    btnEditWetter.Enabled = blnEnable
                End With
            Catch ex As Exception
                ' On an exception mid-read the grid keeps the rows already written, and the button
                ' states are not updated.
                AppError.Message(ex, True)
            Finally
                .CloseConnection()
            End Try
        End With

    End Sub
#End Region


End Class
