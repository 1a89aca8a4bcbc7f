' Lets the user choose a logbook database (Log_*.mdb) from the logbook root folder, edit the
' general yacht data in its Allgemein table, and confirm that choice. OnLoad builds the media grid
' and then fills the file list. Each change of selection reloads the text fields, the motor/sail
' choice and the grid checks from the selected file. OK stores the chosen file name in the
' configuration, assigns it to VistaCore.Databases.LogbuchDB, saves the configuration and then
' writes the yacht data through VistaCore.Databases.dbLogbuch.
Imports TeamKernel

Public Class frmService

    ''' <summary>
    ''' Logbook object supplied by the caller. OK clears its Speichern flag when a different file is
    ''' chosen, and the sail parameter button opens its polar diagram.
    ''' </summary>
    Private oLog As clsLogBuch

    Public Sub New(ByVal oLogInit As clsLogBuch)
        InitializeComponent()

        oLog = oLogInit
    End Sub

    ''' <summary>
    ''' Lists file names only, without their path. The entry equal to the configured LogbuchDB is
    ''' preselected; if none matches, nothing is selected and the fields keep their current
    ''' contents.
    ''' </summary>
    Private Sub FillListLogbuecher()
        Dim arrLogbuch() As String
        Dim oFI As IO.FileInfo
        Dim intI As Integer, intDefault As Integer

        arrLogbuch = IO.Directory.GetFiles(VistaCore.Path.LogbuchRoot, "Log_*.mdb")
        intDefault = -1

        With listLogbuecher
            .Items.Clear()
            If arrLogbuch IsNot Nothing Then
                For intI = 0 To arrLogbuch.GetUpperBound(0)
                    oFI = New IO.FileInfo(arrLogbuch(intI))
                    .Items.Add(oFI.Name)
                    ' Items are added in the same order as the files array, so intI is also the
                    ' list index; for example, a match on the third file gives index 2.
                    If oFI.Name = Config.clsDaten.LogbuchDB Then intDefault = intI
                Next
            End If
            ' OK is enabled whenever at least one database file is found.
            btnOK.Enabled = (.Items.Count > 0)
            ' Selecting an item raises SelectedIndexChanged, which loads that file's yacht data
            ' through FillYachtdaten.
            If intDefault >= 0 Then .SelectedIndex = intDefault
        End With
    End Sub

    Private Sub btnNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNeu.Click
        Dim frmL As New frmLogbuchNeu

        ' The list is rebuilt so that the newly created file appears, and then it is selected by
        ' name so that its data is loaded.
        If frmL.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FillListLogbuecher()
            listLogbuecher.SelectedItem = frmL.strLogbuchNeu
        End If

        frmL.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a fixed 7-row grid in which column 0 holds the medium captions and column 1 holds
    ''' checkboxes. Because Rows.Fixed is 0, row i maps to database field Medium_(i+1); for example,
    ''' Gas in row 2 maps to Medium_3. Reordering the rows would change which field each medium
    ''' uses.
    ''' </summary>
    Private Sub InitGrid()
        With grdYachtdaten
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel

            .Rows.Fixed = 0

            .Cols.Fixed = 1
            .Cols.Count = 2

            .Rows.Count = 7
            .Rows(0).Caption = My.Resources.Resources.Wasser
            .Rows(1).Caption = My.Resources.Resources.Diesel
            .Rows(2).Caption = My.Resources.Resources.Gas
            .Rows(3).Caption = My.Resources.Resources.Benzin
            .Rows(4).Caption = My.Resources.Resources.Spiritus
            .Rows(5).Caption = My.Resources.Resources.Petroleum
            .Rows(6).Caption = My.Resources.Resources.Zweitaktoel

            ' "Medium" is the field name prefix used both when reading and when saving the checks.
            .Cols(1).UserData = "Medium"
            .Cols(1).DataType = GetType(Boolean)
            .SetEditCol(1)
            .AllowEditing = True
            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None

            .ExtendLastCol = True
            .AutoSizeCols()
        End With
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' The grid must exist before the list is filled, because filling can select a file and
        ' write checks into the grid.
        InitGrid()
        FillListLogbuecher()
        ' CheckedChanged fires only on a change, so the button state is synchronised once here.
        btnSegelparam.Enabled = rbSegel.Checked
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no file selected, OK does nothing and the dialog stays open.
        If listLogbuecher.SelectedIndex < 0 Then Exit Sub
        If CType(listLogbuecher.Items(listLogbuecher.SelectedIndex), String) <> Config.clsDaten.LogbuchDB Then
            oLog.Speichern = False
        End If

        Config.clsDaten.LogbuchDB = CType(listLogbuecher.Items(listLogbuecher.SelectedIndex), String)
        VistaCore.Databases.LogbuchDB = Config.clsDaten.LogbuchDB
        Config.clsDaten.SchiffMotorYacht = rbMotor.Checked
        Config.clsDaten.Save()
        ' SaveYachtDaten reports its own errors and does not rethrow them, so the dialog still
        ' closes with OK after a failed save.
        SaveYachtDaten()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds one Allgemein record from six named fields plus Medium_1 to Medium_7. The record is
    ''' updated if a row exists and inserted otherwise. An UpdateRow result of zero or less, or a
    ''' False from InsertRow, is raised as an error.
    ''' </summary>
    Private Sub SaveYachtDaten()
        Dim oDb As clsDatabase
        Dim dr As OleDb.OleDbDataReader
        Dim oRow As clsDatabase.clsRow
        Dim i As Integer

        Enable(False)

        oDb = VistaCore.Databases.dbLogbuch
        oDb.OpenConnection()

        Try
            oRow = New clsDatabase.clsRow
            dr = oDb.GetOleDatareader("SELECT * FROM Allgemein", "", Nothing, "", Nothing)
            oRow.SetFields("Name", "Yachtdaten", "Versicherung", "Eigner", "Motor", "nurMotor")
            oRow.SetValues(txtName.Text, txtYachtdaten.Text, txtVericherung.Text, txtEigner.Text, txtAusruestung.Text, _
                           rbMotor.Checked)
            oRow.SetTypes(clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, _
                    clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enBoolean)

            With grdYachtdaten
                For i = .Rows.Fixed To .Rows.Count - 1
                    ' Field name example: grid row 3 becomes "Medium_4", and its value is the
                    ' checkbox state converted to Boolean.
                    oRow.Add(.Cols(1).UserData.ToString() & "_" & CType(i - .Rows.Fixed + 1, String), BelneNix.DKTools.GridCellChecked2Boolean(.GetCellCheck(i, 1)), clsDatabase.clsRow.enumTyp.enBoolean)
                Next
            End With

            ' The reader serves only to test whether a record already exists.
            If dr.Read Then
                If oDb.UpdateRow("Allgemein", "", oRow, "") <= 0 Then
                    'Error
                    Throw New ApplicationException("Der Datensatz in Allgemein konnte nicht geändert werden.")
                End If
            Else
                If Not oDb.InsertRow("Allgemein", oRow, "") Then
                    Throw New ApplicationException("Der Datensatz in Allgemein konnte nicht angelegt werden.")
                End If
            End If

        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
            ' Runs on success and on error, so the connection is closed and the form is re-enabled
            ' in both cases.
            oDb.CloseConnection()
            Enable(True)
        End Try


    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' False suspends layout and shows the wait cursor; True undoes both. Callers pair them, with
    ''' True in a Finally block, so that layout is always resumed.
    ''' </summary>
    Private Sub Enable(ByVal blnVal As Boolean)
        If blnVal Then
            Me.Cursor = Cursors.Default
            Me.Enabled = blnVal
            Me.ResumeLayout()
        Else
            Me.SuspendLayout()
            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = blnVal
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected file through clsLogBuch.GetLogbuchDB rather than the configured database,
    ''' so browsing the list changes no configuration until OK is pressed.
    ''' </summary>
    Private Sub FillYachtdaten()
        Dim oDb As clsDatabase, dr As OleDb.OleDbDataReader
        Dim strDB As String, i As Integer

        If listLogbuecher.SelectedIndex < 0 Then Exit Sub
        strDB = CType(listLogbuecher.Items(listLogbuecher.SelectedIndex), String)
        If strDB = "" Or strDB Is Nothing Then Exit Sub

        Enable(False)

        oDb = clsLogBuch.GetLogbuchDB(strDB)
        oDb.OpenConnection()

        Try
            dr = oDb.GetOleDatareader("SELECT * FROM Allgemein", "", Nothing, "", Nothing)

            If dr.Read Then
                txtName.Text = clsDatabase.DBValueToText(dr("Name"), "", "", False)
                txtVericherung.Text = clsDatabase.DBValueToText(dr("Versicherung"), "", "", False)
                txtYachtdaten.Text = clsDatabase.DBValueToText(dr("Yachtdaten"), "", "", False)
                txtEigner.Text = clsDatabase.DBValueToText(dr("Eigner"), "", "", False)
                txtAusruestung.Text = clsDatabase.DBValueToText(dr("Motor"), "", "", False)
                ' CType throws if nurMotor holds DBNull; the Catch below then reports the error.
                If CType(dr("nurMotor"), Boolean) Then
                    rbMotor.Checked = True
                Else
                    rbSegel.Checked = True
                End If

                With grdYachtdaten
                    ' Clears only the content of non-fixed cells, so the captions in column 0
                    ' remain.
                    .Clear(C1.Win.C1FlexGrid.ClearFlags.Content, .Rows.Fixed, .Cols.Fixed, .Rows.Count - 1, .Cols.Count - 1)
                    If dr Is Nothing Then Exit Sub
                    For i = .Rows.Fixed To .Rows.Count - 1
                        ' Reads Medium_1 to Medium_7 in row order, mirroring the names written by
                        ' SaveYachtDaten.
                        .SetCellCheck(i, 1, BelneNix.DKTools.Boolean2GridCellChecked(CType(dr(.Cols(1).UserData.ToString() & "_" & CType(i - .Rows.Fixed + 1, String)), Boolean)))
                    Next
                    .AutoSizeCols()
                End With

            Else
                ' The file has no record yet, so the defaults are a sailing yacht with every
                ' medium checked.
                rbSegel.Checked = True

                With grdYachtdaten
                    .Clear(C1.Win.C1FlexGrid.ClearFlags.Content, .Rows.Fixed, .Cols.Fixed, .Rows.Count - 1, .Cols.Count - 1)
                    For i = .Rows.Fixed To .Rows.Count - 1
                        .SetCellCheck(i, 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
                    Next
                    .AutoSizeCols()
                End With
            End If

        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
            oDb.CloseConnection()
            Enable(True)
        End Try
    End Sub

    Private Sub listLogbuecher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listLogbuecher.SelectedIndexChanged
        FillYachtdaten()
    End Sub

    Private Sub rbSegel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSegel.CheckedChanged
        ' Sail parameters are only offered while the sailing option is selected.
        btnSegelparam.Enabled = rbSegel.Checked
    End Sub

    Private Sub btnSegelparam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSegelparam.Click
        Dim strDB As String

        If listLogbuecher.SelectedIndex < 0 Then Exit Sub
        strDB = CType(listLogbuecher.Items(listLogbuecher.SelectedIndex), String)
        If strDB = "" Or strDB Is Nothing Then Exit Sub

        ' Uses the file selected in the list, which may differ from the configured one until OK is
        ' pressed.
        oLog.FormPolardiagramm(strDB)
    End Sub
End Class
