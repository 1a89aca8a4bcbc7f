' Code-behind for the logbook form: it loads one selected day's entries into the navigation,
' technical, weather and event panels, and lets the user switch between those panels, step the
' date and add, delete or save entries. datDatumLokal is the shared day that every query filters
' on, and Databases.dbLogbuch is opened and closed around each fill or write. InitControls sizes
' the panels, sets up buttons and grids, picks the start panel and then clears blnInit so that
' FillAll can load every section. FillAll wraps the section fills in Enable so that the form stays
' locked with a wait cursor while the readers run.
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.VistaCore.Tools
Imports TeamKernel
Imports BelneNix
Imports TeamControls_V2

Partial Public Class frmLogBuch
    Inherits Form_DK

#Region "Nautik"

    ''' <summary>
    ''' Reloads the navigation grid with one row per V_Nautik record for the selected day, keeping
    ''' the record ID in each row's UserData so that later row actions can find the record.
    ''' </summary>
    Private Sub FillGridNautik()
        With Databases.dbLogbuch
            Call .OpenConnection()
            Try
                Dim drNautik As OleDb.OleDbDataReader
                Dim strFilter As String = "SELECT * FROM V_Nautik"
                Dim strParamName() As String = {"Datumauswahl"}
                ' The day is passed as two-digit day, two-digit month and four-digit year joined
                ' without separators, so day 7 of month 3 becomes "07", "03" and the year digits
                ' in that order.
                Dim objParamVal() As Object = {
                    String.Concat(datDatumLokal.Day.ToString("00"), datDatumLokal.Month.ToString("00"), datDatumLokal.Year.ToString("0000"))
                }
                Dim intCount As Integer
                Dim strLatLong As String
                Dim blnRowCount As Boolean

                drNautik = .GetOleDatareader(strFilter, strParamName, objParamVal, "", "ID")

                With grdNautik
                    ' Cutting back to the fixed rows drops the previous day's entries. If no
                    ' reader comes back, the grid stays empty and the edit and delete buttons are
                    ' disabled.
                    .Rows.Count = .Rows.Fixed
                    If drNautik IsNot Nothing Then
                        intCount = .Rows.Fixed

                        ' The grid is grown one row at a time as records arrive, so intCount
                        ' always points at the row that is being written.
                        Do While drNautik.Read
                            .Rows.Count = intCount + 1

                            .Rows(intCount).UserData = drNautik("ID")
                            .Item(intCount, 0) = TeamTools.DBTimestampToDate(drNautik("Timestamp_T").ToString).ToString("HH:mm:ss")
                            .Item(intCount, 1) = TeamTools.DBTimestampToDate(drNautik("TimestampUTC_T").ToString).ToString("HH:mm:ss")
                            'Position
                            strLatLong = CStr(drNautik("Lat"))
                            .Item(intCount, 2) =
                                CStr(drNautik("LatDir")) & " " & strLatLong.Substring(0, 2) & "°" & strLatLong.Substring(2, 7) & "'  "
                            ' Longitude uses three degree characters followed by seven minute
                            ' characters and is appended to the latitude text in the same cell, so
                            ' the position column holds both halves.
                            strLatLong = CStr(drNautik("Long"))
                            .Item(intCount, 2) =
                                .Item(intCount, 2).ToString & CStr(drNautik("LongDir")) & " " & strLatLong.Substring(0, 3) & "°" & strLatLong.Substring(3, 7) & "'"
                            'Fahrtdaten
                            .Item(intCount, 3) = clsDatabase.DBValueToText_Numeric(drNautik("Vueg"), "", "") & " " & DKText.kn
                            .Item(intCount, 4) = clsDatabase.DBValueToText_Numeric(drNautik("Kueg"), "", "") & " °"
                            ' The stored status is converted to its short display text, while the
                            ' type and sail values are shown as stored.
                            .Item(intCount, 5) = ConvertNautikStatus_Num2TextKurz(clsDatabase.DBValueToText(drNautik("Status"), "", "", False))
                            .Item(intCount, 6) = clsDatabase.DBValueToText(drNautik("Art"), "", "", False)
                            .Item(intCount, 7) = clsDatabase.DBValueToText(drNautik("Segel"), "", "", False)
                            'Sonstiges
                            .Item(intCount, 8) = clsDatabase.DBValueToText(drNautik("Bemerkung"), "", "", False)

                            intCount = intCount + 1
                        Loop
                        .AutoSizeCols()

                        ' Edit and delete are only offered when at least one data row was loaded.
                        blnRowCount = (.Rows.Count <> .Rows.Fixed)
                        btnDeleteNautik.Enabled = blnRowCount
                        btnEditNautik.Enabled = blnRowCount
                    Else
                        btnDeleteNautik.Enabled = False
                        btnEditNautik.Enabled = False
                    End If
                End With
            Catch ex As Exception
                AppError.Message(ex, True)
            Finally
                ' The connection is closed in the Finally block, so it is also released when a
                ' malformed row aborts the loop.
                Call .CloseConnection()
            End Try
        End With
    End Sub

