Imports TeamKernel
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.Config

Partial Public Class frmBetriebsEinstellungen
    Inherits BelneNix.Form_DK

    'Parent

    Private Sub btnMenu_BeforCheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean) Handles btnMenu_1.BeforCheckedChange, btnMenu_2.BeforCheckedChange, btnMenu_3.BeforCheckedChange
        ' intAktiv stays 0 unless a button is being checked, so a request to uncheck the active
        ' button is cancelled below and one of the three menu pages always stays selected.
        Dim intAktiv As Integer = 0

        If blnCheckedNew = True Then
            If sender Is btnMenu_1 Then
                btnMenu_2.Checked = False
                btnMenu_3.Checked = False
                intAktiv = 1
            ElseIf sender Is btnMenu_2 Then
                btnMenu_1.Checked = False
                btnMenu_3.Checked = False
                intAktiv = 2
            ElseIf sender Is btnMenu_3 Then
                btnMenu_1.Checked = False
                btnMenu_2.Checked = False
                intAktiv = 3
            End If
        End If

        If intAktiv = 0 Then
            blnCancel = True
        Else
            ' The chosen page number (1 to 3) is kept in intInitMenu before the panels are
            ' switched.
            intInitMenu = intAktiv
            MenueAnpassen(intAktiv)
        End If
    End Sub

    Private Sub MenueAnpassen(ByVal intAktiv As Integer)
        ' Page 1 shows the general panels and labels, page 2 only the Navionics panel and page 3
        ' only the GRIB panel; each Visible flag is a comparison, so the other pages' controls are
        ' hidden in the same pass.
        Panel_DK3.Visible = (intAktiv = 1)
        Panel_DK2.Visible = (intAktiv = 1)
        panDistanzRinge.Visible = (intAktiv = 1)
        Panel_DK1.Visible = (intAktiv = 1)
        panRoute.Visible = (intAktiv = 1)
        Label_DK8.Visible = (intAktiv = 1)
        Label_DK2.Visible = (intAktiv = 1)
        Label_DK3.Visible = (intAktiv = 1)
        Label_DK11.Visible = (intAktiv = 1)
        Label_DK4.Visible = (intAktiv = 1)

        panNavionics.Visible = (intAktiv = 2)

        panGRIB.Visible = (intAktiv = 3)
        ' Opening the GRIB page revalidates the stored file for the current mode, so the label and
        ' error icon match the file on disk.
        If intAktiv = 3 Then
            If rbFlow.Checked Then
                CheckGRIBFile(clsDaten.GRIB_File_Flow)
            Else
                CheckGRIBFile(clsDaten.GRIB_File_Weather)
            End If
        End If

    End Sub


