' Creates a new logbook database by copying the template LogVorlage.mdb in the logbook root to
' Log_<name>.mdb, and can also copy polar diagrams and their points from Databases.dbLogbuch into
' the new file. The save handler checks that the template exists, asks before overwriting, copies
' the file, then optionally calls ImportPolar. On success it stores the file name in strLogbuchNeu
' and closes with OK, so the caller should read that field only after an OK result. The Save
' button stays disabled while the name box is empty.
Option Strict On
Imports TeamKernel
Imports BelneNix
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config

Public Class frmLogbuchNeu
    ' Name der neuen Datei; frmService wählt sie aus, umgeschaltet wird erst mit dessen OK.
    Public strLogbuchNeu As String = ""

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Only the file name is built here and the folder is added at each use, so the name
        ' "Ostsee" gives "Log_Ostsee.mdb".
        Dim strDB As String = "Log_" & txtName.Text & ".mdb"

        Try
            If IO.File.Exists(Path.LogbuchRoot & "\LogVorlage.mdb") = True Then
                If IO.File.Exists(Path.LogbuchRoot & "\" & strDB) = True Then
                    ' Answering No keeps the dialog open with focus on the name so a different one
                    ' can be typed. Yes falls through to the copy, which overwrites the existing
                    ' file.
                    If Msg_DK.Message(My.Resources.Log_Ueberschreiben.Replace("%i", txtName.Text).Replace("%n", vbNewLine), _
                                     MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                        txtName.Focus()

                        Exit Sub
                    End If
                End If

                IO.File.Copy(Path.LogbuchRoot & "\LogVorlage.mdb", Path.LogbuchRoot & "\" & strDB, True)

                ' Declining still creates the logbook, which then keeps the template's polar
                ' tables unchanged.
                If Msg_DK.Question(My.Resources.ImportPolar, _
                                   MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor
                    ImportPolar(strDB)
                    Me.Cursor = Cursors.Default

                End If

                ' This is set before DialogResult, so the value is in place when the caller sees
                ' OK.
                strLogbuchNeu = strDB

                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Msg_DK.Message(My.Resources.LogVorlage_fehlt, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            ' Any exception on this path, such as File.Copy rejecting characters typed into the
            ' name, is reported as an invalid name.
            Msg_DK.Message(My.Resources.LogNeu_NameUngueltig, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            txtName.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every row of Polardiagramm, then every row of Polarpunkte, from Databases.dbLogbuch
    ''' into the new file, inserting each table with one InsertRows call. The DBValueTo helpers turn
    ''' empty fields into 0.
    ''' </summary>
    Private Sub ImportPolar(ByVal strDBNeu As String)
        Databases.dbLogbuch.OpenConnection()

        Dim dbAlt As clsDatabase = Databases.dbLogbuch
        Dim dbNeu As clsDatabase = clsLogBuch.GetLogbuchDB(strDBNeu)

        Try
            Dim readPoints As Data.OleDb.OleDbDataReader = dbAlt.GetOleDatareader("SELECT * FROM Polardiagramm", "", Nothing, "", Nothing)
            Dim rowsPolar() As clsDatabase.clsRow = Nothing
            Dim strPolartabelle As String = "Polardiagramm"
            Dim pointer As Integer = 0

            Do While readPoints.Read()
                ' The array grows by one element per row read, so after n rows it holds exactly n
                ' rows for InsertRows.
                ReDim Preserve rowsPolar(pointer)
                rowsPolar(pointer) = New clsDatabase.clsRow

                With rowsPolar(pointer)
                    .SetFields("ID", _
                               "Name", _
                               "Laenge", _
                               "Kommentar")
                End With

                With rowsPolar(pointer)
                    .SetValues(clsDatabase.DBValueToInteger(readPoints.Item("ID"), 0), _
                               readPoints.Item("Name").ToString, _
                               clsDatabase.DBValueToSingle(readPoints.Item("Laenge"), 0), _
                               readPoints.Item("Kommentar").ToString)
                End With

                With rowsPolar(pointer)
                    .SetTypes(clsDatabase.clsRow.enumTyp.enInteger, _
                              clsDatabase.clsRow.enumTyp.enText, _
                              clsDatabase.clsRow.enumTyp.enInteger, _
                              clsDatabase.clsRow.enumTyp.enText)
                End With

                pointer += 1
            Loop

            ' An empty source table leads to no insert call.
            If pointer > 0 Then
                dbNeu.InsertRows(strPolartabelle, rowsPolar)
            End If

            readPoints.Close()

            readPoints = dbAlt.GetOleDatareader("SELECT * FROM Polarpunkte", "", Nothing, "", Nothing)
            strPolartabelle = "Polarpunkte"

            ' This shrinks the array to one element before it is reused. The first row read
            ' overwrites that slot, and if no rows are read, pointer stays 0 and nothing is
            ' inserted.
            ReDim Preserve rowsPolar(0)
            pointer = 0

            Do While readPoints.Read
                ReDim Preserve rowsPolar(pointer)
                rowsPolar(pointer) = New clsDatabase.clsRow

                With rowsPolar(pointer)
                    .SetFields("DiagrammID", _
                               "Nr", _
                               "V_Wind", _
                               "Phi_Wind", _
                               "V_Schiff")
                End With

                With rowsPolar(pointer)
                    .SetTypes(clsDatabase.clsRow.enumTyp.enInteger, _
                              clsDatabase.clsRow.enumTyp.enInteger, _
                              clsDatabase.clsRow.enumTyp.enInteger, _
                              clsDatabase.clsRow.enumTyp.enInteger, _
                              clsDatabase.clsRow.enumTyp.enInteger)
                End With

                With rowsPolar(pointer)
                    .SetValues(clsDatabase.DBValueToInteger(readPoints.Item("DiagrammID"), 0), _
                               clsDatabase.DBValueToInteger(readPoints.Item("Nr"), 0), _
                               clsDatabase.DBValueToSingle(readPoints.Item("V_Wind"), 0), _
                               clsDatabase.DBValueToSingle(readPoints.Item("Phi_Wind"), 0), _
                               clsDatabase.DBValueToSingle(readPoints.Item("V_Schiff"), 0))
                End With

                pointer += 1
            Loop

            If pointer > 0 Then
                dbNeu.InsertRows(strPolartabelle, rowsPolar)
            End If

            readPoints.Close()
        Catch ex As Exception
            ' Errors are reported, not rethrown, so btnSave_Click still finishes with OK and keeps
            ' whatever rows were already inserted.
            AppError.Message(ex, True)
        Finally
            ' Both connections are closed whether the copy succeeded or failed.
            dbNeu.CloseConnection()
            dbAlt.CloseConnection()
        End Try
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Keeps Save disabled for an empty name, so the bare file name "Log_.mdb" cannot be
        ' created.
        btnSave.Enabled = txtName.Text.Length > 0
    End Sub

    Public Sub New()
        InitializeComponent()
        btnSave.Enabled = False
        txtName.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' In a modal dialog, setting DialogResult closes the form and leaves strLogbuchNeu empty.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