#End Region

#Region "Technik"

    ''' <summary>
    ''' Loads the technical section from the first V_Technik row for the day and the first Allgemein
    ''' row, then hands both readers to the three fill routines.
    ''' </summary>
    Private Sub FillTechnik()
        With Databases.dbLogbuch
            Call .OpenConnection()
            Try
                Dim drTechnik As OleDb.OleDbDataReader
                Dim drAllgemein As OleDb.OleDbDataReader
                Dim strFilter As String = "SELECT * FROM V_Technik"
                Dim strParamName() As String = {"Datumauswahl"}
                Dim objParamVal() As Object = {clsLogBuch.DatumAuswahl(datDatumLokal)}
                Dim blnRowDaten As Boolean
                Dim blnRowAllg As Boolean

                drTechnik = .GetOleDatareader(strFilter, strParamName, objParamVal, "", "ID")

                drAllgemein = .GetOleDatareader("SELECT * FROM Allgemein", "", Nothing, "", Nothing)

                ' Each reader is advanced exactly once, so only the first row of each result is
                ' ever shown.
                blnRowDaten = drTechnik.Read
                blnRowAllg = drAllgemein.Read

                ' When only the Allgemein row exists, the check grid and the comment are cleared,
                ' but the consumption grid still gets both readers so that row visibility can
                ' follow Allgemein while the value cells stay blank.
                If blnRowDaten Or blnRowAllg Then
                    If blnRowDaten Then
                        FillGridTechnikKontrolle(drTechnik)
                    Else
                        FillGridTechnikKontrolle(Nothing)
                    End If
                    FillGridTechnikVerbrauch(drTechnik, drAllgemein)
                    If blnRowDaten Then
                        FillTechnikText(drTechnik)
                    Else
                        FillTechnikText(Nothing)
                    End If
                Else
                    FillGridTechnikKontrolle(Nothing)
                    FillGridTechnikVerbrauch(Nothing, Nothing)
                    FillTechnikText(Nothing)
                End If
            Catch ex As Exception
                AppError.Message(ex, True)
            Finally
                Call .CloseConnection()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Ticks column 1 of the check grid from Boolean columns of the Technik row. Each grid row's
    ''' UserData holds the column name to read. Returns False when there is no data row.
    ''' </summary>
    Private Function FillGridTechnikKontrolle(ByVal dr As OleDb.OleDbDataReader) As Boolean
        Try
            With grdTechnikKontrolle
                ' Content below and right of the fixed rows and columns is cleared first, so
                ' passing Nothing leaves an empty grid instead of the previous day's ticks.
                .Clear(C1.Win.C1FlexGrid.ClearFlags.Content, .Rows.Fixed, .Cols.Fixed, .Rows.Count - 1, .Cols.Count - 1)
                If dr Is Nothing Then Return False

                For intX As Integer = .Rows.Fixed To .Rows.Count - 1
                    .SetCellCheck(intX, 1, DKTools.Boolean2GridCellChecked(CBool(dr.Item(.Rows(intX).UserData.ToString))))
                Next
                .AutoSizeCols()
            End With
            Return True
        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the consumption grid. Allgemein decides which rows are visible, and the Technik row
    ''' supplies the values for the visible rows.
    ''' </summary>
    Private Function FillGridTechnikVerbrauch(ByVal dr As OleDb.OleDbDataReader, ByVal drAllgemein As OleDb.OleDbDataReader) As Boolean
        Try
            With grdTechnikVerbrauch
                Dim strKey As String

                .Clear(C1.Win.C1FlexGrid.ClearFlags.Content, .Rows.Fixed, .Cols.Fixed, .Rows.Count - 1, .Cols.Count - 1)
                If dr Is Nothing Then Return False
                If Not dr.HasRows And drAllgemein Is Nothing Then Return False

                ' Each visible cell reads the Technik column named "<column UserData>_<row
                ' UserData>"; hidden rows get no values.
                For intRow As Integer = .Rows.Fixed To .Rows.Count - 1
                    If (drAllgemein IsNot Nothing) _
                    And drAllgemein.HasRows Then
                        ' The flag column is counted from 1 among the non-fixed rows. With one
                        ' fixed row, grid row 1 reads Medium_1 and grid row 3 reads Medium_3.
                        .Rows(intRow).Visible = CBool(drAllgemein.Item("Medium_" & (intRow - .Rows.Fixed + 1).ToString))
                    Else
                        .Rows(intRow).Visible = True
                    End If

                    If (dr IsNot Nothing) _
                    And dr.HasRows _
                    And .Rows(intRow).Visible Then
                        For intCol As Integer = .Cols.Fixed To .Cols.Count - 1
                            strKey = .Cols(intCol).UserData.ToString & "_" & .Rows(intRow).UserData.ToString
                            .Item(intRow, intCol) = clsDatabase.DBValueToText_Numeric(dr.Item(strKey), "", "")
                        Next
                    End If
                Next
            End With
            Return True
        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the technical comment of the given row. The text box is emptied first so that a
    ''' missing row leaves no stale text.
    ''' </summary>
    Private Sub FillTechnikText(ByVal dr As OleDb.OleDbDataReader)
        Try
            txtTechnikKommentar.Text = ""
            If dr Is Nothing Then Exit Sub

            txtTechnikKommentar.Text = clsDatabase.DBValueToText(dr.Item("Kommentar"), "", "", False)
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Sub