#Region "NAVIONICS"
    Private Sub AddRow_Navionics(ByVal intID As Integer, ByVal strText As String, ByVal blnOn As Boolean)
        With grdNavionics
            ' Each call appends one row; UserData keeps the layer index so a row can be mapped
            ' back to its layer, column 0 holds the on/off flag and column 1 the name.
            .Rows.Count += 1
            .Rows(.Rows.Count - 1).UserData = intID
            .Item(.Rows.Count - 1, 0) = blnOn
            .Item(.Rows.Count - 1, 1) = strText
        End With
    End Sub
    Private Sub FillGrid_Navionics()
        Dim blnOn As Boolean
        Dim intLayer As Integer
        Dim strText As String
        Dim dblDepth As Double

        chkNav_Kartenumrisse.Checked = oEngine.Navionics.chartBounderies
        chkNav_Lichtsektoren.Checked = oEngine.Navionics.lightSectors
        With oEngine.Navionics
            ' The depth is read from dblDepth after this call and converted to Decimal for the
            ' numeric control.
            .getDepthParam(chkNav_Tiefenlinien.Checked, chkNav_Tiefenbereiche.Checked, chkNav_TiefenbereicheAuto.Checked, dblDepth)
        End With
        nudNav_Tiefenwert.Value = CDec(dblDepth)

        'Grid
        With grdNavionics
            .AllowEditing = True
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            ' With no fixed rows or columns, row index equals layer index, since rows are added in
            ' layer order starting from 0.
            .Rows.Fixed = 0
            .Rows.Count = 0
            .Cols.Count = 2
            .Cols.Fixed = 0
            ' A Boolean column makes the grid show column 0 as checkboxes.
            .Cols(0).DataType = GetType(Boolean)

            For intLayer = 0 To ChartEngine.NavionicsCharts.Layers - 1
                blnOn = oEngine.Navionics.LayerVisible(intLayer)
                strText = ChartEngine.NavionicsCharts.LayerName(intLayer)
                AddRow_Navionics(intLayer, strText, blnOn)
            Next
            .AutoSizeCols()

        End With


    End Sub
    Private Sub chkAlarmzonen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlarmzonen.CheckedChanged
        ' blnLoad is True while the form is being filled, so setting controls from stored values
        ' does not write them back into clsDaten.
        If blnLoad = True Then
            Return
        End If
        clsDaten.Alarmzonen = chkAlarmzonen.Checked
    End Sub
    Private Sub chkTextmarkierungen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTextmarkierungen.CheckedChanged
        If blnLoad = True Then
            Return
        End If
        clsDaten.Textmarkierungen = chkTextmarkierungen.Checked
    End Sub
    Private Sub grdNavionics_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdNavionics.BeforeEdit
        ' Only the on/off column can be edited; edits to the layer-name column are cancelled.
        If e.Col <> 0 Then   'Nur Col0 = Active ist les und editierbar 
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "GRIB"
    Private Sub chkGRIB_WaveMax_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGRIB_WaveMax.CheckedChanged
        If blnLoad = True Then
            Return
        End If
        clsDaten.GRIB_ShowWaveMax = chkGRIB_WaveMax.Checked
    End Sub

    Private Sub chkGRIB_Weather_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGRIB_Weather.CheckedChanged
        If blnLoad = True Then
            Return
        End If
        clsDaten.GRIB_ShowWeather = chkGRIB_Weather.Checked
    End Sub

    Private Sub chkGRIB_Wind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGRIB_Wind.CheckedChanged
        If blnLoad = True Then
            Return
        End If
        clsDaten.GRIB_ShowWind = chkGRIB_Wind.Checked
    End Sub

    Private Sub chkGRIB_WindMax_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGRIB_WindMax.CheckedChanged
        If blnLoad = True Then
            Return
        End If
        clsDaten.GRIB_ShowWindMax = chkGRIB_WindMax.Checked
    End Sub

    Private Sub btnFileSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileSelect.Click
        If rbFlow.Checked Then
            SelectGRIBFile(clsDaten.GRIB_File_Flow)
        Else
            SelectGRIBFile(clsDaten.GRIB_File_Weather)
        End If
    End Sub
    Private Sub SelectGRIBFile(ByRef strFile As String)
        Dim strFilter As String
        Dim strFilename As String
        With OpenFileDialog
            ' The dialog starts at the stored file only when CheckGRIBFile finds it on disk;
            ' otherwise the name is empty.
            If CheckGRIBFile(strFile) Then
                strFilename = strFile
            Else
                strFilename = ""
            End If
            .FileName = strFilename
            ' Flow data uses the extension sgrv and weather data grv.
            If rbFlow.Checked = True Then
                strFilter = "sgrv"
            Else
                strFilter = "grv"
            End If
            ' Filter 1 is the GRIB type and filter 2 all files. Example: in weather mode a stored
            ' "a.grv" selects filter 1 and a stored "a.dat" selects filter 2.
            .Filter = My.Resources.GRIB_Dateien & " (*." & strFilter & ")|*." & strFilter & "|" & My.Resources.Alle_Dateien & " (*.*)|*.*"

            If IO.File.Exists(strFile) Then
                Dim oFI As New IO.FileInfo(strFile)
                If oFI.Extension = "." & strFilter Then
                    .FilterIndex = 1
                Else
                    .FilterIndex = 2
                End If
            Else
                .FilterIndex = 1
            End If

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen file is checked again before use; a missing file ends the method with
                ' no import and no save.
                If CheckGRIBFile(.FileName) Then
                    Dim oFI As New IO.FileInfo(.FileName)
                    ' The decrypted copy is written to the VistaRoot folder under the original
                    ' name plus "_x".
                    Dim strOutput As String = VistaCore.Path.VistaRoot & "\" & oFI.Name & "_x"
                    ' Start Entschlüsselung
                    Dim oCodeD As New TeamKernel.cDESCoding("<DES_KEY>", "<DES_IV>")
                    Dim blnSuccess As Boolean = oCodeD.DecryptFile(.FileName, strOutput)
                    ' If decryption fails, the method returns before the form is locked, so
                    ' nothing needs to be restored.
                    If blnSuccess = False Then Return

                    ' The form is locked and the weather display switched off before reading
                    ' starts.
                    GRIBImport(True)
                    clsYNP4.Wetterdarstellung = False

                    ' Import progress reaches the form through the Start_SaveDB and SaveDB_Record
                    ' handlers below.
                    Dim enErr As clsGRIB.enumGBRIB_Import_Result = oGRIB.Read(strOutput, rbFlow.Checked)
                    Select Case enErr
                        ' A cancelled import only restores the cursor; the stored file name is
                        ' left as it was.
                        Case clsGRIB.enumGBRIB_Import_Result.enCancel
                            Me.Cursor = Windows.Forms.Cursors.Default
                        Case clsGRIB.enumGBRIB_Import_Result.enOK
                            ' Only a successful import stores the new name, in the setting that
                            ' matches the flow/weather mode.
                            strFile = .FileName
                            blnGribRefresh = True
                            If rbFlow.Checked Then
                                clsDaten.GRIB_File_Flow = strFile
                            Else
                                clsDaten.GRIB_File_Weather = strFile
                            End If
                        Case clsGRIB.enumGBRIB_Import_Result.enFileError
                            ' On a file error the previous name is restored, which is empty when
                            ' the previous file was not valid.
                            strFile = strFilename
                            lblGRIBFile.Text = strFilename
                            CheckGRIBFile(strFile)
                        Case Else
                            ' Any other result clears the file name but still flags
                            ' blnGribRefresh.
                            strFile = ""
                            lblGRIBFile.Text = ""
                            CheckGRIBFile(strFile)
                            blnGribRefresh = True
                    End Select

                    Try
                        ' The temporary decrypted copy is removed after every import outcome.
                        IO.File.Delete(strOutput)
                    Catch ex As Exception
                    End Try

                    Me.Cursor = Windows.Forms.Cursors.Default
                    ' Settings are saved and the form unlocked after every outcome, including a
                    ' cancel.
                    clsDaten.Save()
                    GRIBImport(False)
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Locks or unlocks the form around an import: navigation, save and close buttons are disabled
    ''' while the import panel is shown.
    ''' </summary>
    Private Sub GRIBImport(ByVal blnAktiv As Boolean)
        If blnAktiv = True Then Me.Cursor = Windows.Forms.Cursors.WaitCursor
        progGriBImport.Value = 0

        panGRIBImport.Visible = blnAktiv
        btnCancel.Enabled = Not blnAktiv
        btnSave.Enabled = Not blnAktiv
        btnMenu_1.Enabled = Not blnAktiv
        btnMenu_2.Enabled = Not blnAktiv
        btnMenu_3.Enabled = Not blnAktiv
        btnPolardiagramm.Enabled = Not blnAktiv
        btnFileSelect.Enabled = Not blnAktiv
        ' The cancel button stays disabled until Start_SaveDB enables it.
        btnGRIBImport_Cancel.Enabled = False

        ' Refresh and DoEvents let the panel paint before the long-running read blocks the UI
        ' thread.
        Me.Refresh()
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Returns True only for a non-empty name of an existing file; an empty name returns the
    ''' default False and leaves the label blank, while a missing file is still shown with an error
    ''' icon.
    ''' </summary>
    Private Function CheckGRIBFile(ByVal strFile As String) As Boolean
        lblGRIBFile.Text = ""

        If (strFile) <> "" Then
            CheckGRIBFile = True

            If IO.File.Exists(strFile) = False Then
                ErrorProvider.SetError(lblGRIBFile, My.Resources.Datei_nicht_vorh)
                ErrorProvider.SetIconAlignment(lblGRIBFile, ErrorIconAlignment.MiddleLeft)
                CheckGRIBFile = False
            Else
                ErrorProvider.SetError(lblGRIBFile, "")
            End If
            lblGRIBFile.Text = strFile
        End If

    End Function

    Private Sub oGRIB_SaveDB_Record(ByVal intRecord As Integer) Handles oGRIB.SaveDB_Record
        ' DoEvents keeps the form responsive during the import, so a click on the cancel button
        ' can be handled.
        progGriBImport.Value = intRecord
        Application.DoEvents()
    End Sub

    Private Sub oGRIB_Start_SaveDB(ByVal intAnzahl As Integer, ByRef intTakt As Integer) Handles oGRIB.Start_SaveDB
        ' The progress bar range is set from the record count reported at the start of saving.
        progGriBImport.Maximum = intAnzahl
        intTakt = 1

        btnGRIBImport_Cancel.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnGRIBImport_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGRIBImport_Cancel.Click
        ' Only sets the cancel flag on oGRIB.
        oGRIB.CancelImport = True
    End Sub
#End Region

#Region "Strömung"
    Private Sub rbFlow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFlow.CheckedChanged
        If blnLoad = True Then
            Return
        End If
        ' The mode is saved first, then the weather parameters are adjusted and the label is
        ' revalidated against the file for the new mode.
        clsDaten.GRIB_FlowFile = rbFlow.Checked
        SetGRIB_WaetherParameter()

        If rbFlow.Checked Then
            CheckGRIBFile(clsDaten.GRIB_File_Flow)
        Else
            CheckGRIBFile(clsDaten.GRIB_File_Weather)
        End If
    End Sub

#End Region

    Private Sub btnPolardiagramm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPolardiagramm.Click
        oLog.FormPolardiagramm("")
    End Sub


    Private Sub chkAutopilot_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutopilot.CheckedChanged
        ' The autopilot is active only when both the checkbox and the GPS_Autopilot setting are
        ' True.
        clsKurspilot.AutopilotAktiv = chkAutopilot.Checked And clsDaten.GPS_Autopilot
    End Sub

    Private Sub btnMenu_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_3.Click

    End Sub
End Class
