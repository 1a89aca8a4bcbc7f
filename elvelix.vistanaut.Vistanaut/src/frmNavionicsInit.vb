''' <summary>
''' Lists the Navionics .nv2 chart files on removable drives and returns the full path of the one
''' the user picks. The constructor shows the card reader's media type and the chart engine version.
''' Load only sets up the grid and starts a short timer. The timer scans drive letters, fills the
''' drive combo and triggers the listing for the first drive. Each drive change runs FillFiles,
''' which reads each chart's header through the shared NavionicsCharts object. OK builds
''' strChartFile from the drive and the selected row, and blnInit keeps the combo from listing files
''' while it is being filled.
''' </summary>
Public Class frmNavionicsInit
    Inherits BelneNix.Form_DK

    ''' <summary>
    ''' Appended to a single drive letter, so "E" gives "E:\Navionic\Charts".
    ''' </summary>
    Private Const cstrChartDir As String = ":\Navionic\Charts"
    ''' <summary>
    ''' Starts True so that selection changes raised while the combo is filled in the timer tick are
    ''' ignored.
    ''' </summary>
    Private blnInit As Boolean = True
    Private oNavionics As elvelix.vistanaut.ChartEngine.NavionicsCharts
    Private strChartDrive As String = ""
    ''' <summary>
    ''' Compared to each FileInfo.FullName to choose the preselected row, so it must match exactly,
    ''' including case.
    ''' </summary>
    Private strFilename_Init As String = ""
    ''' <summary>
    ''' Read by the caller after OK and holds drive letter, chart folder and selected file name.
    ''' </summary>
    Public strChartFile As String = ""
    Public strCode As String = ""

    ''' <summary>
    ''' Takes the engine used to read chart headers; no files are listed here, that waits for the
    ''' timer started in Load.
    ''' </summary>
    Sub New(ByVal oInitNavionics As elvelix.vistanaut.ChartEngine.NavionicsCharts, ByVal strFilenameInit As String) ' Hinzugefügt.

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oNavionics = oInitNavionics
        strFilename_Init = strFilenameInit

        ' Add any initialization after the InitializeComponent() call.
        lblInfo.Text = My.Resources.NavionicsInfo
        ' This default stays if no card is present, the media query returns anything but 1, or the
        ' type is neither value handled below.
        lblKartentyp.Text = My.Resources.Navionics_KeineKarte

        Dim blnPresent As Boolean = False
        Dim lTyp As Integer
        ' The presence flag is set through the argument; only that flag is checked here, not the
        ' return code.
        Dim lRC As Integer = elvelix.vistanaut.ChartEngine.Navionics_MMCard.MCR_IsPresent(blnPresent)
        If blnPresent = True Then
            lRC = elvelix.vistanaut.ChartEngine.Navionics_MMCard.MCR_GetMediaType(lTyp)
            If lRC = 1 Then
                If lTyp = 2 Then
                    'Compact Flash
                    lblKartentyp.Text = My.Resources.Navionics_CF
                ElseIf lTyp = 1 Then
                    'SD Card
                    lblKartentyp.Text = My.Resources.Navionics_SD
                End If
            End If
        End If

        grdCharts.Rows.Count = 0
        ' Any failure while reading the versions leaves the label as designed.
        Try
            Dim strVersion As String = "V "
            strVersion &= elvelix.vistanaut.ChartEngine.NavionicsWrapper.nv2GetWingeocoreVersion & " / "
            strVersion &= elvelix.vistanaut.ChartEngine.NavionicsWrapper.nv2GetWingeocoreSymbolDLLVersionNumber
            lblNavVersion.Text = strVersion
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Takes the first character of the selected item, so "E:" gives "E"; returns an empty string
    ''' when nothing is selected or on an exception.
    ''' </summary>
    Private Function getDriveSelection() As String
        'liefert das laufwerk (z.Bsp K)
        Try
            Dim iSel As Integer
            getDriveSelection = ""
            With Me.cmbDrive
                iSel = .SelectedIndex
                If iSel >= 0 Then
                    getDriveSelection = .Items(iSel).ToString
                    getDriveSelection = getDriveSelection.Substring(0, 1)
                End If
            End With
        Catch ex As Exception
            getDriveSelection = ""
        End Try
    End Function

    ''' <summary>
    ''' Uses strChartDrive, which the drive combo handler sets just before calling this.
    ''' </summary>
    Private Function FillFiles() As Boolean
        Dim intInitRow As Integer = 0


        Try
            Me.Cursor = Cursors.WaitCursor
            With grdCharts
                .AllowEditing = False
                .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
                .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
                .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
                .ForeColor = BelneNix.DKConst.ForeColorLabel

                ' Columns are file name, chart name or error text, scale, format, date and specs.
                .Cols.Count = 6
                .Cols.Fixed = 0
                ' Clearing the rows keeps rows from a previously selected drive from remaining.
                .Rows.Count = 0
                .Rows.Fixed = 0
                .ExtendLastCol = True
                .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
                .ScrollBars = ScrollBars.Both
            End With

            Dim strchartdir As String = strChartDrive & cstrChartDir
            Dim di As New System.IO.DirectoryInfo(strchartdir)
            Dim aryFiles() As System.IO.FileInfo
            'es sollen nur die erlaubten Typen angezeigt werden!
            aryFiles = di.GetFiles("*.nv2")
            Dim iRowCount As Integer = 0
            Dim strfilename_temp As String
            Dim strfilenamefull_temp As String
            Dim strDate As String
            Dim strCode As String = ""
            Dim strKartenName As String
            Dim strFormat As String
            Dim strScale As String
            Dim strSpecs As String
            Dim i As Integer
            ' The grid grows by one row per file before writing to it; an empty folder adds no row
            ' and the Finally block then disables the grid.
            For i = aryFiles.GetLowerBound(0) To aryFiles.GetUpperBound(0)
                strfilename_temp = aryFiles(i).Name
                strfilenamefull_temp = aryFiles(i).FullName
                grdCharts.Rows.Count = iRowCount + 1
                grdCharts(iRowCount, 0) = strfilename_temp
                'Init-Charts-Pfad
                If strfilenamefull_temp = strFilename_Init Then
                    ' If strFilename_Init is "E:\Navionic\Charts\b.nv2" and b.nv2 is the second
                    ' file, intInitRow becomes 1.
                    intInitRow = iRowCount
                End If
                ' The card reader serial is read on the first file and reused as the code for
                ' every later chart.
                If strCode = "" Then
                    'Read CardReader
                    strCode = oNavionics.getSerialNumber_CardReader
                    'hier muß der HW code ermittelt werden; das kann aber nur über den Laden des Charts erfolgen ....
                End If
                ' On failure only column 1 gets the error text and the other columns stay empty.
                If oNavionics.loadChart_InfoOnly(strfilenamefull_temp, strCode) = False Then
                    'Fehleranzeige in Grid
                    grdCharts(iRowCount, 1) = My.Resources.Fehler
                Else
                    ' Reset for each file so one chart's values cannot carry over into the next
                    ' row.
                    strDate = ""
                    strKartenName = ""
                    strFormat = ""
                    strSpecs = ""
                    strScale = ""
                    oNavionics.getChartInformation(strScale, strFormat, strKartenName, strDate, strSpecs)
                    grdCharts(iRowCount, 1) = strKartenName.Trim
                    grdCharts(iRowCount, 2) = strScale.Trim
                    grdCharts(iRowCount, 3) = strFormat.Trim
                    grdCharts(iRowCount, 4) = strDate.Trim
                    grdCharts(iRowCount, 5) = strSpecs.Trim
                End If
                iRowCount = iRowCount + 1
                grdCharts.Refresh()
            Next
            grdCharts.AutoSizeCols()
        Catch ex As System.IO.IOException
            'Laufwerk oder Chart-Ordner nicht mehr vorhanden
        Finally
            Me.Cursor = Cursors.Default
            ' Selects the init row, or row 0 when no file matched.
            If grdCharts.Rows.Count < 1 Then
                grdCharts.Enabled = False
            Else
                grdCharts.Row = intInitRow
                grdCharts.Enabled = True
            End If
            ' Runs after an IO error too, so the last header load is always released.
            oNavionics.unloadChart()
        End Try
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal dialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The drive is re-read from the combo here, not taken from strChartDrive.
        strChartFile = getDriveSelection()
        If strChartFile = "" Then Exit Sub

        'rows?
        If grdCharts.Row < 0 Then Exit Sub

        ' Drive "E" and row file "b.nv2" give "E:\Navionic\Charts\b.nv2"; the early exits above
        ' leave DialogResult unset, so the dialog stays open.
        strChartFile = strChartFile & ":\Navionic\Charts\" & grdCharts(grdCharts.Row, 0).ToString
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Only prepares the grid; the slower drive scan is deferred to the timer so the form can paint
    ''' first.
    ''' </summary>
    Private Sub frmNavionicsInit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'kartenliste laden
        Try
            'Grid Init
            With grdCharts
                .AllowEditing = False
                .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
                .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
                .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
                .ForeColor = BelneNix.DKConst.ForeColorLabel
                .Cols.Count = 6
                .Cols.Fixed = 0
                .Rows.Count = 0
                .Rows.Fixed = 0
                .ExtendLastCol = True
                .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
                .ScrollBars = ScrollBars.Both
            End With
        Finally
            ' Paints the form before the timer fires 50 ms later.
            Me.Refresh()
            tmrInit.Interval = 50
            tmrInit.Enabled = True
        End Try
    End Sub

    Private Sub tmrInit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInit.Tick

        ' Disabled first so the scan runs only once.
        tmrInit.Enabled = False
        blnInit = True

        'Directory u. Files einlesen 
        Dim drv As System.IO.DriveInfo
        Dim i As Integer
        cmbDrive.Items.Clear()

        'alle laufwerksbuchstaben durchprobieren um herauszufinden ob Laufwerk existiert!
        For i = 0 To 25
            ' Chr(i + 65) yields the letters A to Z; where drive letters do not exist the
            ' constructor throws and that letter is skipped.
            Try
                drv = New System.IO.DriveInfo(Chr(i + 65).ToString)
            Catch ex As ArgumentException
                ' Mono: Laufwerksbuchstaben gibt es nicht
                Continue For
            End Try
            ' Only removable drives that are ready are checked for the chart folder.
            If drv.DriveType = IO.DriveType.Removable AndAlso drv.IsReady Then
                'prüfen, ob der Chart Ordner überhaupt vorhanden ist...
                Dim strCheckDir As String = Chr(i + 65).ToString & cstrChartDir
                ' An exception from the folder check just leaves that drive out of the list.
                Try
                    If (System.IO.Directory.Exists(strCheckDir) = True) Then
                        cmbDrive.Items.Add(Chr(i + 65).ToString & ":")
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        ' The first entry is selected while blnInit is still True, so the event is ignored; the
        ' flag is then cleared and the handler called directly, so FillFiles runs once.
        If cmbDrive.Items.Count > 0 Then
            cmbDrive.Enabled = True
            cmbDrive.SelectedIndex = 0
            blnInit = False
            cmbDrive_SelectedIndexChanged(Nothing, Nothing)
            btnOK.Enabled = True
        Else
            cmbDrive.Enabled = False
            btnOK.Enabled = False
            blnInit = False
        End If
    End Sub

    Private Sub cmbDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDrive.SelectedIndexChanged
        ' Ignores selection changes made while the timer is filling the combo.
        If blnInit = True Then Exit Sub
        strChartDrive = getDriveSelection()
        ' Without a drive letter the grid keeps its current rows.
        If strChartDrive = "" Then Exit Sub
        FillFiles()
    End Sub
End Class