#End Region

#Region "Ereignis"

    ''' <summary>
    ''' Shows the day's event text from the first V_Ereignisse row, or an empty box when there is
    ''' none.
    ''' </summary>
    Private Sub FillEreignisText()
        With Databases.dbLogbuch
            Call .OpenConnection()
            Try
                Dim dr As OleDb.OleDbDataReader
                Dim strFilter As String = "SELECT * FROM V_Ereignisse"
                Dim strParamName() As String = {"Datumauswahl"}
                Dim objParamVal() As Object = {clsLogBuch.DatumAuswahl(datDatumLokal)}

                dr = .GetOleDatareader(strFilter, strParamName, objParamVal, "", "ID")
                txtEreignisEintrag.Text = ""
                ' Exit Sub inside the Try still runs the Finally block, so the connection is
                ' closed on this early return too.
                If dr Is Nothing Then Exit Sub
                If dr.Read Then
                    txtEreignisEintrag.Text = clsDatabase.DBValueToText(dr.Item("Eintrag"), "", "", False)
                End If
            Catch ex As Exception
                AppError.Message(ex, True)
            Finally
                Call .CloseConnection()
            End Try
        End With
    End Sub

#End Region

#Region "Init"

    ''' <summary>
    ''' Places a content panel directly below panLeiste, overlapping it by 2 pixels, and stretches
    ''' it down to the form's height.
    ''' </summary>
    Private Sub SetPanelSize(ByVal pan As Panel)
        With pan
            .Left = 0
            .Top = panLeiste.Top + panLeiste.Height - 2
            ' Because Left is set to 0 just above, the width works out to panMenu.Left + 2, which
            ' makes the panel reach the menu panel.
            .Width = panMenu.Left - 2 * .Left + 2
            .Height = Me.Height - .Top
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Shows only the panel that matches the current logbook type and sets the matching title.
    ''' </summary>
    Private Sub ControlsAnpassen()
        panEreignis.Visible = (oLog.LogbuchTyp = clsLogBuch.enumLogbuchTyp.enEreignis)
        panNautik.Visible = (oLog.LogbuchTyp = clsLogBuch.enumLogbuchTyp.enNautik)
        panTechnik.Visible = (oLog.LogbuchTyp = clsLogBuch.enumLogbuchTyp.enTechnik)
        panWetter.Visible = (oLog.LogbuchTyp = clsLogBuch.enumLogbuchTyp.enWetter)
        Select Case oLog.LogbuchTyp
            Case clsLogBuch.enumLogbuchTyp.enEreignis : lblTitel.Text = My.Resources.TitelLogEreignis
            Case clsLogBuch.enumLogbuchTyp.enNautik : lblTitel.Text = My.Resources.TitelLogNautik
            Case clsLogBuch.enumLogbuchTyp.enTechnik : lblTitel.Text = My.Resources.TitelLogTechnik
            Case clsLogBuch.enumLogbuchTyp.enWetter : lblTitel.Text = My.Resources.TitelLogWetter
        End Select
    End Sub

    ''' <summary>
    ''' Only a button that becomes checked switches the view, so the button being unchecked at the
    ''' same moment does not trigger a second switch.
    ''' </summary>
    Private Sub btnLog_CheckedChange(ByVal sender As Button_T, ByVal blnChecked As Boolean) Handles btnLogNautik.CheckedChange, btnLogEreigniss.CheckedChange, btnLogTechnik.CheckedChange, btnLogWetter.CheckedChange
        If blnChecked Then
            If sender Is btnLogNautik Then Call SetAnsicht(clsLogBuch.enumLogbuchTyp.enNautik)
            If sender Is btnLogTechnik Then Call SetAnsicht(clsLogBuch.enumLogbuchTyp.enTechnik)
            If sender Is btnLogWetter Then Call SetAnsicht(clsLogBuch.enumLogbuchTyp.enWetter)
            If sender Is btnLogEreigniss Then Call SetAnsicht(clsLogBuch.enumLogbuchTyp.enEreignis)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Layout is suspended while all panels, buttons and grids are set up, and is resumed after the
    ''' first data load.
    ''' </summary>
    Private Sub InitControls()
        Me.SuspendLayout()
        SetPanelSize(panNautik)
        SetPanelSize(panTechnik)
        SetPanelSize(panEreignis)
        SetPanelSize(panWetter)

        InitButtons()
        InitGridNautik()
        InitGridTechnikKontrolle()
        InitGridTechnikVerbrauch()

        InitGridWetter()

        DateEdit_Datum.Value = Now
        lblLogbuchName.Text = Config.clsDaten.LogbuchDB

        ' Checking the view button here raises btnLog_CheckedChange, and an unknown type falls
        ' back to the navigation view.
        Select Case oLog.LogbuchTyp
            Case clsLogBuch.enumLogbuchTyp.enEreignis : btnLogEreigniss.Checked = True
            Case clsLogBuch.enumLogbuchTyp.enNautik : btnLogNautik.Checked = True
            Case clsLogBuch.enumLogbuchTyp.enTechnik : btnLogTechnik.Checked = True
            Case clsLogBuch.enumLogbuchTyp.enWetter : btnLogWetter.Checked = True
            Case Else : btnLogNautik.Checked = True
        End Select

        ' blnInit is cleared only now, so any FillAll call made during setup returns early and the
        ' data is loaded once, on the next line.
        blnInit = False

        Call FillAll()

        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Shows the navigation status from oLog(Nothing) as a coloured label and sets which recording
    ''' and playback buttons are usable.
    ''' </summary>
    Private Sub InitButtons()
        Select Case oLog(Nothing)
            Case clsLogBuch.enumNavStaus.enGPS
                lblStatus.Text = My.Resources.NavigationGPS
                lblStatus.ForeColor = Color.Green
            Case clsLogBuch.enumNavStaus.enGPSNoSignal
                lblStatus.Text = My.Resources.NavigationGPSKeinSignal
                lblStatus.ForeColor = Color.Firebrick
            Case clsLogBuch.enumNavStaus.enKoppelNav
                lblStatus.Text = My.Resources.NavigationKoppel
                lblStatus.ForeColor = Color.Green
            Case clsLogBuch.enumNavStaus.enLogNachfahren, clsLogBuch.enumNavStaus.enNo
                ' For these two states only the text changes, and the label keeps whatever colour
                ' it had before.
                lblStatus.Text = My.Resources.NavigationKeine
        End Select
        btnTrackAufzeichnen.Checked = oLog.Speichern
        ' If a track is already being recorded, the button stays usable so recording can be
        ' stopped; otherwise it needs navigation data.
        If Not oLog.Speichern Then btnTrackAufzeichnen.Enabled = blnNavDaten

        btnAddNautik.Enabled = blnNavDaten

        btnFilm.Checked = (oLog(Nothing) = clsLogBuch.enumNavStaus.enLogNachfahren)
        ' The film button is pressed only while in log playback, and it can be used only in
        ' playback or when there is no navigation at all.
        btnFilm.Enabled = (oLog(Nothing) = clsLogBuch.enumNavStaus.enLogNachfahren) Or (oLog(Nothing) = clsLogBuch.enumNavStaus.enNo)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Controls are initialised and filled before the base OnLoad runs, so Load handlers
        ' already see a populated form.
        Call InitControls()
        MyBase.OnLoad(e)
    End Sub

#End Region

    ''' <summary>
    ''' Reloads every section for datDatumLokal, with the form disabled during the queries.
    ''' </summary>
    Private Sub FillAll()
        If blnInit Then Exit Sub

        Call Enable(False)
        Call FillGridNautik()
        Call FillTechnik()
        Call FillGridWetter()
        Call FillEreignisText()
        Call Enable(True)
    End Sub

    ''' <summary>
    ''' Pairs with FillAll: False suspends layout, shows the wait cursor and disables the form, and
    ''' True reverses this. The two calls must stay balanced.
    ''' </summary>
    Private Sub Enable(ByVal blnVal As Boolean)
        If blnVal Then
            Cursor = Cursors.Default
            Enabled = blnVal
            Me.ResumeLayout()
        Else
            Me.SuspendLayout()
            Cursor = Cursors.WaitCursor
            Enabled = blnVal
        End If
    End Sub

