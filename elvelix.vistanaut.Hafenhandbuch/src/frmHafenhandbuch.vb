' A harbour directory dialog. It fills a grid from a database query, shows buttons and pictograms
' for the selected harbour, and can hand that harbour's coordinates back to its caller. Both
' constructors set up the radio buttons and then call Init, which runs InitGrid and then FillGrid.
' FillGrid stores every record field in hidden grid columns, restores the previous selection and
' calls grd_RowColChange, which lays out the controls from those hidden columns. The blnInit flag
' stops event handlers from reacting while radios or grid rows are changed in code.
' btnZurKarte_Click fills sngLgRet and sngBgRet and closes the dialog with OK.
Imports elvelix.vistanaut.ChartEngine
Public Class frmHafenhandbuch
  ''' <summary>
  ''' Own position, passed as the first two query parameters. It stays 0 when the parameterless
  ''' constructor is used.
  ''' </summary>
  Private sngLg As Single
  Private sngBg As Single
  ''' <summary>
  ''' Controls whether FillGrid shows column 0, the distance column.
  ''' </summary>
  Private blnPosValid As Boolean = False
  ''' <summary>
  ''' Starts True, so the CheckedChanged events raised while the constructors set the radio buttons
  ''' return before FillGrid exists in a usable state. Init and FillGrid clear it afterwards.
  ''' </summary>
  Private blnInit As Boolean = True
  ''' <summary>
  ''' Image loader used by FormDetails for photos and harbour charts.
  ''' </summary>
  Dim oTGF As New cTGFLoader
  ''' <summary>
  ''' Results for the caller, read from columns 34 and 32. They are signed decimal degrees and are
  ''' set only when btnZurKarte_Click ends the dialog with OK.
  ''' </summary>
  Public sngLgRet As Single
  Public sngBgRet As Single

  ''' <summary>
  ''' With a known position, the list starts sorted by distance and the distance column is shown.
  ''' </summary>
  Public Sub New(ByVal sngLgInit As Single, ByVal sngBgInit As Single)

    ' Dieser Aufruf ist für den Designer.
    InitializeComponent()
    sngLg = sngLgInit
    sngBg = sngBgInit
    blnPosValid = True
    rbSortEntf.Checked = True
    rbAlle.Checked = True
    Init()
  End Sub

  ''' <summary>
  ''' Without a position, distance sorting is disabled and the list starts alphabetical.
  ''' </summary>
  Public Sub New()

    ' Dieser Aufruf ist für den Designer.
    InitializeComponent()
    blnPosValid = False
    rbSortAlph.Checked = True
    rbSortEntf.Enabled = False
    rbAlle.Checked = True
    Init()
  End Sub

  ''' <summary>
  ''' InitGrid must run before FillGrid, because FillGrid writes into the 36 columns that InitGrid
  ''' creates.
  ''' </summary>
  Private Sub Init()
    ' Grid-Konfiguration
    InitGrid()
    ' Daten suchen und anzeigen
    FillGrid()
    blnInit = False
    ' Bei keinen entsprechenden Häfen Ansteuerung etc auch verbergen
    If grd.Rows.Count <= grd.Rows.Fixed Then
      btnFoto.Visible = False
      btnAnsteuerung.Visible = False
      btnInfo.Visible = False
      btnHafenmeister.Visible = False
      btnBeschreibung.Enabled = False
      btnZurKarte.Enabled = False
      btnNotiz.Enabled = False
      rbSortAlph.Enabled = False
      rbSortEntf.Enabled = False
      btnSonderzeichen.Enabled = False
      lblLaengeDir.Text = "-"
      lblBreiteDir.Text = "-"
      lblLaenge.Text = "- - - - - - - - - - -"
      lblBreite.Text = "- - - - - - - - - - -"
    Else
      ' Setting the row to -1 first makes the next assignment a real change. RowColChange then
      ' fires again for the first row now that blnInit is False.
      grd.Row = -1
      grd.Row = grd.Rows.Fixed
      btnNotiz.Enabled = True
    End If

  End Sub

