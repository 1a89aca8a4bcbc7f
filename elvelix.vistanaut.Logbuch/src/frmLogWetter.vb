' Provides a dialog for adding or editing one weather entry of the logbook table Wetter. The
' fields are wind strength (a trackbar in tenths of m/s), wind direction (repeat buttons in 10°
' steps, drawn as an arrow on a panel), air pressure, temperature, humidity and free-text
' observations. On load, InitControls either takes the wind defaults from Config for a new entry
' or reads the row with the given ID. Saving inserts or updates that row, stores the wind values
' back into Config as defaults for the next new entry, and closes with DialogResult OK. The two
' wind fields are the state shared by the trackbar, the buttons, the paint handler and the save.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Imports TeamKernel

Public Class frmLogWetter
    Inherits BelneNix.Form_DK

    ''' <summary>
    ''' Upper limit of the wind scale in m/s. The trackbar counts tenths, so its Maximum becomes 400
    ''' ticks, which is 40.0 m/s.
    ''' </summary>
    Const cintWR_Max_ms = 40

    ''' <summary>
    ''' Wind strength in m/s, always recomputed from the trackbar position by
    ''' tbWindStaerke_ValueChanged.
    ''' </summary>
    Private sngWindStaerke As Single = 0
    ''' <summary>
    ''' Wind direction in degrees, kept in 0 to below 360 by the buttons. 0 is drawn as an arrow
    ''' pointing straight up.
    ''' </summary>
    Private sngWindRichtung As Single = 0
    ''' <summary>
    ''' Local entry time. For an existing row it is replaced by the stored TimeStamp_T.
    ''' </summary>
    Private datDatum_Lokal As DateTime
    ''' <summary>
    ''' -1 marks a new entry. Any other value is the Wetter ID that gets loaded and later updated.
    ''' </summary>
    Private intID As Integer = -1

    ''' <summary>
    ''' Only stores the arguments. The controls are filled later in OnLoad through InitControls.
    ''' </summary>
    Public Sub New(ByVal datLogbuchDatumInit As DateTime, Optional ByVal intIDInit As Integer = -1)
        InitializeComponent()

        Me.datDatum_Lokal = datLogbuchDatumInit
        Me.intID = intIDInit
    End Sub

    Private Sub InitControls()
        Me.tbWindStaerke.Maximum = cintWR_Max_ms * 10
        Me.lblWRMax_ms.Text = Format(cintWR_Max_ms, "0.0")

        If intID = -1 Then
            Me.tbWindStaerke.Value = 0

            Me.lblDatum.Text = Format(Me.datDatum_Lokal, "dd.MM.yyyy")
            Me.lblUhrzeit.Text = Format(Me.datDatum_Lokal, "HH:mm:sss")

            ' A new entry starts from the wind values last saved by btnSave_Click.
            Me.sngWindRichtung = Config.clsDaten.NautikWindrichtung
            Me.sngWindStaerke = Config.clsDaten.NautikWindstaerke
        Else
            Dim rs As OleDb.OleDbDataReader

            With VistaCore.Databases.dbLogbuch
                .OpenConnection()
                Try
                    Dim strSQL As String

                    strSQL = "SELECT * FROM Wetter Where ID= " & Me.intID.ToString

                    rs = .GetOleDatareader(strSQL, "", Nothing, "", Nothing)

                    ' If no row has this ID, the text fields stay empty and both wind values stay
                    ' 0.
                    If rs.Read Then
                        Me.datDatum_Lokal = TeamTools.DBTimestampToDate(rs.Item("TimeStamp_T").ToString)

                        Me.lblDatum.Text = Me.datDatum_Lokal.ToString("dd.MM.yyyy")
                        Me.lblUhrzeit.Text = Me.datDatum_Lokal.ToString("HH:mm:ss")

                        Me.sngWindRichtung = clsDatabase.DBValueToSingle(rs.Item("Windrichtung"), 0)
                        Me.sngWindStaerke = clsDatabase.DBValueToSingle(rs.Item("Windstaerke_ms"), 0)

                        Me.numLuftdruck.Value = clsDatabase.DBValueToText(rs.Item("Luftdruck"), "", "", False)
                        Me.numTemperatur.Value = clsDatabase.DBValueToText(rs.Item("Temperatur"), "", "", False)
                        Me.numLuftfeuchtigkeit.Value = clsDatabase.DBValueToText(rs.Item("Luftfeuchte"), "", "", False)

                        Me.txtSeegang.Text = clsDatabase.DBValueToText(rs.Item("Seegang"), "", "", False)
                        Me.txtSicht.Text = clsDatabase.DBValueToText(rs.Item("Sicht"), "", "", False)
                        Me.txtBewoelkung.Text = clsDatabase.DBValueToText(rs.Item("Bewoelkung"), "", "", False)

                        Me.txtBemerkung.Text = clsDatabase.DBValueToText(rs.Item("Kommentar"), "", "", False)
                    End If
                    rs.Close()

                Catch ex As Exception
                    AppError.Message(ex, True)
                Finally
                    ' Runs on success and on error, so the connection is closed either way.
                    .CloseConnection()
                End Try
            End With
        End If

        ' Converts m/s to trackbar ticks, e.g. 3.46 m/s becomes 35. The result must lie between 0
        ' and Maximum (400), or the trackbar rejects it.
        Me.tbWindStaerke.Value = CInt(Me.sngWindStaerke * 10)
        ' Setting Value raises ValueChanged only when the value changes, so the handler is called
        ' directly. This fills the labels even when the value stays 0. It also rounds
        ' sngWindStaerke to the tick, e.g. 3.46 becomes 3.5.
        Me.tbWindStaerke_ValueChanged(Nothing, Nothing)

        Me.lblWindrichtung.Text = Format(Me.sngWindRichtung, "0.0 °")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        With VistaCore.Databases.dbLogbuch
            .OpenConnection()
            Try
                Dim strDBFeuchtigkeit As Object
                Dim strDBTemperatur As Object
                Dim strDBLuftdruck As Object
                Dim datDBUTC As Date
                Dim strSQL As String
                Dim rowData As clsDatabase.clsRow

                rowData = New clsDatabase.clsRow()
                ' DBNull.Value is passed as the fallback so that the database value falls back to
                ' NULL.
                strDBFeuchtigkeit = clsDatabase.ConvertTextToDBNumeric(Me.numLuftfeuchtigkeit.Text, DBNull.Value)

                strDBTemperatur = clsDatabase.ConvertTextToDBNumeric(Me.numTemperatur.Text, DBNull.Value)

                strDBLuftdruck = clsDatabase.ConvertTextToDBNumeric(Me.numLuftdruck.Text, DBNull.Value)

                ' The field order here must match the value order in SetValues and the names used
                ' in the SetTyp calls below.
                rowData.SetFields("[Datum]", "[TimeStampUTC_T]", "[TimeStamp_T]", "[Windstaerke_ms]", "[Windrichtung]", "[Luftfeuchte]", "[Luftdruck]", "[Temperatur]", "[Seegang]", "[Sicht]", "[Bewoelkung]", "[Kommentar]")

                ' Both a UTC stamp, converted with the configured time zone, and the local stamp
                ' are written.
                datDBUTC = TeamKernel.TeamTools.DatesettingToUTC(Me.datDatum_Lokal, CType(CByte(Config.clsDaten.ZeitzoneKennung), TeamKernel.TeamTools.enumTimezone))
                rowData.SetValues(clsLogBuch.DatumAuswahl(Me.datDatum_Lokal), TeamKernel.TeamTools.DateToDBTimestamp(datDBUTC), TeamKernel.TeamTools.DateToDBTimestamp(Me.datDatum_Lokal), Me.sngWindStaerke, Me.sngWindRichtung, strDBFeuchtigkeit, strDBLuftdruck, strDBTemperatur, txtSeegang.Text, txtSicht.Text, txtBewoelkung.Text, Me.txtBemerkung.Text)

                rowData.SetTyp("[Datum]", clsDatabase.clsRow.enumTyp.enText)
                rowData.SetTyp("[TimeStampUTC_T]", clsDatabase.clsRow.enumTyp.enText)
                rowData.SetTyp("[TimeStamp_T]", clsDatabase.clsRow.enumTyp.enText)

                rowData.SetTyp("[Windstaerke_ms]", clsDatabase.clsRow.enumTyp.enDecimal)
                rowData.SetTyp("[Windrichtung]", clsDatabase.clsRow.enumTyp.enDecimal)

                rowData.SetTyp("[Luftfeuchte]", clsDatabase.clsRow.enumTyp.enDecimal)

                rowData.SetTyp("[Luftdruck]", clsDatabase.clsRow.enumTyp.enDecimal)
                rowData.SetTyp("[Temperatur]", clsDatabase.clsRow.enumTyp.enDecimal)

                rowData.SetTyp("[Seegang]", clsDatabase.clsRow.enumTyp.enText)
                rowData.SetTyp("[Sicht]", clsDatabase.clsRow.enumTyp.enText)
                rowData.SetTyp("[Bewoelkung]", clsDatabase.clsRow.enumTyp.enText)

                rowData.SetTyp("[Kommentar]", clsDatabase.clsRow.enumTyp.enText)

                If Me.intID = -1 Then
                    If Not .InsertRow("Wetter", rowData, strSQL) Then
                        ' On failure the generated SQL is shown and the dialog stays open. The
                        ' Finally block still closes the connection.
                        MessageBox.Show(strSQL)
                        Exit Sub
                    End If
                Else

                    strSQL = ""

                    ' A count of zero or less is treated as failure, e.g. when the row with this
                    ' ID no longer exists.
                    If .UpdateRow("Wetter", " ID =" & Me.intID.ToString, rowData, strSQL) <= 0 Then
                        MessageBox.Show(strSQL)
                        Exit Sub
                    End If

                End If

                .CloseConnection()

                ' Remembered as defaults for the next new entry, which InitControls reads back.
                Config.clsDaten.NautikWindrichtung = Me.sngWindRichtung
                Config.clsDaten.NautikWindstaerke = Me.sngWindStaerke

                Config.clsDaten.Save()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            Catch ex As Exception
                AppError.Message(ex, True)
            Finally
                .CloseConnection()
            End Try
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws an arrow of 65 px from the panel centre. The angle runs clockwise from up: x uses sin,
    ''' and y subtracts cos because screen y grows downward. For example, 90° ends at (x0+65, y0),
    ''' pointing right.
    ''' </summary>
    Private Sub panWindrichtung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panWindrichtung.Paint
        Dim grafik As Graphics = e.Graphics
        Dim stift As Pen = New Pen(Color.Firebrick, 3)
        Dim radius As Single
        Dim sngX1 As Single
        Dim sngX0 As Single
        Dim sngY1 As Single
        Dim sngY0 As Single

        radius = 65

        With Me.panWindrichtung
            sngX0 = .Width / 2
            sngY0 = .Height / 2

            sngX1 = CSng(sngX0 + Math.Sin((sngWindRichtung) * Math.PI / 180) * radius)
            sngY1 = CSng(sngY0 - Math.Cos((sngWindRichtung) * Math.PI / 180) * radius)
        End With

        With stift
            .EndCap = LineCap.ArrowAnchor
        End With

        grafik.DrawLine(stift, sngX0, sngY0, sngX1, sngY1)
        stift.Dispose()
    End Sub

    ''' <summary>
    ''' Called repeatedly while a button is held, and repeats faster the longer it is held: 300 ms
    ''' up to tick 5, 200 ms for ticks 6 to 10, then 100 ms.
    ''' </summary>
    Private Sub btnWindrichtung_Press(ByVal sender As TeamControls_V2.Button_T, ByVal intTickCount As Integer) Handles btnWindrichtungMinus.Press, btnWindrichtungPlus.Press
        If intTickCount > 5 AndAlso intTickCount <= 10 Then
            sender.PressButtonIntervall = 200
        ElseIf intTickCount > 10 Then
            sender.PressButtonIntervall = 100
        Else
            sender.PressButtonIntervall = 300
        End If


        If sender Is Me.btnWindrichtungMinus Then
            ' Adding 360 before subtracting keeps the value non-negative, so 0 becomes 350 instead
            ' of -10.
            Me.sngWindRichtung = (360 + Me.sngWindRichtung) - 10
        End If

        If sender Is Me.btnWindrichtungPlus Then
            Me.sngWindRichtung = Me.sngWindRichtung + 10
        End If

        ' Wraps the value back into range, e.g. 350 + 10 = 360 becomes 0.
        Me.sngWindRichtung = Me.sngWindRichtung Mod 360

        Me.lblWindrichtung.Text = Format(Me.sngWindRichtung, "0.0 °")

        ' Forces panWindrichtung_Paint to redraw the arrow with the new direction.
        Me.panWindrichtung.Invalidate()
    End Sub

    Private Sub tbWindStaerke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWindStaerke.ValueChanged
        ' Ticks to m/s, e.g. 125 ticks give 12.5 m/s. The knots and Beaufort labels are derived
        ' from that value.
        Me.sngWindStaerke = (Me.tbWindStaerke.Value / 10)

        Me.lblWR_ms.Text = Format(Me.sngWindStaerke, "0.0 m/s")
        Me.lblWR_Kn.Text = Format(TeamTools.Convert_ms2kn(Me.sngWindStaerke), "0.0 Kn")
        Me.lblWR_Bft.Text = Format(TeamTools.Convert_MS2Bft(Me.sngWindStaerke), "Bft 0")
    End Sub

    ''' <summary>
    ''' Selects the whole text on focus so that typing replaces the old value. A sender of another
    ''' type is ignored by the empty Catch.
    ''' </summary>
    Private Sub numControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numLuftdruck.GotFocus, numTemperatur.GotFocus, numLuftfeuchtigkeit.GotFocus
        Try
            Dim numControl As BelneNix.NummericEdit_DK = CType(sender, BelneNix.NummericEdit_DK)
            numControl.Select(0, numControl.Text.Length)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSicht.GotFocus, txtSeegang.GotFocus, txtBewoelkung.GotFocus
        Try
            Dim txtControl As BelneNix.TextBox_DK = CType(sender, BelneNix.TextBox_DK)
            txtControl.Select(0, txtControl.Text.Length)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' InitControls runs before the base OnLoad raises the Load event, so the controls already hold
    ''' their values when Load handlers run.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        InitControls()
        MyBase.OnLoad(e)
    End Sub

End Class