#Region "Nautik"

    Private Sub btnAddNautik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNautik.Click
        ' When the navigation entry form called with -1 returns True, the last grid row is
        ' selected.
        If NautikForm(-1) Then
            With grdNautik
                .Row = .Rows.Count - 1
            End With
        End If
    End Sub

#End Region

#Region "Wetter"

    Private Sub btnAddWetter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddWetter.Click
        If WetterForm(-1) Then
            With grdWetter
                .Row = .Rows.Count - 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected weather record, reloads the grid and then moves the selection one row
    ''' up.
    ''' </summary>
    Private Sub btnDeleteWetter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteWetter.Click
        With grdWetter
            Dim intRow As Integer = .Row

            ' A selection on a fixed header row has no record, so nothing is deleted.
            If .Row < .Rows.Fixed Then Exit Sub
            ' The record ID is taken from the row's UserData and forced through CInt, so only an
            ' integer goes into the SQL text.
            Dim strSql As String = "DELETE FROM Wetter Where ID= " & CStr(CInt(.Rows(.Row).UserData))
            With Databases.dbLogbuch
                Call .OpenConnection()
                Try
                    .ExecuteCommand(strSql, -1)
                Catch ex As Exception
                    AppError.Message(ex, True)
                Finally
                    Call .CloseConnection()
                End Try
            End With
            FillGridWetter()
            ' Row position is restored from before the reload. Deleting grid row 3 with one fixed
            ' row selects row 2, and deleting the first data row leaves the selection to the grid.
            If intRow - 1 >= .Rows.Fixed Then
                .Row = intRow - 1
            End If
        End With
    End Sub

