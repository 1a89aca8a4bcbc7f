''' <summary>
''' Lists detail plans from the detail-plan database in a grid and lets the user view the selected
''' plan's map, photos, info text and position, then hand that position back to the caller. Each
''' constructor sets the sort choice and whether a position is known, then calls Init, which builds
''' the 14-column grid and fills it through FillGrid. Only columns 0 and 1 are shown; columns 2 to
''' 13 carry file names, texts, signed degrees and a check flag that grd_RowColChange reads to
''' rebuild the buttons, picture, text panel and coordinate labels. The blnInit flag blocks the grid
''' and radio handlers while rows are being rebuilt. btnZurKarte_Click copies the row's signed
''' degrees into sngLgRet and sngBgRet and closes the dialog with OK.
''' </summary>
Public Class frmDetPlan

    ''' <summary>
    ''' Passed to the query as "Meine Länge" and "Meine Breite"; they stay 0 when the parameterless
    ''' constructor is used, but the query still receives them.
    ''' </summary>
    Dim sngLg As Single
    Dim sngBg As Single
    ''' <summary>
    ''' True only for the constructor that takes a position; it decides whether distance column 0 is
    ''' shown.
    ''' </summary>
    Dim blnPosValid As Boolean = False

    ''' <summary>
    ''' Starts True so that radio-button changes made in the constructors, before Init runs, do not
    ''' trigger FillGrid a second time.
    ''' </summary>
    Dim blnInit As Boolean = True

    Dim oTGF As New elvelix.vistanaut.ChartEngine.cTGFLoader

    ''' <summary>
    ''' Set only by btnZurKarte_Click, just before DialogResult becomes OK; otherwise they keep
    ''' their default of 0.
    ''' </summary>
    Public sngLgRet As Single
    Public sngBgRet As Single


    Public Sub New(ByVal sngLgInit As Single, ByVal sngBgInit As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Me.sngLg = sngLgInit
        Me.sngBg = sngBgInit
        Me.blnPosValid = True

        ' Must be set before Init so that FillGrid reads from DetailEntf; any rbSortAlph change
        ' event this causes returns early because blnInit is still True.
        rbSortEntf.Checked = True

        Init()

    End Sub


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Me.blnPosValid = False

        rbSortAlph.Checked = True
        ' Without a known position a distance order means nothing, so only the alphabetical query
        ' is offered.
        Me.rbSortEntf.Enabled = False

        Init()

    End Sub



    ''' <summary>
    ''' Called once from each constructor, after the sort radio buttons have been set.
    ''' </summary>
    Private Sub Init()
        InitGrid()
        FillGrid()

        blnInit = False
        ' Rows.Fixed is 0, so this branch means the query returned no records; every control is
        ' disabled and the coordinates show dashes.
        If grd.Rows.Count <= grd.Rows.Fixed Then
            btnFoto1.Visible = False
            btnFoto2.Visible = False
            btnFoto3.Visible = False
            btnFotoText.Visible = False
            btnShow.Enabled = False
            btnZurKarte.Enabled = False
            panInfoText.Visible = False
            panInfo.Visible = False
            lblKeineDaten.Visible = False
            rbSortAlph.Enabled = False
            rbSortEntf.Enabled = False
            btnSonderzeichen.Enabled = False

            lblLaengeDir.Text = "-"
            lblBreiteDir.Text = "-"
            lblLaenge.Text = "- - - - - - - - - - -"
            lblBreite.Text = "- - - - - - - - - - -"
        Else
            ' FillGrid has already cleared blnInit, so a row change here reaches grd_RowColChange
            ' and fills the panels for the first record.
            grd.Row = grd.Rows.Fixed
        End If
    End Sub

    Private Sub InitGrid()
        With grd
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel
            ' With no fixed rows or columns, grid row n holds the n-th record read, and a grd.Row
            ' below 0 means nothing is selected.
            .Rows.Fixed = 0
            .Cols.Fixed = 0
            .Cols.Count = 14
            .Rows.Count = .Rows.Fixed

            ' Columns 2 to 13 are hidden data slots: 2 plan file, 3 background image, 4 to 6
            ' photos, 7 photo text, 8 info, 9 and 11 direction letters, 10 and 12 signed degrees,
            ' 13 display flag.
            For i As Integer = 2 To .Cols.Count - 1 Step 1
                .Cols(i).Visible = False
            Next

            .Cols(13).DataType = GetType(Boolean)

            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None

            .ExtendLastCol = True

            .AutoSizeCols()
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds every row from the chosen query view and tries to keep the user's current selection
    ''' by its name in column 1. The connection is closed and blnInit is reset in Finally, including
    ''' on the early exit when no reader is returned.
    ''' </summary>
    Private Sub FillGrid()

        With elvelix.vistanaut.VistaCore.Databases.dbDetailPlan

            .OpenConnection()

            Try

                Cursor = Cursors.WaitCursor

                Dim strSQLExp As String = ""
                Dim intRowExp As Integer
                Dim strBezeichnung As String = ""
                Dim nSelRowKeep As Integer
                Dim rd As System.Data.OleDb.OleDbDataReader
                Dim intVorzeichen As Integer
                Dim sngGrad As Single

                'Aktuell gesetzte Marktiefe sichern
                If grd.Row >= grd.Rows.Fixed And grd.Row >= 0 Then
                    strBezeichnung = grd(grd.Row, 1).ToString
                End If

                If rbSortAlph.Checked Then
                    strSQLExp = "SELECT * FROM DetailAlph"
                Else
                    strSQLExp = "SELECT * FROM DetailEntf"
                End If

                grd.Cols(0).Visible = blnPosValid

                ' Changing Rows.Count below fires RowColChange; the flag keeps grd_RowColChange
                ' from reading half-filled rows.
                blnInit = True

                rd = .GetOleDatareader(strSQLExp, "Meine Länge", sngLg, "Meine Breite", sngBg)

                With grd
                    .Rows.Count = .Rows.Fixed

                    ' Leaves the grid empty; Finally still closes the connection, and
                    ' grd_RowColChange is not called.
                    If rd Is Nothing Then Exit Sub

                    intRowExp = .Rows.Fixed

                    Do While rd.Read

                        .Rows.Count = intRowExp + 1

                        ' Distance is formatted with two decimals and the unit suffix, for example
                        ' 3.456 becomes "3.46" followed by the suffix.
                        .Item(intRowExp, 0) = TeamKernel.clsDatabase.DBValueToText(rd.Item("Entfernung"), " " & BelneNix.DKText.sm, "0.00", False)
                        .Item(intRowExp, 1) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailBezeichnung"), "", "", False)
                        .Item(intRowExp, 2) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailKarteName"), "", "", False)
                        .Item(intRowExp, 3) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailHintergrundBild"), "", "", False)
                        .Item(intRowExp, 4) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailFoto1"), "", "", False)
                        .Item(intRowExp, 5) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailFoto2"), "", "", False)
                        .Item(intRowExp, 6) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailFoto3"), "", "", False)
                        .Item(intRowExp, 7) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailFotoText"), "", "", False)
                        .Item(intRowExp, 8) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailInfo"), "", "", False)

                        '-----Zerlegung für Breite in Dir, Grad und Min--------------------
                        .Item(intRowExp, 9) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailBreiteDir"), "", "", False)
                        ' A null degree value comes back as 1000, which serves as a marker: only
                        ' values below 1000 are stored, so column 10 stays empty and the row later
                        ' gets no map button.
                        sngGrad = TeamKernel.clsDatabase.DBValueToSingle(rd.Item("DetailBreiteGrad"), 1000)
                        intVorzeichen = 1

                        ' Southern latitudes are stored negative; for example "S" with 12.5 gives
                        ' -12.5 in column 10. The match is exact, so a lowercase "s" stays
                        ' positive.
                        If .Item(intRowExp, 9).ToString = "S" Then
                            intVorzeichen = -1
                        End If

                        If sngGrad < 1000 Then
                            .Item(intRowExp, 10) = intVorzeichen * sngGrad
                        End If

                        '-----Zerlegung für Länge in Dir, Grad und Min--------------------
                        .Item(intRowExp, 11) = TeamKernel.clsDatabase.DBValueToText(rd.Item("DetailLaengeDir"), "", "", False)
                        intVorzeichen = 1

                        ' Western longitudes are likewise stored negative in column 12.
                        If .Item(intRowExp, 11).ToString = "W" Then
                            intVorzeichen = -1
                        End If

                        sngGrad = TeamKernel.clsDatabase.DBValueToSingle(rd.Item("DetailLaengeGrad"), 1000)

                        If sngGrad < 1000 Then
                            .Item(intRowExp, 12) = intVorzeichen * sngGrad
                        End If

                        .SetCellCheck(intRowExp, 13, BelneNix.DKTools.Boolean2GridCellChecked(CBool(rd.Item("DetailPositionAnzeigen"))))

                        intRowExp += 1
                    Loop

                    .AutoSizeCols()

                    If .Rows.Count > .Rows.Fixed Then

                        If Not strBezeichnung = "" Then
                            ' Searches column 1 from row 0 for a full, case-insensitive match of
                            ' the saved name; if the name is gone, the first row is selected
                            ' instead.
                            nSelRowKeep = .FindRow(strBezeichnung, 0, 1, False, True, False)
                            If nSelRowKeep >= .Rows.Fixed Then
                                .Row = nSelRowKeep
                            Else
                                .Row = .Rows.Fixed
                            End If
                        Else
                            .Row = .Rows.Fixed
                        End If

                    End If
                End With

                blnInit = False
                ' Called directly because reselecting the same row index may not raise
                ' RowColChange, yet the row's contents may have changed after the re-query.
                grd_RowColChange(grd, Nothing)

            Catch ex As Exception
                TeamKernel.AppError.Message(ex, True)
            Finally
                .CloseConnection()
                ' Repeated here because an exception before the line above would otherwise leave
                ' every handler blocked.
                blnInit = False
                Cursor = Cursors.Default
            End Try


        End With 'dbDetailPlan


    End Sub

    ''' <summary>
    ''' The only sort handler: switching either radio button changes rbSortAlph, so one handler
    ''' covers both directions.
    ''' </summary>
    Private Sub rbSortAlph_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSortAlph.CheckedChanged

        If Me.blnInit Then Exit Sub

        Call FillGrid()

    End Sub

    Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick

        If Me.blnInit Then Exit Sub

        ' Double-click opens the plan the same way as btnShow.
        If grd.Row < grd.Rows.Fixed Then Exit Sub

        btnShow_Click(Nothing, Nothing)

    End Sub



    ''' <summary>
    ''' Rebuilds all detail controls from the hidden cells of the current row; it is skipped while
    ''' blnInit is set.
    ''' </summary>
    Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.RowColChange

        If Me.blnInit Then Exit Sub

        With Me.grd

            If .Row < .Rows.Fixed Then
                btnFoto1.Visible = False
                btnFoto2.Visible = False
                btnFoto3.Visible = False
                btnFotoText.Visible = False
                btnShow.Enabled = False
                btnZurKarte.Enabled = False
            Else

                Dim intRow As Integer = .Row
                ' Buttons are placed from right to left with 2-pixel gaps. Example: panel width
                ' 300 and button width 80 put btnFoto3 at 218; if Foto2 is empty, btnFoto1 takes
                ' position 136 next to it.
                Dim intLeft As Integer = Me.panButtons.Width - btnFoto3.Width - 2
                Dim imgInfo As Image
                Dim strBreite As String
                Dim strLaenge As String

                'Buttons anpassen
                ButtonAnpassen(btnFoto3, Not .Item(intRow, 6).ToString.Length = 0, intLeft)
                ButtonAnpassen(btnFoto2, Not .Item(intRow, 5).ToString.Length = 0, intLeft)
                ButtonAnpassen(btnFoto1, Not .Item(intRow, 4).ToString.Length = 0, intLeft)
                ButtonAnpassen(btnFotoText, Not .Item(intRow, 7).ToString.Length = 0, intLeft)
                btnShow.Enabled = Not .Item(intRow, 2).ToString.Length = 0
                btnZurKarte.Enabled = True

                If Not .Item(intRow, 3).ToString.Length = 0 Then
                    ' Background images come from the detail-plan folder and use the engine's
                    ' night-mode flag; on a load failure a message is shown and the panel stays
                    ' visible without an image.
                    imgInfo = oTGF.LoadFromFile(elvelix.vistanaut.VistaCore.Path.Detailplaene & "\" & .Item(intRow, 3).ToString, 0, 255, 0, ChartEngine.cEngine.isNachsichtmodus)
                    If imgInfo Is Nothing Then
                        BelneNix.Msg_DK.Message(My.Resources.TGFLadenFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    End If
                    pbInfos.Image = imgInfo
                    panInfo.Visible = True
                Else
                    panInfo.Visible = False
                End If

                If Not .Item(intRow, 8).ToString.Length = 0 Then
                    txtInfo.Text = .Item(intRow, 8).ToString
                    panInfoText.Visible = True
                Else
                    panInfoText.Visible = False
                End If

                ' The "no data" label shows only when the row has neither a background image nor
                ' info text.
                If Not .Item(intRow, 3).ToString.Length = 0 Or Not .Item(intRow, 8).ToString.Length = 0 Then
                    lblKeineDaten.Visible = False
                Else
                    lblKeineDaten.Visible = True
                End If

                ' Both present: the text panel gets a fixed 160-pixel height and the image panel
                ' fills the space below it down to the grid's bottom edge.
                If Not .Item(intRow, 3).ToString.Length = 0 And Not .Item(intRow, 8).ToString.Length = 0 Then

                    panInfoText.Height = 160
                    panInfoText.Top = grd.Top - txtInfo.Top
                    panInfo.Top = panInfoText.Top + panInfoText.Height + 5
                    panInfo.Height = grd.Top + grd.Height - panInfo.Top

                ElseIf Not .Item(intRow, 3).ToString.Length = 0 Then
                    panInfo.Top = grd.Top
                    panInfo.Height = grd.Top + grd.Height - panInfo.Top
                ElseIf Not .Item(intRow, 8).ToString.Length = 0 Then

                    ' With text only, the text panel gets the taller 260-pixel height.
                    panInfoText.Height = 260
                    panInfoText.Top = grd.Top - txtInfo.Top

                End If

                ' A row without both degree values shows dashes, as btnZurKarte_Click refuses it.
                If BelneNix.DKTools.GridCellChecked2Boolean(.GetCellCheck(intRow, 13)) And Convert.ToString(.Item(intRow, 12)) <> "" And Convert.ToString(.Item(intRow, 10)) <> "" Then

                    '-----Zusammensetzung für Länge in Dir, Grad und Min--------------------
                    strLaenge = TeamKernel.TeamTools.DoubleToNMEALaenge(CDbl(.Item(intRow, 12).ToString))
                    ' The sign carried in columns 10 and 12 becomes the direction letter again
                    ' through these conversions.
                    strBreite = TeamKernel.TeamTools.DoubleToNMEABreite(CDbl(.Item(intRow, 10).ToString))

                    ' The slicing expects a longitude string of direction letter, three degree
                    ' digits and seven minute characters; latitude below uses two degree digits.
                    lblLaengeDir.Text = strLaenge.Substring(0, 1)
                    lblLaenge.Text = strLaenge.Substring(1, 3) & "°" & strLaenge.Substring(4, 7) & "'"

                    lblBreiteDir.Text = strBreite.Substring(0, 1)
                    lblBreite.Text = strBreite.Substring(1, 2) & "°" & strBreite.Substring(3, 7) & "'"
                    ' Overrides the earlier unconditional enable, so the map button depends on the
                    ' display flag and both degree values.
                    btnZurKarte.Enabled = True
                Else
                    lblLaengeDir.Text = "-"
                    lblBreiteDir.Text = "-"
                    lblLaenge.Text = "- - - - - - - - - - -"
                    lblBreite.Text = "- - - - - - - - - - -"
                    btnZurKarte.Enabled = False

                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' intLeft is passed ByRef so that consecutive calls share the next free right-hand position; a
    ''' hidden button is moved there too, but the position is not used up.
    ''' </summary>
    Private Sub ButtonAnpassen(ByVal btn As BelneNix.Button_DK, ByVal blnVisible As Boolean, ByRef intLeft As Integer)

        btn.Visible = blnVisible
        btn.Left = intLeft
        If blnVisible Then intLeft -= (btn.Width + 2)

    End Sub

    Private Sub btnFotoText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFotoText.Click

        ' Column 7 holds the text itself, not a file name.
        BelneNix.Msg_DK.Message(grd(grd.Row, 7).ToString, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)

    End Sub

    Private Sub btnFoto3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoto3.Click

        Dim imgFoto As Image
        Dim frmFotos As frmDetails

        ' Photos are loaded from the photo folder with the night-mode flag always False, unlike
        ' the plan and background images.
        imgFoto = oTGF.LoadFromFile(elvelix.vistanaut.VistaCore.Path.Photos & "\" & grd.Item(grd.Row, 6).ToString, 0, 255, 0, False)

        If imgFoto Is Nothing Then
            BelneNix.Msg_DK.Message(My.Resources.TGFLadenFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        frmFotos = New frmDetails(grd.Item(grd.Row, 1).ToString & " " & My.Resources.TitelFoto3, imgFoto)
        frmFotos.ShowDialog()
        ' The detail form is disposed once its modal dialog closes.
        frmFotos.Dispose()


    End Sub

    Private Sub btnFoto2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoto2.Click

        Dim imgFoto As Image
        Dim frmFotos As frmDetails

        imgFoto = oTGF.LoadFromFile(elvelix.vistanaut.VistaCore.Path.Photos & "\" & grd.Item(grd.Row, 5).ToString, 0, 255, 0, False)

        If imgFoto Is Nothing Then
            BelneNix.Msg_DK.Message(My.Resources.TGFLadenFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        frmFotos = New frmDetails(grd.Item(grd.Row, 1).ToString & " " & My.Resources.TitelFoto2, imgFoto)
        frmFotos.ShowDialog()
        frmFotos.Dispose()

    End Sub

    Private Sub btnFoto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoto1.Click

        Dim imgFoto As Image
        Dim frmFotos As frmDetails

        imgFoto = oTGF.LoadFromFile(elvelix.vistanaut.VistaCore.Path.Photos & "\" & grd.Item(grd.Row, 4).ToString, 0, 255, 0, False)

        If imgFoto Is Nothing Then
            BelneNix.Msg_DK.Message(My.Resources.TGFLadenFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        frmFotos = New frmDetails(grd.Item(grd.Row, 1).ToString & " " & My.Resources.TitelFoto1, imgFoto)
        frmFotos.ShowDialog()
        frmFotos.Dispose()

    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        Dim imgPlan As Image
        Dim frmFotos As frmDetails

        ' Column 2 holds the plan file, loaded with the current night-mode setting.
        imgPlan = oTGF.LoadFromFile(elvelix.vistanaut.VistaCore.Path.Detailplaene & "\" & grd.Item(grd.Row, 2).ToString, 0, 255, 0, ChartEngine.cEngine.isNachsichtmodus)

        If imgPlan Is Nothing Then
            BelneNix.Msg_DK.Message(My.Resources.TGFLadenFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        frmFotos = New frmDetails(grd.Item(grd.Row, 1).ToString & " " & My.Resources.Plan, imgPlan)
        frmFotos.ShowDialog()
        frmFotos.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the signed degrees (longitude from column 12, latitude from column 10). The
    ''' empty-cell guard repeats the one in grd_RowColChange but does not check the display flag.
    ''' </summary>
    Private Sub btnZurKarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZurKarte.Click

        If grd.Row < grd.Rows.Fixed Then Exit Sub

        If Convert.ToString(grd.Item(grd.Row, 12)) = "" Or Convert.ToString(grd.Item(grd.Row, 10)) = "" Then Exit Sub

        Me.sngLgRet = CSng(grd.Item(grd.Row, 12).ToString)
        Me.sngBgRet = CSng(grd.Item(grd.Row, 10).ToString)

        ' Setting DialogResult on a form shown modally closes it.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub txtSuche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSuche.TextChanged

        Dim intRowFound As Integer

        With grd

            If .Rows.Count <= .Rows.Fixed Then
                Exit Sub
            End If

            ' Partial, case-insensitive search in column 1 starting at row 0; if nothing matches,
            ' the current selection stays.
            intRowFound = .FindRow(txtSuche.Text, 0, 1, False, False, False)
            If intRowFound >= .Rows.Fixed Then
                .Row = intRowFound
            End If

        End With

    End Sub

    Private Sub panInfo_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panInfo.SizeChanged

        With pbInfos
            ' Centers the picture in its panel; the Double result is rounded to even, so a width
            ' of 301 with a 100-wide picture gives 100, not 101.
            .Left = (panInfo.Width - .Width) / 2
            .Top = (panInfo.Height - .Height) / 2
        End With


    End Sub

    ''' <summary>
    ''' Also handled here because loading a new image can change the picture's size while the panel
    ''' stays the same.
    ''' </summary>
    Private Sub pbInfos_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbInfos.SizeChanged

        With pbInfos
            .Left = (panInfo.Width - .Width) / 2
            .Top = (panInfo.Height - .Height) / 2
        End With

    End Sub

    Private Sub pbInfos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbInfos.Click

    End Sub

End Class
