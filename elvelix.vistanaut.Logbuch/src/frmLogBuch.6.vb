' Builds a PDF of one logbook day from the form's grids and text boxes, then opens it. The print
' handler fills one PDF document section by section: nautical entries, trip statistics, weather,
' the technical checklist and consumption, the technical comment, and the event entry. Each
' section sets up a table (NewTable, widths, titles, rows) and commits it with Print(False) before
' the next one reuses curDoc.Table. Only the final Print(True) result decides whether the document
' is shown. The polar diagram button hands off to oLog.
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.VistaCore

Partial Public Class frmLogBuch
    Inherits BelneNix.Form_DK

    ''' <summary>
    ''' All steps share one Try, so an exception in any section ends the whole export and shows a
    ''' single error message.
    ''' </summary>
    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Try
            Dim filename As String
            Dim curDoc As BelneNix.PDFTableDokument
            Dim FileStr As String
            Dim datStr As String

            Dim r As Integer
            Dim c As Integer

            ' The compact yyyyMMdd form is used only for the file name; datStr is overwritten
            ' below with the display format for the header.
            datStr = datDatumLokal.ToString("yyyyMMdd")
            filename = "Logbuch_" & clsDaten.LogbuchDB & "_" & datStr & ".pdf"
            ' FilenameCorrection runs on the bare name before the folder is prepended, so it never
            ' sees the backslash separator.
            filename = BelneNix.DKTools.FilenameCorrection(filename)
            ' The path depends only on logbook name and date, so printing the same day again
            ' targets the same file.
            FileStr = Path.Dokumente & "\" & filename


            datStr = datDatumLokal.ToString("dd.MM.yyyy")
            ' The column count of 8 matches the ColWidth and ColTitle indexes 0 to 7 set below.
            curDoc = New BelneNix.PDFTableDokument(FileStr, BelneNix.PDFDokument.enumPaperOrientation.Landscape, BelneNix.PDFDokument.enumPaperSize.A4, 8, datStr + "  " + clsDaten.LogbuchDB, My.Resources.TitelLogNautik)
            ' These eight widths sum to 275.
            curDoc.Table.ColWidth(0) = 20
            curDoc.Table.ColWidth(1) = 60
            curDoc.Table.ColWidth(2) = 15
            curDoc.Table.ColWidth(3) = 15
            curDoc.Table.ColWidth(4) = 15
            curDoc.Table.ColWidth(5) = 15
            curDoc.Table.ColWidth(6) = 45
            curDoc.Table.ColWidth(7) = 90
            curDoc.Table.ColTitle(0) = My.Resources.Uhrzeit
            curDoc.Table.ColTitle(1) = My.Resources.Position
            curDoc.Table.ColTitle(2) = My.Resources.VueG
            curDoc.Table.ColTitle(3) = My.Resources.KueG
            curDoc.Table.ColTitle(4) = My.Resources.Status
            curDoc.Table.ColTitle(5) = My.Resources.Segel_Motor
            curDoc.Table.ColTitle(6) = My.Resources.Segel
            curDoc.Table.ColTitle(7) = My.Resources.Bemerkung

            ' Grid column 1 is skipped. PDF column 0 takes grid column 0, and PDF column k (k ≥ 1)
            ' takes grid column k+1.
            With grdNautik
                c = 0
                ' A grid with only fixed rows still gets one empty PDF row instead of no body at
                ' all.
                If .Rows.Count = .Rows.Fixed Then
                    curDoc.Table.AddRow()
                Else
                    ' c counts PDF rows from 0 while r starts after the fixed rows. For example,
                    ' with one fixed row, grid row 1 becomes PDF row 0.
                    For r = .Rows.Fixed To .Rows.Count - 1
                        curDoc.Table.AddRow()
                        ' If a cell holds Nothing, ToString throws and the outer Catch aborts the
                        ' whole export. The consumption section below catches per row instead.
                        curDoc.Table.ItemValue(c, 0) = .Item(r, 0).ToString
                        curDoc.Table.ItemValue(c, 1) = .Item(r, 2).ToString
                        curDoc.Table.ItemValue(c, 2) = .Item(r, 3).ToString
                        curDoc.Table.ItemValue(c, 3) = .Item(r, 4).ToString
                        curDoc.Table.ItemValue(c, 4) = .Item(r, 5).ToString
                        curDoc.Table.ItemValue(c, 5) = .Item(r, 6).ToString
                        curDoc.Table.ItemValue(c, 6) = .Item(r, 7).ToString
                        curDoc.Table.ItemValue(c, 7) = .Item(r, 8).ToString
                        c += 1
                    Next
                End If
            End With

            ' Each section commits with Print(False) before NewTable, because the widths, titles
            ' and rows set afterwards go to curDoc.Table again.
            curDoc.Print(False)

            ' Titel2 is changed before NewPage in each section that starts a new page.
            curDoc.Titel2 = My.Resources.Toernstatistik
            curDoc.NewTable(3)
            curDoc.NewPage()
            curDoc.Table.ColWidth(0) = 60
            curDoc.Table.ColWidth(1) = 60
            curDoc.Table.ColWidth(2) = 60
            curDoc.Table.ColTitle(0) = ""
            curDoc.Table.ColTitle(1) = My.Resources.Start
            curDoc.Table.ColTitle(2) = My.Resources.Ende

            ' With evaluates ToernStatistik once, so every field below comes from the same result
            ' for this date.
            With oLog.ToernStatistik(datDatumLokal)
                ' Row indexes 0, 1 and 2 are hard-coded and must follow the order of the AddRow
                ' calls.
                curDoc.Table.AddRow()
                curDoc.Table.ItemValue(0, 0) = My.Resources.Datum
                curDoc.Table.ItemValue(0, 1) = .datStartLokal.ToString("dd.MM.yyyy")
                curDoc.Table.ItemValue(0, 2) = .datEndeLokal.ToString("dd.MM.yyyy")

                curDoc.Table.AddRow()
                curDoc.Table.ItemValue(1, 0) = My.Resources.Uhrzeit
                curDoc.Table.ItemValue(1, 1) = .datStartLokal.ToString("HH:mm:ss")
                curDoc.Table.ItemValue(1, 2) = .datEndeLokal.ToString("HH:mm:ss")

                curDoc.Table.AddRow()
                curDoc.Table.ItemValue(2, 0) = My.Resources.Position
                ' Each position cell holds two lines, y_Text above x_Text.
                curDoc.Table.ItemValue(2, 1) = .oPosStart.y_Text + vbNewLine + .oPosStart.x_Text
                curDoc.Table.ItemValue(2, 2) = .oPosEnde.y_Text + vbNewLine + .oPosEnde.x_Text

                curDoc.Print(False)

                ' No NewPage follows here, unlike the other sections, so the totals table
                ' continues after the start/end table.
                curDoc.NewTable(4)
                curDoc.Table.ColWidth(0) = 50
                curDoc.Table.ColWidth(1) = 50
                curDoc.Table.ColWidth(2) = 50
                curDoc.Table.ColWidth(3) = 50
                curDoc.Table.ColTitle(0) = ""
                curDoc.Table.ColTitle(1) = My.Resources.Gesamt
                curDoc.Table.ColTitle(2) = My.Resources.unterSegel
                curDoc.Table.ColTitle(3) = My.Resources.unterMotor

                curDoc.Table.AddRow()
                curDoc.Table.ItemValue(0, 0) = My.Resources.Geschwindigkeit + " [" + BelneNix.DKText.kn + "]"
                ' The "0.00" format rounds to two decimals; 5.126 prints as 5.13, using the
                ' current culture's decimal separator.
                curDoc.Table.ItemValue(0, 1) = .Geschwindigkeit_Gesamt.ToString("0.00")
                curDoc.Table.ItemValue(0, 2) = .Geschwindigkeit_Segel.ToString("0.00")
                curDoc.Table.ItemValue(0, 3) = .Geschwindigkeit_Motor.ToString("0.00")

                curDoc.Table.AddRow()
                curDoc.Table.ItemValue(1, 0) = My.Resources.Weg_u_Grund + " [" + BelneNix.DKText.sm + "]"
                curDoc.Table.ItemValue(1, 1) = .sngDistanz_Gesamt.ToString("0.00")
                curDoc.Table.ItemValue(1, 2) = .sngDistanz_Segel.ToString("0.00")
                curDoc.Table.ItemValue(1, 3) = .sngDistanz_Motor.ToString("0.00")

                curDoc.Table.AddRow()
                curDoc.Table.ItemValue(2, 0) = My.Resources.Fahrzeit + " [h]"
                curDoc.Table.ItemValue(2, 1) = .Fahrzeit_Gesamt
                curDoc.Table.ItemValue(2, 2) = .Fahrzeit_Segel
                curDoc.Table.ItemValue(2, 3) = .Fahrzeit_Motor


            End With

            curDoc.Print(False)

            curDoc.Titel2 = My.Resources.TitelLogWetter
            curDoc.NewTable(10)
            curDoc.NewPage()
            curDoc.Table.ColWidth(0) = 17
            curDoc.Table.ColWidth(1) = 25
            curDoc.Table.ColWidth(2) = 20
            curDoc.Table.ColWidth(3) = 25
            curDoc.Table.ColWidth(4) = 25
            curDoc.Table.ColWidth(5) = 28
            curDoc.Table.ColWidth(6) = 20
            curDoc.Table.ColWidth(7) = 20
            curDoc.Table.ColWidth(8) = 20
            curDoc.Table.ColWidth(9) = 20
            curDoc.Table.ColTitle(0) = My.Resources.Uhrzeit
            curDoc.Table.ColTitle(1) = My.Resources.Windrichtung
            curDoc.Table.ColTitle(2) = My.Resources.Windstaerke
            curDoc.Table.ColTitle(3) = My.Resources.Luftdruck
            curDoc.Table.ColTitle(4) = My.Resources.Temperatur
            curDoc.Table.ColTitle(5) = My.Resources.Luftfeuchtigkeit
            curDoc.Table.ColTitle(6) = My.Resources.Seegang
            curDoc.Table.ColTitle(7) = My.Resources.Sicht
            curDoc.Table.ColTitle(8) = My.Resources.Bewoelkung
            curDoc.Table.ColTitle(9) = My.Resources.Bemerkung

            ' The weather grid uses the same mapping: grid column 1 is skipped, and grid columns 2
            ' to 10 fill PDF columns 1 to 9.
            With grdWetter
                c = 0
                If .Rows.Count = .Rows.Fixed Then
                    curDoc.Table.AddRow()
                Else
                    For r = .Rows.Fixed To .Rows.Count - 1
                        curDoc.Table.AddRow()
                        curDoc.Table.ItemValue(c, 0) = .Item(r, 0).ToString
                        curDoc.Table.ItemValue(c, 1) = .Item(r, 2).ToString
                        curDoc.Table.ItemValue(c, 2) = .Item(r, 3).ToString
                        curDoc.Table.ItemValue(c, 3) = .Item(r, 4).ToString
                        curDoc.Table.ItemValue(c, 4) = .Item(r, 5).ToString
                        curDoc.Table.ItemValue(c, 5) = .Item(r, 6).ToString
                        curDoc.Table.ItemValue(c, 6) = .Item(r, 7).ToString
                        curDoc.Table.ItemValue(c, 7) = .Item(r, 8).ToString
                        curDoc.Table.ItemValue(c, 8) = .Item(r, 9).ToString
                        curDoc.Table.ItemValue(c, 9) = .Item(r, 10).ToString
                        c += 1
                    Next
                End If
            End With

            curDoc.Print(False)

            curDoc.Titel2 = My.Resources.TitelLogTechnik
            curDoc.NewTable(10)
            curDoc.NewPage()
            curDoc.Table.ColWidth(0) = 35
            curDoc.Table.ColWidth(1) = 10
            curDoc.Table.ColWidth(2) = 35
            curDoc.Table.ColWidth(3) = 10
            curDoc.Table.ColWidth(4) = 35
            curDoc.Table.ColWidth(5) = 10
            curDoc.Table.ColWidth(6) = 35
            curDoc.Table.ColWidth(7) = 10
            curDoc.Table.ColWidth(8) = 35
            curDoc.Table.ColWidth(9) = 10

            ' Only column 0 gets a title; the other nine titles are left unset.
            curDoc.Table.ColTitle(0) = My.Resources.Kontrolle

            ' Labels go in the even columns 0, 2, 4, 6 and 8 of three rows. The loop below writes
            ' each result into the odd column to the right of its label.
            curDoc.Table.AddRow()
            curDoc.Table.ItemValue(0, 0) = My.Resources.Motoroel
            curDoc.Table.ItemValue(0, 2) = My.Resources.Getriebeoel
            curDoc.Table.ItemValue(0, 4) = My.Resources.Keilriemen
            curDoc.Table.ItemValue(0, 6) = My.Resources.Dichtigkeit
            curDoc.Table.ItemValue(0, 8) = My.Resources.Ruderanlage

            curDoc.Table.AddRow()
            curDoc.Table.ItemValue(1, 0) = My.Resources.Laternen
            curDoc.Table.ItemValue(1, 2) = My.Resources.Batterie
            curDoc.Table.ItemValue(1, 4) = My.Resources.Seenotsignale
            curDoc.Table.ItemValue(1, 6) = My.Resources.Rettungskragen
            curDoc.Table.ItemValue(1, 8) = My.Resources.Rettungswesten

            curDoc.Table.AddRow()
            curDoc.Table.ItemValue(2, 0) = My.Resources.Stehendes_Gut
            curDoc.Table.ItemValue(2, 2) = My.Resources.Laufendes_Gut
            curDoc.Table.ItemValue(2, 4) = ""
            curDoc.Table.ItemValue(2, 6) = ""
            ' The last three label slots of row 2 are blank, so only the first 12 checklist
            ' positions have a label.
            curDoc.Table.ItemValue(2, 8) = ""

            Dim col As Integer
            Dim r_P As Integer
            Dim c_P As Integer
            Dim bolCheck As Boolean

            With grdTechnikKontrolle
                For r = .Rows.Fixed To .Rows.Count - 1
                    ' Column 1 of the checklist grid holds the checkbox state, converted to
                    ' Boolean here.
                    bolCheck = BelneNix.DKTools.GridCellChecked2Boolean(.GetCellCheck(r, 1))

                    ' The mapping is purely positional, so the grid's row order must match the
                    ' label layout above. With i = r - Fixed, the row is Int(i/5) and the column
                    ' is (i Mod 5)*2+1. For example, i = 7 gives row 1, column 5, the result slot
                    ' next to the label in column 4.
                    r_P = Int((r - .Rows.Fixed) / 5)
                    col = ((r - .Rows.Fixed) Mod 5) * 2 + 1

                    If bolCheck Then
                        curDoc.Table.ItemValue(r_P, col) = My.Resources.Ok
                    Else
                        ' Unchecked items print "--" so the slot is never left empty.
                        curDoc.Table.ItemValue(r_P, col) = "--"
                    End If
                Next
            End With

            curDoc.Print(False)


            ' Neither Titel2 nor NewPage is called, so the consumption table follows the checklist
            ' on the same page.
            curDoc.NewTable(5)
            curDoc.Table.ColWidth(0) = 30
            curDoc.Table.ColWidth(1) = 35
            curDoc.Table.ColWidth(2) = 35
            curDoc.Table.ColWidth(3) = 35
            curDoc.Table.ColWidth(4) = 35

            curDoc.Table.ColTitle(0) = ""
            curDoc.Table.ColTitle(1) = My.Resources.Ueberstrag
            curDoc.Table.ColTitle(2) = My.Resources.Tagesverbrauch
            curDoc.Table.ColTitle(3) = My.Resources.Betankung
            curDoc.Table.ColTitle(4) = My.Resources.neuer_Stand

            With grdTechnikVerbrauch
                c_P = 0
                If .Rows.Count = .Rows.Fixed Then
                    curDoc.Table.AddRow()
                Else
                    ' r_P and c_P are reused here as grid row and PDF row counters; their
                    ' checklist meaning above no longer applies.
                    For r_P = .Rows.Fixed To .Rows.Count - 1
                        curDoc.Table.AddRow()
                        ' A failing cell ends the copy of that row only. c_P still advances, so
                        ' the row stays in the table, partly filled, and later rows keep their
                        ' positions.
                        Try
                            ' Column 1 (Übertrag) is data here, so PDF column k takes grid column k.
                            curDoc.Table.ItemValue(c_P, 0) = .Item(r_P, 0).ToString
                            curDoc.Table.ItemValue(c_P, 1) = .Item(r_P, 1).ToString
                            curDoc.Table.ItemValue(c_P, 2) = .Item(r_P, 2).ToString
                            curDoc.Table.ItemValue(c_P, 3) = .Item(r_P, 3).ToString
                            curDoc.Table.ItemValue(c_P, 4) = .Item(r_P, 4).ToString
                        Catch ex As Exception

                        End Try
                        c_P += 1
                    Next
                End If
            End With

            curDoc.Print(False)

            ' The technical comment gets its own single-column table, titled with the form label's
            ' current text.
            curDoc.NewTable(1)
            curDoc.Table.ColWidth(0) = 190

            curDoc.Table.ColTitle(0) = Label_DK1.Text
            curDoc.Table.AddRow()
            curDoc.Table.ItemValue(0, 0) = txtTechnikKommentar.Text

            curDoc.Print(False)

            ' The event entry starts a new page under its own Titel2.
            curDoc.Titel2 = My.Resources.TitelLogEreignis
            curDoc.NewTable(1)
            curDoc.NewPage()
            curDoc.Table.ColWidth(0) = 190

            curDoc.Table.ColTitle(0) = My.Resources.TitelLogEreignis
            curDoc.Table.AddRow()
            curDoc.Table.ItemValue(0, 0) = txtEreignisEintrag.Text

            ' Only this final Print(True) call has its return value checked, and it alone decides
            ' whether Show opens the document.
            If curDoc.Print(True) Then curDoc.Show()
        Catch ex As Exception
            ' The exception details are discarded; the user sees only the generic print-error
            ' message.
            BelneNix.Msg_DK.Error(My.Resources.Msg_FehlerDrucken, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnPolardiagramm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPolardiagramm.Click
        ' The polar diagram is opened through oLog rather than by this form.
        oLog.FormPolardiagramm("")
    End Sub
End Class
