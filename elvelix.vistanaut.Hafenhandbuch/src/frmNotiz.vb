Public Class frmNotiz
    Public strHafenname As String = ""
    Private blnGespeichert As Boolean = False

    Public Sub New(ByVal strHafennameInit As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        strHafenname = strHafennameInit
        Me.Titel = strHafenname + " " + My.Resources.TitelNotiz

        ReadNotiz()
    End Sub
    Private Sub ReadNotiz()
        Dim db As TeamKernel.clsDatabase = VistaCore.Databases.dbHafenhandbuch
        db.OpenConnection()
        Try
            Dim dr As OleDb.OleDbDataReader = db.GetOleDatareader("SELECT * FROM Hafennotiz Where Hafenname='" & Replace(strHafenname, "'", "''") & "'", "", Nothing, "", Nothing)
            ' Exit Sub still runs Finally, so the connection is closed.
            If dr Is Nothing Then Exit Sub
            If dr.Read Then
                Me.txtNotiz.Text = dr("Hafennotiz").ToString
            End If
            dr.Close()
        Catch ex As Exception
            'Klasse AppError, überprüft den Fehler, speichert eine Message in das FehlerMemo und gibt eine Fehlermeldung aus
            '"ex" enhält die Systemfehlermeldung
            TeamKernel.AppError.Message(ex, True)
        Finally
            db.CloseConnection()
        End Try
    End Sub

    Private Sub SaveNotiz()
        Dim db As TeamKernel.clsDatabase = VistaCore.Databases.dbHafenhandbuch
        db.OpenConnection()
        Try
            Dim row As New TeamKernel.clsDatabase.clsRow
            row.SetFields(New String() {"Hafenname", "Hafennotiz"})
            row.SetValues(New Object() {strHafenname, Me.txtNotiz.Text})
            row.SetTypes(New TeamKernel.clsDatabase.clsRow.enumTyp() {TeamKernel.clsDatabase.clsRow.enumTyp.enText, TeamKernel.clsDatabase.clsRow.enumTyp.enText})
            ' UpdateRow returning zero or less means no note exists for this harbour yet, so a new
            ' row is inserted; quotes in the name are doubled to stay inside the SQL literal.
            If db.UpdateRow("Hafennotiz", "Hafenname='" & Replace(strHafenname, "'", "''") & "'", row, "") <= 0 Then db.InsertRow("Hafennotiz", row, "")
            row = Nothing
            blnGespeichert = True
        Catch ex As Exception
            'Klasse AppError, überprüft den Fehler, speichert eine Message in das FehlerMemo und gibt eine Fehlermeldung aus
            '"ex" enhält die Systemfehlermeldung
            TeamKernel.AppError.Message(ex, True)
        Finally
            db.CloseConnection()
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveNotiz()
        ' SaveNotiz reports its own errors; the dialog only closes with OK after a successful
        ' save.
        If blnGespeichert Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmNotiz_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Widens the form so the title fits with 70 pixels spare, e.g. TextLenght 400 gives width
        ' 470; it only grows, so the repaint this causes does not widen again.
        If Me.TextLenght + 70 > Me.Width Then
            Me.Width = Me.TextLenght + 70
            Me.CenterScreen()
        End If
    End Sub
End Class