#End Region

#Region "Ereignis"

    ''' <summary>
    ''' Saves the event text for the selected day. It updates the day's existing Ereignisse record
    ''' if one is found and inserts a new one otherwise, so each day keeps a single event row.
    ''' </summary>
    Private Sub btnSaveEreignis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveEreignis.Click
        With Databases.dbLogbuch
            Call .OpenConnection()
            Try
                Dim rowEreignis As New clsDatabase.clsRow
                Dim dr As OleDb.OleDbDataReader
                Dim datUTC As Date
                ' -1 marks that no record exists for the day, which selects the insert branch
                ' below.
                Dim intID As Integer = -1

                dr = .GetOleDatareader("SELECT ID FROM V_Ereignisse", "Datumauswahl", clsLogBuch.DatumAuswahl(datDatumLokal), "", "ID")
                If dr IsNot Nothing Then
                    If dr.Read Then
                        intID = CInt(dr.Item("ID"))
                    End If
                End If

                ' Both the local timestamp and its UTC equivalent for the configured time zone are
                ' stored with the entry.
                datUTC = TeamTools.DatesettingToUTC(datDatumLokal, CType(Config.clsDaten.ZeitzoneKennung, TeamTools.enumTimezone))

                ' Fields, values and types are matched by position, so all three arrays must keep
                ' the same order and length.
                rowEreignis.SetFields(New String() {
                                      "[Eintrag]",
                                      "[Datum]",
                                      "[TimeStampUTC_T]",
                                      "[TimeStamp_T]"
                                      })
                rowEreignis.SetValues(New Object() {
                                      txtEreignisEintrag.Text,
                                      clsLogBuch.DatumAuswahl(datDatumLokal),
                                      TeamTools.DateToDBTimestamp(datUTC),
                                      TeamTools.DateToDBTimestamp(datDatumLokal)
                                      })
                rowEreignis.SetTypes(New clsDatabase.clsRow.enumTyp() _
                                  {
                                  clsDatabase.clsRow.enumTyp.enText,
                                  clsDatabase.clsRow.enumTyp.enText,
                                  clsDatabase.clsRow.enumTyp.enText,
                                  clsDatabase.clsRow.enumTyp.enText})

                If intID >= 0 Then
                    ' A failed update or insert leaves through Exit Sub, and the Finally block
                    ' still closes the connection.
                    If .UpdateRow("Ereignisse", "ID=" & intID.ToString("0"), rowEreignis) <= 0 Then Exit Sub
                Else
                    If Not .InsertRow("Ereignisse", rowEreignis) Then Exit Sub
                End If
            Catch ex As Exception
                AppError.Message(ex, True)
            Finally
                Call .CloseConnection()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' The check grid keeps a fixed width of 250. The consumption grid starts after it with the
    ''' same gap as the check grid's left margin and ends at the comment box's right edge, so a
    ''' check grid at Left 4 puts it at Left 258.
    ''' </summary>
    Private Sub panTechnik_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panTechnik.Resize
        With grdTechnikKontrolle
            .Width = 250
        End With
        With grdTechnikVerbrauch
            .Left = grdTechnikKontrolle.Width + 2 * grdTechnikKontrolle.Left
            .Width = txtTechnikKommentar.Left + txtTechnikKommentar.Width - .Left
        End With
    End Sub

    Private Sub btnDatumMinus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatumMinus.Click

    End Sub


#End Region

    ''' <summary>
    ''' Steps the date edit one day back or forward and copies the result into datDatumLokal, which
    ''' all section queries filter on.
    ''' </summary>
    Private Sub btnDatum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatumMinus.Click, btnDatumPlus.Click
        Dim intTag As Integer

        ' A sender that is neither button leaves intTag at 0, so the date stays unchanged.
        If sender Is btnDatumMinus Then intTag = -1
        If sender Is btnDatumPlus Then intTag = 1

        If DateEdit_Datum.SelectedText = Format(CDate(DateEdit_Datum.Value).Day, "00") Then
        End If
        DateEdit_Datum.Value = CDate(DateEdit_Datum.Value).AddDays(intTag)
        datDatumLokal = CDate(DateEdit_Datum.Value)
    End Sub

    ''' <summary>
    ''' Marks the selected day as today or not today, compared with the current date in the
    ''' configured time zone, and reloads all sections.
    ''' </summary>
    Private Sub ChangeDatum()
        Dim datDatumUTC As Date = Date.UtcNow

        datDatumUTC = TeamKernel.TeamTools.UTCToDatesetting(datDatumUTC, CType(Config.clsDaten.ZeitzoneKennung, TeamTools.enumTimezone))
        ' Only day, month and year are compared, so any time of day on the current zone date
        ' counts as today.
        If (datDatumLokal.Day = datDatumUTC.Day) And (datDatumLokal.Month = datDatumUTC.Month) And (datDatumLokal.Year = datDatumUTC.Year) Then
            lblDatumZusatz.Text = My.Resources.Heute
            lblDatumZusatz.ForeColor = DKConst.ForeColorLabel
        Else
            lblDatumZusatz.Text = My.Resources.nicht_Heute
            lblDatumZusatz.ForeColor = Color.Firebrick
        End If
        Call FillAll()
    End Sub

    Private Sub btnKalender_CheckedChange(ByVal sender As Button_T, ByVal blnChecked As Boolean)

    End Sub


End Class
