' Handles the logbook form's actions for navigation, weather and technical entries, switching the
' logbook database, voyage statistics, replay and track recording. Navigation and weather entries
' are added or edited in modal dialogs, and an OK result refills the matching grid. Each database
' action opens Databases.dbLogbuch and closes it in a Finally. datDatumLokal, which the date
' editor sets, picks the day that the technical record and the statistics refer to. The replay and
' track buttons share oLog's navigation status and its Speichern flag, and switching either mode
' on closes the form.
Imports BelneNix
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.VistaCore
Imports C1.Win.C1FlexGrid
Imports TeamKernel.TeamTools
Imports TeamKernel

Partial Public Class frmLogBuch
    Inherits Form_DK

#Region " Vars "

#End Region ' Vars

    ''' <summary>
    ''' Deletes the selected Nautik record by the ID held in the row's UserData, refills the grid
    ''' and then selects the row above. For example, with one fixed row, deleting row 5 selects row
    ''' 4; deleting row 1 leaves the selection to FillGridNautik.
    ''' </summary>
    Private Sub btnDeleteNautik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNautik.Click
        With grdNautik
            Dim intRow As Integer = .Row
            ' Rows below Rows.Fixed are header rows, so no data row is selected and nothing is
            ' deleted.
            If .Row < .Rows.Fixed Then Exit Sub
            With Databases.dbLogbuch
                .OpenConnection()
                Try
                    ' CInt makes sure only an integer is joined into the SQL text. A failure is
                    ' reported, and the grid is still refilled afterwards.
                    .ExecuteCommand("DELETE FROM Nautik Where ID= " & CInt(grdNautik.Rows(grdNautik.Row).UserData), -1)
                Catch ex As Exception
                    AppError.Message(ex, True)
                Finally
                    .CloseConnection()
                End Try
            End With
            ' Refilling only after the Finally means the connection is already closed and the grid
            ' shows the database as it now is.
            FillGridNautik()
            If intRow - 1 >= .Rows.Fixed Then
                .Row = intRow - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Calls ValidateText on every text change, so typed input is checked as it is entered.
    ''' </summary>
    Private Sub DateEdit_Datum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit_Datum.TextChanged
        DateEdit_Datum.ValidateText()
    End Sub

    Private Sub DateEdit_Datum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit_Datum.ValueChanged
        ' Any exception from CDate or ChangeDatum is swallowed. When the conversion fails,
        ' datDatumLokal keeps its old value.
        Try
            datDatumLokal = CDate(DateEdit_Datum.Value)
            ChangeDatum()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLogbuchWaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogbuchWaehlen.Click
        ' Keeps the current database name so the code can tell whether the service dialog switched
        ' to another logbook.
        Dim tmpDatabasename As String = clsDaten.LogbuchDB
        Dim frm As New frmService(oLog)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            lblLogbuchName.Text = clsDaten.LogbuchDB
            ' Switching to another logbook stops track recording and updates the buttons. FillAll
            ' runs after any OK result, whether or not the logbook changed.
            If tmpDatabasename <> clsDaten.LogbuchDB Then
                oLog.Speichern = False
                InitButtons()
            End If
            FillAll()
        End If
        frm.Dispose()
    End Sub

    Private Sub btnDatumPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatumPlus.Click
    End Sub

    Private Sub grdTechnikVerbrauch_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdTechnikVerbrauch.AfterEdit
        Dim maxLength As Integer = 10
        With grdTechnikVerbrauch
            ' Cuts a consumption cell down to 10 characters. Mid is 1-based, so "12345678901"
            ' becomes "1234567890".
            If .Item(e.Row, e.Col) IsNot Nothing AndAlso .Item(e.Row, e.Col).ToString.Length > maxLength Then .Item(e.Row, e.Col) = Mid(.Item(e.Row, e.Col).ToString, 1, maxLength)
        End With
    End Sub

    ''' <summary>
    ''' Saves the selected day's technical record. It finds the day's existing ID through V_Technik,
    ''' then builds a row with the dates, the comment, one boolean field per checklist row and one
    ''' text field per filled consumption cell. It updates the record when one was found and inserts
    ''' a new one otherwise.
    ''' </summary>
    Private Sub btnSaveTechnik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTechnik.Click
        With Databases.dbLogbuch
            .OpenConnection()
            Try
                ' The inner Try reports errors and stops. The outer Finally closes the connection
                ' on every path, including each Exit Sub.
                Try
                    Dim ID As Integer
                    Dim row As New clsDatabase.clsRow
                    Dim i As Integer
                    Dim datDatumUTC As DateTime
                    ' An ID of -1 means the day has no record yet, which leads to an insert below.
                    ID = -1
                    ' Filters on Datumauswahl = DatumAuswahl(datDatumLokal). Only the first row
                    ' returned is read.
                    Dim datareader As System.Data.OleDb.OleDbDataReader = .GetOleDatareader("SELECT ID FROM V_Technik", New String() {"Datumauswahl"}, New Object() {clsLogBuch.DatumAuswahl(datDatumLokal)}, "", "ID")
                    If Not datareader Is Nothing Then
                        If datareader.Read Then
                            ID = CInt(datareader("ID"))
                        End If
                    End If
                    With row
                        .SetFields("[Datum]", "[TimeStampUTC_T]", "[TimeStamp_T]", "[Kommentar]")
                        ' Converts the local date to UTC using the configured time zone. Both
                        ' timestamps are stored as text.
                        datDatumUTC = TeamTools.DatesettingToUTC(datDatumLokal, CType(clsDaten.ZeitzoneKennung, TeamTools.enumTimezone))
                        .SetValues(clsLogBuch.DatumAuswahl(datDatumLokal), DateToDBTimestamp(datDatumUTC), DateToDBTimestamp(datDatumLokal), txtTechnikKommentar.Text)
                        .SetTyp("[Datum]", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("[TimeStampUTC_T]", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("[TimeStamp_T]", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("[Kommentar]", clsDatabase.clsRow.enumTyp.enText)
                        With grdTechnikKontrolle
                            For i = .Rows.Fixed To .Rows.Count - 1
                                ' Column 1 holds the check box, and the row's UserData gives the
                                ' field name.
                                row.Add(.Rows(i).UserData.ToString, DKTools.GridCellChecked2Boolean(.GetCellCheck(i, 1)), clsDatabase.clsRow.enumTyp.enBoolean)
                            Next
                        End With
                        With grdTechnikVerbrauch
                            For i = .Rows.Fixed To .Rows.Count - 1
                                Dim k As Integer
                                For k = .Cols.Fixed To .Cols.Count - 1
                                    ' Cells holding Nothing add no field to the row.
                                    If Not .Item(i, k) Is Nothing Then
                                        ' The field name joins the column and row UserData. For
                                        ' example, a column "Diesel" and a row "Tank1" give
                                        ' "Diesel_Tank1".
                                        row.Add(.Cols(k).UserData.ToString & "_" & .Rows(i).UserData.ToString, TeamKernel.clsDatabase.ReplaceNumericalSeperators(.Item(i, k).ToString), clsDatabase.clsRow.enumTyp.enText)
                                    End If
                                Next
                            Next
                        End With
                    End With

                    Dim strError As String = ""
                    ' On a failed update (no row changed) or insert, the error text is shown
                    ' and the save stops; the Finally below still closes the connection.
                    If ID >= 0 Then
                        ' UpdateRow returns the number of changed rows, and zero or less counts as
                        ' a failure.
                        If .UpdateRow("Technik", "ID=" & ID.ToString, row, strError) <= 0 Then
                            Msg_DK.Message(strError, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                    Else
                        If Not .InsertRow("Technik", row, strError) Then
                            Msg_DK.Message(strError, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                    End If

                Catch ex As Exception
                    AppError.Message(ex, True)
                    Exit Sub
                End Try
            Finally
                .CloseConnection()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Opens the selected record in the edit dialog, then restores the row index, because an OK
    ''' result refills the grid.
    ''' </summary>
    Private Sub btnEditNautik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNautik.Click
        With grdNautik
            Dim intRow As Integer = .Row
            If .Row < .Rows.Fixed Then Exit Sub
            NautikForm(CInt(.Rows(.Row).UserData))
            .Row = intRow
        End With
    End Sub

    Private Sub btnEditWetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditWetter.Click
        With grdWetter
            Dim intRow As Integer = .Row
            If .Row < .Rows.Fixed Then Exit Sub
            WetterForm(CInt(.Rows(.Row).UserData))
            .Row = intRow
        End With
    End Sub

    ''' <summary>
    ''' With ID -1, opens a new entry pre-filled from the current navigation fix: the time in the
    ''' configured zone, the position as NMEA text, and the two speed and course values as Single.
    ''' Otherwise it opens the existing record and passes the current time. Returns True only when
    ''' the dialog ends with OK.
    ''' </summary>
    Private Function NautikForm(Optional ByVal intID As Integer = -1) As Boolean
        Dim datSetting As DateTime
        Dim frm As frmLogNautik
        If intID = -1 Then
            Dim nav As clsLogBuch.clsNavData
            nav = oLog.oNavData
            ' If the fix status is not "A" or blnNavDaten is False, no dialog opens and the result
            ' is False.
            If Not nav.strStatus = "A" Or Not blnNavDaten Then
                Return False
            End If
            datSetting = nav.datDatumZeit_UTC
            datSetting = TeamTools.UTCToDatesetting(datSetting, CType(clsDaten.ZeitzoneKennung, TeamTools.enumTimezone))
            frm = New frmLogNautik(oLog, datSetting, DoubleToNMEALaenge(nav.dblLaenge), DoubleToNMEABreite(nav.dblBreite), CSng(nav.dblKueg), CSng(nav.dblVueg))
        Else
            datSetting = DateTime.UtcNow
            datSetting = TeamTools.UTCToDatesetting(datSetting, CType(clsDaten.ZeitzoneKennung, TeamTools.enumTimezone))
            frm = New frmLogNautik(oLog, datSetting, intID)
        End If

        NautikForm = False
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            FillGridNautik()
            NautikForm = True
        End If
        frm.Dispose()
        frm = Nothing
        Return NautikForm
    End Function

    Private Function WetterForm(Optional ByVal intID As Integer = -1) As Boolean
        Dim datSetting As DateTime
        ' The time of the navigation fix is used only while the fix is valid; otherwise the
        ' current UTC time is used. Both are then moved into the configured zone.
        If oLog.oNavData.strStatus = "A" And blnNavDaten Then
            datSetting = oLog.oNavData.datDatumZeit_UTC
        Else
            datSetting = DateTime.UtcNow
        End If
        datSetting = TeamTools.UTCToDatesetting(datSetting, CType(clsDaten.ZeitzoneKennung, TeamTools.enumTimezone))
        Dim frm As New frmLogWetter(datSetting, intID)
        ' The function's result is the value assigned to WetterForm, which is True only after OK
        ' and a refilled grid.
        WetterForm = False
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            FillGridWetter()
            WetterForm = True
        End If
        frm.Dispose()
        frm = Nothing
    End Function

    Private Sub grdWetter_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdWetter.DoubleClick
        ' Double-click reuses the edit handler. Passing Nothing is harmless because the handler
        ' ignores sender and e.
        btnEditWetter_Click(Nothing, Nothing)
    End Sub

    Private Sub grdNautik_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdNautik.DoubleClick
        btnEditNautik_Click(Nothing, Nothing)
    End Sub

    Private Sub btnStatistik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatistik.Click
        Dim st As clsLogBuch.clsLogStatistik = oLog.ToernStatistik(datDatumLokal)
        If oLog Is Nothing Then Exit Sub

        Dim frm As frmStatistik
        ' When no statistics exist up to datDatumLokal, shows a hint with "%i" replaced by the
        ' date in dd.MM.yyyy format.
        If Not st.blnExist Then
            Msg_DK.Message(My.Resources.Hinweis_Statistik.Replace("%i", datDatumLokal.ToString("dd.MM.yyyy")), MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        frm = New frmStatistik(st)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Before the button is checked, asks for a replay start date. On OK it sets oLog's status at
    ''' that time to enLogNachfahren and closes the form. On cancel, blnCancel keeps the button
    ''' unchecked. Unchecking needs no dialog.
    ''' </summary>
    Private Sub btnFilm_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnFilm.BeforCheckedChange
        If blnCheckedNew Then
            Dim frm As New frmFilmStarten(oLog, Me.datDatumLokal)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim time As DateTime = frm.StartDatum
                oLog(time) = clsLogBuch.enumNavStaus.enLogNachfahren
                Me.Close()
            Else
                blnCancel = True
            End If
            frm.Dispose()
        End If
    End Sub

    Private Sub btnFilm_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnFilm.CheckedChange
        ' Only leaves replay when the status is enLogNachfahren. It resets the status to enNo and
        ' refreshes the buttons.
        If Not btnFilm.Checked And oLog(Nothing) = clsLogBuch.enumNavStaus.enLogNachfahren Then
            oLog(Nothing) = clsLogBuch.enumNavStaus.enNo
            InitButtons()
        End If
    End Sub

    Private Sub btnTrackAufzeichnen_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnTrackAufzeichnen.BeforCheckedChange
        ' Recording can be switched on only while the status is enKoppelNav or enGPS. Otherwise
        ' the check is cancelled and the button is disabled. Unchecking is always allowed.
        Dim blnNav As Boolean = oLog(Nothing) = clsLogBuch.enumNavStaus.enKoppelNav Or oLog(Nothing) = clsLogBuch.enumNavStaus.enGPS
        If Not blnNav Then
            If blnCheckedNew Then
                blnCancel = True
                btnTrackAufzeichnen.Enabled = False
            End If
        End If
    End Sub


    Private Sub btnTrackAufzeichnen_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnTrackAufzeichnen.CheckedChange
        ' blnInit suppresses this handler while the buttons are set in code.
        If blnInit Then Exit Sub
        ' Copies the button state into oLog.Speichern. Switching on closes the form, and switching
        ' off refills the Nautik grid. Replay stays disabled while recording.
        If oLog.Speichern <> btnTrackAufzeichnen.Checked Then
            oLog.Speichern = btnTrackAufzeichnen.Checked
            If btnTrackAufzeichnen.Checked Then
                Me.Close()
                Exit Sub
            Else
                FillGridNautik()
            End If
        End If
        btnFilm.Enabled = Not oLog.Speichern
    End Sub
End Class