#Region "Grid"
  ''' <summary>Grid konfigurieren</summary>
  Private Sub InitGrid()
    ' Only columns 0 and 1, distance and name, are visible. Columns 2 to 35 act as a hidden store
    ' read by the button and pictogram handlers. With no fixed rows, data starts at row 0.
    With grd
      ' As the grid is only used for display
      .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
      .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
      .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
      .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
      .ForeColor = BelneNix.DKConst.ForeColorLabel
      .Rows.Fixed = 0
      .Cols.Fixed = 0
      .Cols.Count = 36
      .Rows.Count = .Rows.Fixed
      For i As Integer = 2 To .Cols.Count - 1
        .Cols(i).Visible = False
      Next
      .Cols(13).DataType = GetType(Boolean)
      .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
      .ExtendLastCol = True
      .AutoSizeCols()
    End With
  End Sub
  ''' <summary>
  ''' Abfrage der Datenbank für Daten für das Grid 
  ''' </summary>
  Private Sub FillGrid()
    ' The connection is closed in the Finally block on every path, including the early exit when
    ' no reader is returned.
    Dim oDb As TeamKernel.clsDatabase = VistaCore.Databases.dbHafenhandbuch
    oDb.OpenConnection()
    Try
      Me.Cursor = Cursors.WaitCursor

      Dim strHafenname As String = ""
      Dim strSort As String
      Dim strSql As String = ""
      ' The current harbour name is kept so the same harbour can be selected again after the
      ' refill. Row is -1 when nothing is selected, hence the second check.
      If grd.Row >= grd.Rows.Fixed And grd.Row >= 0 Then strHafenname = grd(grd.Row, 1).ToString
      ' The sort radio button decides which stored query is read; the parameters are the same for
      ' both.
      If rbSortAlph.Checked Then
        strSort = "SELECT * FROM HafenFilterAlph"
      Else
        strSort = "SELECT * FROM HafenFilterEntf"
      End If
      grd.Cols(0).Visible = blnPosValid
      ' Suppresses RowColChange while rows are removed and added. The handler is called once
      ' directly at the end.
      blnInit = True
      ' Without the 30 option the range is 10000, which works as no practical limit.
      Dim sngFangbereich As Double = 10000
      If rb30sm.Checked Then sngFangbereich = 30

      Dim strFeldnamen(2) As String
      Dim strFeldwerte As Object()
      strFeldwerte = New Object(2) {}
      strFeldwerte(0) = "Meine Länge"
      strFeldwerte(1) = "Meine Breite"
      strFeldwerte(2) = "Fangbereich"
      ' The parameter values are passed by position in query order: first the own position, then
      ' the range.
      strFeldwerte(0) = sngLg
      strFeldwerte(1) = sngBg
      strFeldwerte(2) = sngFangbereich

      Dim oReader As System.Data.OleDb.OleDbDataReader = oDb.GetOleDatareader(strSort, strFeldnamen, strFeldwerte, "", "")

      With grd
        ' The grid is emptied before reading. If no reader comes back it stays empty and
        ' grd_RowColChange is not called.
        .Rows.Count = .Rows.Fixed
        If oReader Is Nothing Then Exit Sub
        Dim i As Integer = .Rows.Fixed
        Do While oReader.Read = True
          .Rows.Count = i + 1
          ' Column layout: 0 is the distance with two decimals plus the unit text, 1 the name, 2
          ' the chart file, 4 the photo file, 5 to 8 the texts, 9 to 30 the facility flags, 31 and
          ' 33 the hemisphere letters, 32 and 34 the decimal coordinates.
          .SetData(i, 0, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Entfernung"), " " & BelneNix.DKText.sm, "0.00", False))
          .SetData(i, 1, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Hafenname"), "", "", False))
          .SetData(i, 2, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Hafenkarte"), "", "", False))
          .SetData(i, 3, TeamKernel.clsDatabase.DBValueToText(oReader.Item("SKZ"), "", "", False))
          .SetData(i, 4, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Hafenbild"), "", "", False))
          .SetData(i, 5, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Ansteuerung"), "", "", False))
          .SetData(i, 6, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Information"), "", "", False))
          .SetData(i, 7, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Hafenmeister"), "", "", False))
          .SetData(i, 8, TeamKernel.clsDatabase.DBValueToText(oReader.Item("Beschreibung"), "", "", False))
          .SetData(i, 9, TeamKernel.clsDatabase.DBValueToText(oReader.Item("AS_Wasser"), "", "", False))
          .SetData(i, 10, TeamKernel.clsDatabase.DBValueToText(oReader.Item("AS_Strom"), "", "", False))
          .SetData(i, 11, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Restaurant"), "", "", False))
          .SetData(i, 12, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Kaufmann"), "", "", False))
          .SetData(i, 13, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Bank"), "", "", False))
          .SetData(i, 14, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Tankstelle"), "", "", False))
          .SetData(i, 15, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Krankenhaus"), "", "", False))
          .SetData(i, 16, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Apotheke"), "", "", False))
          .SetData(i, 17, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Post"), "", "", False))
          .SetData(i, 18, TeamKernel.clsDatabase.DBValueToText(oReader.Item("HN_Segelmacher"), "", "", False))
          .SetData(i, 19, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Telefon"), "", "", False))
          .SetData(i, 20, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Waschhaus"), "", "", False))
          .SetData(i, 21, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Zoll"), "", "", False))
          .SetData(i, 22, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Liegeplätze"), "", "", False))
          .SetData(i, 23, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_TankstelleDB"), "", "", False))
          .SetData(i, 24, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_TankstelleD"), "", "", False))
          .SetData(i, 25, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Slipbahn"), "", "", False))
          .SetData(i, 26, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Werkstatt"), "", "", False))
          .SetData(i, 27, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Werft"), "", "", False))
          .SetData(i, 28, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Waschmaschine"), "", "", False))
          .SetData(i, 29, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Kran"), "", "", False))
          .SetData(i, 30, TeamKernel.clsDatabase.DBValueToText(oReader.Item("IH_Cycle"), "", "", False))
          .SetData(i, 31, TeamKernel.clsDatabase.DBValueToText(oReader.Item("BreiteDir"), "", "", False))
          ' An "S" makes the latitude negative, for example 54° 30' S gives -(54 + 30/60) = -54.5.
          Dim intVZ As Integer = 1
          If .GetData(i, 31).ToString = "S" Then intVZ = -1
          ' 1000 is the fallback for missing values. If degrees or minutes are missing, column 32
          ' stays empty, which btnZurKarte_Click checks.
          Dim sngGrad As Single = TeamKernel.clsDatabase.DBValueToSingle(oReader.Item("hbreitegrad"), 1000)
          Dim sngMin As Single = TeamKernel.clsDatabase.DBValueToSingle(oReader.Item("hbreiteminuten"), 1000)
          If sngGrad < 1000 And sngMin < 1000 Then
            .SetData(i, 32, intVZ * (sngGrad + sngMin / 60))
          End If
          .SetData(i, 33, TeamKernel.clsDatabase.DBValueToText(oReader.Item("LaengeDir"), "", "", False))
          intVZ = 1
          ' A "W" makes the longitude negative, for example 10° 15' W gives -10.25.
          If .GetData(i, 33).ToString = "W" Then intVZ = -1
          sngGrad = TeamKernel.clsDatabase.DBValueToSingle(oReader.Item("hlaengegrad"), 1000)
          sngMin = TeamKernel.clsDatabase.DBValueToSingle(oReader.Item("hlaengeminuten"), 1000)
          If sngGrad < 1000 And sngMin < 1000 Then
            .SetData(i, 34, intVZ * (sngGrad + sngMin / 60))
          End If
          i += 1
        Loop
        .AutoSizeCols()
        If .Rows.Count > .Rows.Fixed Then
          Dim intIndex As Integer
          If strHafenname <> "" Then
            ' Looks for the remembered name in column 1 as a full, case-insensitive match. If it
            ' is gone, the first row is selected instead.
            intIndex = .FindRow(strHafenname, 0, 1, False, True, False)
            If intIndex >= .Rows.Fixed Then
              .Row = intIndex
            Else
              .Row = .Rows.Fixed
            End If
          Else
            .Row = .Rows.Fixed
          End If
        End If
      End With
      blnInit = False
      ' Row changes during the refill were ignored, so the control layout is refreshed here once
      ' for the final selection.
      grd_RowColChange(grd, Nothing)
    Catch ex As Exception
      TeamKernel.AppError.Message(ex, True)
    Finally
      oDb.CloseConnection()
      ' Cleared again here so that after an error or early exit the handlers still respond.
      blnInit = False
      Me.Cursor = Cursors.Default
    End Try
  End Sub
  ''' <summary>
  ''' FillGrid reads rbSortAlph.Checked to choose the query, so reacting to this radio button is
  ''' enough to re-sort.
  ''' </summary>
  Private Sub rbSortAlph_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSortAlph.CheckedChanged
    If blnInit = True Then Exit Sub
    FillGrid()
  End Sub
  ''' <summary>
  ''' Double-clicking a data row opens the harbour chart, as the Karte button does.
  ''' </summary>
  Private Sub grd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick
    If blnInit = True Then Exit Sub
    If grd.Row < grd.Rows.Fixed Then Exit Sub
    btnKarte_Click(Nothing, Nothing)
  End Sub
  ''' <summary>
  ''' Rebuilds the detail area from the hidden columns of the selected row. Buttons and pictograms
  ''' are placed from right to left, and only visible items take up space.
  ''' </summary>
  Private Sub grd_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.RowColChange
    If blnInit = True Then Exit Sub
    With grd
      If .Row < .Rows.Fixed Then
        btnFoto.Visible = False
        btnAnsteuerung.Visible = False
        btnInfo.Visible = False
        btnHafenmeister.Visible = False
        btnBeschreibung.Enabled = False
        btnZurKarte.Enabled = False
      Else
        Dim li As Integer = .Row
        ' Example: panInfo width 300 and button width 40 put the first button at 258. If it is
        ' visible, the next one goes to 258 - 42 = 216.
        Dim intLinks As Integer = panInfo.Width - btnInfo.Width - 2
        ButtonAnpassen(btnInfo, .GetData(li, 6).ToString.Length <> 0, intLinks)
        ButtonAnpassen(btnAnsteuerung, .GetData(li, 5).ToString.Length <> 0, intLinks)
        Dim blnFoto As Boolean = .GetData(li, 4).ToString.Length <> 0
        If blnFoto = True Then
          ' The photo button appears only when the file actually exists in the photo folder, not
          ' just when a name is stored.
          Dim oFi As New System.IO.FileInfo(VistaCore.Path.Photos & "\" & .GetData(li, 4).ToString)
          If oFi.Exists = False Then blnFoto = False
        End If
        ButtonAnpassen(btnFoto, blnFoto, intLinks)
        ButtonAnpassen(btnHafenmeister, .GetData(li, 7).ToString.Length <> 0, intLinks)

        btnBeschreibung.Enabled = .GetData(li, 8).ToString.Length <> 0
        btnZurKarte.Enabled = True

        intLinks = panAS.Width - panAS_Wasser.Width - 10
        PictogrammAnpassen(panAS_Wasser, CBool(.GetData(li, 9).ToString), intLinks)
        Dim strWasser As String = grd(grd.Row, 9).ToString
        PictogrammAnpassen(panAS_Strom, CBool(.GetData(li, 10)), intLinks)

        ' Facility pictograms use two rows. A visible item alternates between the top and bottom
        ' slot, so they stack in pairs; the row flag is reset for each panel group.
        Dim blnOben As Boolean = True
        intLinks = panHN.Width - panHN_Restaurant.Width - 10
        PictogrammAnpassen(panHN_Restaurant, CBool(.GetData(li, 11)), intLinks, blnOben)
        PictogrammAnpassen(panHN_Kaufmann, CBool(.GetData(li, 12)), intLinks, blnOben)
        PictogrammAnpassen(panHN_Bank, CBool(.GetData(li, 13)), intLinks, blnOben)
        PictogrammAnpassen(panHN_Tankstelle, CBool(.GetData(li, 14)), intLinks, blnOben)
        PictogrammAnpassen(panHN_Krankenhaus, CBool(.GetData(li, 15)), intLinks, blnOben)
        PictogrammAnpassen(panHN_Apoteke, CBool(.GetData(li, 16)), intLinks, blnOben)
        PictogrammAnpassen(panHN_Post, CBool(.GetData(li, 17)), intLinks, blnOben)
        PictogrammAnpassen(panHN_Segelmacher, CBool(.GetData(li, 18)), intLinks, blnOben)
        blnOben = True
        intLinks = panIH.Width - panIH_Telefon.Width - 10
        PictogrammAnpassen(panIH_Telefon, CBool(.GetData(li, 19)), intLinks, blnOben)
        PictogrammAnpassen(panIH_Dusche, CBool(.GetData(li, 20)), intLinks, blnOben)
        PictogrammAnpassen(panIH_Liege, CBool(.GetData(li, 22)), intLinks, blnOben)
        ' Column 23 decides the tank image before column 24. The pictogram shows when either flag
        ' is set.
        If CBool(.GetData(li, 23)) = True Then
          panIH_Tank.Image = My.Resources.TANK_DB
        ElseIf CBool(.GetData(li, 24)) = True Then
          panIH_Tank.Image = My.Resources.TANK_D
        End If
        PictogrammAnpassen(panIH_Tank, CBool(.GetData(li, 23)) Or CBool(.GetData(li, 24)), intLinks, blnOben)

        PictogrammAnpassen(panIH_Slip, CBool(.GetData(li, 25)), intLinks, blnOben)
        PictogrammAnpassen(panIH_Werkstatt, CBool(.GetData(li, 26)), intLinks, blnOben)
        PictogrammAnpassen(panIH_Werft, CBool(.GetData(li, 27)), intLinks, blnOben)
        PictogrammAnpassen(panIH_Wasch, CBool(.GetData(li, 28)), intLinks, blnOben)
        PictogrammAnpassen(panIH_Kran, CBool(.GetData(li, 29)), intLinks, blnOben)
        PictogrammAnpassen(panIH_Fahrrad, CBool(.GetData(li, 30)), intLinks, blnOben)
        ' The NMEA-style strings are cut by position: the first character is the hemisphere, then
        ' 3 degree digits for longitude or 2 for latitude, then 7 characters of minutes.
        Dim strLaenge As String = TeamKernel.TeamTools.DoubleToNMEALaenge(CDbl(.GetData(li, 34)))
        Dim strBreite As String = TeamKernel.TeamTools.DoubleToNMEABreite(CDbl(.GetData(li, 32)))
        lblLaengeDir.Text = strLaenge.Substring(0, 1)
        lblLaenge.Text = strLaenge.Substring(1, 3) & "°" & strLaenge.Substring(4, 7) & "'"
        lblBreiteDir.Text = strBreite.Substring(0, 1)
        lblBreite.Text = strBreite.Substring(1, 2) & "°" & strBreite.Substring(3, 7) & "'"


        ' The chart button needs a chart file name in column 2.
        btnKarte.Enabled = grd(grd.Row, 2).ToString.Length > 0
      End If
    End With
  End Sub
  ''' <summary>
  ''' Single-row layout with an 8 pixel gap. A hidden panel is still moved to intLeft but does not
  ''' shift it.
  ''' </summary>
  Private Sub PictogrammAnpassen(ByVal pan As BelneNix.Panel_DK, ByVal blnVisible As Boolean, ByRef intLeft As Integer)
    pan.Visible = blnVisible
    pan.Left = intLeft
    pan.Top = 8
    If blnVisible = True Then intLeft -= pan.Width + 8
  End Sub
  ''' <summary>
  ''' Example with 32×32 panels starting at 200: the first visible panel goes to (200, 8), the
  ''' second to (200, 48), and the third to (160, 8). intLeft moves only after a bottom slot is
  ''' filled.
  ''' </summary>
  Private Sub PictogrammAnpassen(ByVal pan As BelneNix.Panel_DK, ByVal blnVisible As Boolean, ByRef intLeft As Integer, ByRef blnOben As Boolean)
    pan.Visible = blnVisible
    pan.Left = intLeft
    If blnOben = True Then
      pan.Top = 8
    Else
      pan.Top = 8 + 8 + pan.Height
    End If
    If blnVisible = True Then
      If blnOben = False Then intLeft -= pan.Width + 8
      blnOben = Not blnOben
    End If
  End Sub
  ''' <summary>
  ''' Same right-to-left packing as the pictograms, but with a 2 pixel gap between buttons.
  ''' </summary>
  Private Sub ButtonAnpassen(ByVal btn As BelneNix.Button_DK, ByVal blnVisible As Boolean, ByRef intLeft As Integer)
    btn.Visible = blnVisible
    btn.Left = intLeft
    If blnVisible = True Then intLeft -= btn.Width + 2
  End Sub

  Private Sub btnHafenmeister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHafenmeister.Click
    BelneNix.Msg_DK.Message(grd(grd.Row, 7).ToString, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
  End Sub
  ''' <summary>
  ''' Opens the chart from the detail plan folder, with night mode allowed, when column 2 names a
  ''' file.
  ''' </summary>
  Private Sub btnKarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKarte.Click
    Try
      If grd(grd.Row, 2).ToString.Length = 0 Then Exit Sub
      FormDetails(grd(grd.Row, 1).ToString, grd(grd.Row, 2).ToString, False, True)
    Catch ex As Exception
    End Try
  End Sub
  Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
    BelneNix.Msg_DK.Message(grd(grd.Row, 6).ToString, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
  End Sub
  Private Sub btnAnsteuerung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsteuerung.Click
    BelneNix.Msg_DK.Message(grd(grd.Row, 5).ToString, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
  End Sub

  Private Sub btnFoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFoto.Click
    FormDetails(grd(grd.Row, 1).ToString, grd(grd.Row, 4).ToString, True, False)
  End Sub
  Private Sub btnBeschreibung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBeschreibung.Click
    BelneNix.Msg_DK.Message(grd(grd.Row, 8).ToString, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
  End Sub
  ''' <summary>
  ''' Returns the stored decimal coordinates only when both are present. The Single values go
  ''' through ToString and are parsed back with CSng under the same culture.
  ''' </summary>
  Private Sub btnZurKarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZurKarte.Click
    If grd.Row < grd.Rows.Fixed Then Exit Sub
    If Convert.ToString(grd(grd.Row, 34)) = "" Or Convert.ToString(grd(grd.Row, 32)) = "" Then Exit Sub
    sngLgRet = CSng(grd(grd.Row, 34).ToString)
    sngBgRet = CSng(grd(grd.Row, 32).ToString)
    Me.DialogResult = DialogResult.OK
  End Sub
#End Region
#Region "Suchtext"
  Private Sub txtSuche_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuche.TextChanged
    Dim i As Integer
    With grd
      If .Rows.Count <= .Rows.Fixed Then Exit Sub
      ' Jumps to the first row whose name in column 1 matches the typed text, case-insensitive and
      ' without needing a full match. With no match the selection stays as it is.
      i = .FindRow(txtSuche.Text, 0, 1, False, False, False)
      If i >= grd.Rows.Fixed Then .Row = i
    End With
  End Sub
#End Region

#Region "Radio Buttons"
  ''' <summary>
  ''' A change of the range option runs the query again with the new range parameter.
  ''' </summary>
  Private Sub rb30sm_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb30sm.CheckedChanged
    If blnInit = True Then Exit Sub
    FillGrid()
  End Sub
#End Region
#Region "bilder"
  ''' <summary>Foto anzeigen lassen</summary>
  ''' <param name="strHafenname">Namen des Hafens</param>
  ''' <param name="strBild">Bildname</param>
  ''' <param name="blnPhotopfad">True wenn der Dateipfad der Path.Fotopfad verwendet werden soll, False wenn stattdessen Planpfad gilt</param>
  ''' <param name="blnMitNachsichtmodus">True wenn das Foto mit Nachsichtmodus angezeigt</param>
  Private Sub FormDetails(ByVal strHafenname As String, ByVal strBild As String, ByVal blnPhotopfad As Boolean, ByVal blnMitNachsichtmodus As Boolean)
    ' The folder depends on blnPhotopfad. Night mode is used only when the caller allows it and
    ' the chart engine reports it as active. If loading fails, an error message is shown instead
    ' of the form.
    Dim imgShow As Image = Nothing
    ' Load image
    Dim blnNachsichtmodus As Boolean = False

    If blnMitNachsichtmodus = True Then blnNachsichtmodus = cEngine.isNachsichtmodus
    If blnPhotopfad = True Then
      imgShow = oTGF.LoadFromFile(VistaCore.Path.Photos & "\" & strBild, 0, 255, 0, blnNachsichtmodus)
    Else
      imgShow = oTGF.LoadFromFile(VistaCore.Path.Detailplaene & "\" & strBild, 0, 255, 0, blnNachsichtmodus)
    End If

    ' Check result
    If imgShow Is Nothing Then
      ' Error message: No data
      BelneNix.Msg_DK.Message(My.Resources.TGFLadenFehler, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
      Exit Sub
    End If

    ' Create form
    Dim frm As frmDetails = New frmDetails(strHafenname & " " & My.Resources.TitelHafenkarte, imgShow)

    ' The detail form is shown modally and disposed once it closes.
    frm.ShowDialog()

    ' Done
    frm.Dispose()

  End Sub


#End Region

  Private Sub txtInfo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  ''' <summary>
  ''' Opens the note editor for the selected harbour name. The button is enabled only when the grid
  ''' has rows, so grd.Row points to a data row.
  ''' </summary>
  Private Sub btnNotizEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotiz.Click
    Try
      Dim frm As New frmNotiz(grd(grd.Row, 1).ToString)
      frm.ShowDialog()
      frm.Dispose()
    Catch ex As Exception
    End Try
  End Sub

  Private Sub Panel_DK3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panHN.Paint

  End Sub

  Private Sub grd_Click(sender As Object, e As EventArgs) Handles grd.Click

  End Sub
End Class
