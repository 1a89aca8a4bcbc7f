Imports System.Data.OleDb
Imports elvelix.vistanaut.YNChartEngine
Imports DAO
Imports System.IO
Imports TeamControls_V2
Imports BelneNix

''' <summary>
''' A form that imports a chart set. It copies the database named by the caller from the source
''' folder into the target root and opens that copy read-only as the source. It then refreshes the
''' harbour, detail-plan, chart and waypoint target databases from it in turn, copying the image and
''' chart files the rows refer to. Finally it optionally runs the unlock program, compacts the four
''' target databases and updates catalog charts. A timer started on load runs all of this on the UI
''' thread, and status labels and the progress bar report each step.
''' </summary>
Public Class frmDKImport
    '== CONSTANTS ==
    Private Const cstrUsername As String = "<DB_USER>"
    Private Const cstrPassword As String = "<DB_PASSWORD>"
    Private Const cstrHafenHabu_DB As String = "HafHabu.mdb"
    Private Const cstrDetailPlan_DB As String = "DetPlan.mdb"
    ''' <summary>
    ''' File name of an optional background image, looked for in the source folder by the
    ''' constructor.
    ''' </summary>
    Private Const cstrHintergrundBitmap As String = "Setup.bmp"
    ''' <summary>
    ''' File name of the unlock program. It is looked for in the folder cCDLaufwerk.Wurzel returns
    ''' for the source path. If it is there, Import runs the unlock step after the databases are
    ''' imported.
    ''' </summary>
    Private Const cstrFreischaltungExe As String = "VistaDec.exe"

    '== VARIABLES ==
    Private strPfad_Quelle As String = ""
    ''' <summary>
    ''' Target root without a trailing backslash, so every later path is built as root &amp; "\"
    ''' &amp; name.
    ''' </summary>
    Private strPfad_Ziel As String = ""
    ''' <summary>
    ''' File name of the source database. The same name is used for its temporary copy in the target
    ''' root.
    ''' </summary>
    Private strSatzDB_Name As String = ""
    ''' <summary>
    ''' True while Import is between its start of work and its end or abort. FormClosing refuses
    ''' user closes while it is set.
    ''' </summary>
    Private blnBusy As Boolean = False
    ''' <summary>
    ''' Connection to the copied source database, opened read-only once and read by every step.
    ''' </summary>
    Private cnnQ As OleDbConnection = Nothing
    ''' <summary>
    ''' One connection object reused for each target database in turn. Each step closes it before
    ''' the next step reopens it on another file.
    ''' </summary>
    Private cnnZ As OleDbConnection = Nothing

    '== CONSTRUCTOR ==
    Public Sub New(strPfadQuelle As String, strSatzDatenbank As String)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Trims the path and drops one trailing backslash, e.g. "D:\Charts\ " becomes "D:\Charts".
        ' The path must not be empty, because Substring(Length - 1) would then throw.
        strPfad_Quelle = strPfadQuelle.Trim
        If strPfad_Quelle.Substring(strPfad_Quelle.Length - 1, 1) = "\" Then strPfad_Quelle = strPfad_Quelle.Substring(0, strPfad_Quelle.Length - 1)

        strSatzDB_Name = strSatzDatenbank

        ' A missing or unreadable bitmap only leaves the default background. Load errors are
        ' swallowed so the form still opens.
        Dim strHintergrundBitmap As String = strPfad_Quelle & "\" & cstrHintergrundBitmap
        If File.Exists(strHintergrundBitmap) Then
            Try
                Dim bmpBackground As New Bitmap(strHintergrundBitmap)
                Me.BackgroundImage = bmpBackground
                Me.BackgroundImageLayout = ImageLayout.Center
            Catch ex As Exception

            End Try
        End If

        ' The target root gets the same trailing-backslash normalisation as the source path.
        strPfad_Ziel = VistaCore.Path.VistaRoot
        If strPfad_Ziel.Substring(strPfad_Ziel.Length - 1, 1) = "\" Then strPfad_Ziel = strPfad_Ziel.Substring(0, strPfad_Ziel.Length - 1)

        ' Shows a warning before anything else happens when cChartImport reports the 3D record
        ' format.
        If cChartImport.cblnSatzformat3D Then BelneNix.Msg_DK.Message("Import des Yachtnavigator 3D - Formats nur in Test-Version!", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
    End Sub

    '== PRIVATE FUNCTIONS ==
    Private Function OpenDatabase(cnn As OleDbConnection, strDatabase As String, strWorkgroup As String, strUsername As String, strPassword As String, blnReadOnly As Boolean) As Boolean
        '== VARIABLES ==
        Dim strMode As String
        Dim strProvider As String

        '== ERROR HANDLING ==
        Try
            ' Checks for the file before touching the connection, so a missing database leaves cnn
            ' unchanged and returns False.
            If Not File.Exists(strDatabase) Then Return False
            ' Read-only opens use only the share mode. Write opens add ReadWrite, and both allow
            ' other users to share the file.
            strMode = "Share Deny None"
            If blnReadOnly = False Then strMode = "ReadWrite|Share Deny None"

            '== STEP 1: CREATE PROVIDER STRING ==
            strProvider = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDatabase & _
                          ";Mode=" & strMode & _
                          ";Jet OLEDB:Database Locking Mode=1;User ID=" & strUsername & "; Password=" & strPassword & _
                          ";Jet OLEDB:System database=" & strWorkgroup

            '== STEP 2: CLOSE & OPEN CONNECTION ==
            If cnn.State = ConnectionState.Open Then cnn.Close()
            cnn.ConnectionString = strProvider
            cnn.Open()

            '== FUNCTION RESULT ==
            Return True
        Catch ex As Exception
            ' Any failure, whether a wrong password, a locked file or a bad workgroup, becomes
            ' False. Callers turn that into an error label or an abort.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the step text and repaints at once. Import blocks the UI thread, so without Refresh
    ''' the label would not update until the whole import ended.
    ''' </summary>
    Private Sub Statustext(ByVal strText As String)
        lblInfo.Text = strText
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Returns True only when strDatei resolves to a location inside strOrdner, after both are made
    ''' absolute. A separator is appended to the base, so "C:\Karten" does not match
    ''' "C:\Karten2\a.bmp". A name such as "..\x.bmp" resolves outside and gives False. Paths that
    ''' GetFullPath rejects also give False.
    ''' </summary>
    Private Function LiegtImOrdner(strOrdner As String, strDatei As String) As Boolean
        Try
            Dim strBasis As String = Path.GetFullPath(strOrdner)
            If Not strBasis.EndsWith(Path.DirectorySeparatorChar.ToString) Then strBasis &= Path.DirectorySeparatorChar
            Dim strVoll As String = Path.GetFullPath(strDatei)
            Return strVoll.StartsWith(strBasis, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Converts a position into a clamped 0 to 100 percent. For example, 3 of 8 gives 37.5, which
    ''' CInt rounds to 38. A maximum of 0, such as when getRecAnzahl failed, always shows 0%. Errors
    ''' from the progress bar are ignored.
    ''' </summary>
    Private Sub Statuswert(ByVal dblWert As Double, ByVal dblMax As Double)
        '== ERROR HANDLING ==
        Try
            Dim intPerc As Integer = 0
            If dblMax > 0 Then intPerc = CInt(dblWert / dblMax * 100)
            If intPerc < 0 Then intPerc = 0
            If intPerc > 100 Then intPerc = 100
            progBar.Value = intPerc
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the free bytes on the drive holding strPfad. It first uses the directory root. If
    ''' that fails, it falls back to the first character as a drive letter. If that also fails, it
    ''' returns 1 GiB (1073741824 bytes), so the callers' space checks do not stop the import.
    ''' </summary>
    Private Function FreierSpeicher(strPfad As String) As Long
        '== ERROR HANDLING ==
        Try
            '== VARIABLES ==
            Dim drInfo As System.IO.DriveInfo
            Dim lFrei As Long
            Dim strRoot As String

            '== CHECK FREE SPACE ==
            Try
                strRoot = Directory.GetDirectoryRoot(strPfad)
                drInfo = New System.IO.DriveInfo(strRoot)
                lFrei = drInfo.AvailableFreeSpace
                Return lFrei
            Catch ex As Exception

            End Try

            ' The fallback treats the first character of the path as the drive name, which only
            ' works for paths that start with a drive letter.
            drInfo = New System.IO.DriveInfo(strPfad.Substring(0, 1))
            lFrei = drInfo.AvailableFreeSpace
            Return lFrei
        Catch ex As Exception
            Return 1024 * 1024 * 1024
        End Try
    End Function


    ''' <summary>
    ''' Runs the whole import on the UI thread. It returns False only when the first free-space
    ''' check fails, which makes timStart_Tick close the form. Every other path, including an abort,
    ''' returns True and leaves the form open with its result labels and the OK button. Each step
    ''' resets blnFehler, and only blnAbbruch (disk space) or a failing database setup jumps to
    ''' Abbruch.
    ''' </summary>
    Private Function Import() As Boolean
        '== VARIABLES ==
        Dim blnAbbruch As Boolean = False
        Dim blnFehler As Boolean = False
        Dim blnSpecial As Boolean = False

        '== ERROR HANDLING ==
        Try
            ' Repaints every 20 s as a fallback. A Windows Forms timer only ticks when messages
            ' are pumped, so it fires during the DoEvents calls in the copy routines.
            timRefresh.Interval = 20000
            timRefresh.Enabled = True

            '== STEP 0: CHECK FREE DISK SPACE ==
            Dim lFrei As Long = FreierSpeicher(strPfad_Ziel)
            ' Converts bytes to MB. For example, 80,000,000 bytes gives about 76, which is below
            ' the 100 MB minimum, so the import stops before any file is touched.
            lFrei = CLng(lFrei / 1024 / 1024)
            If lFrei < 100 Then
                ' The resource text holds %FREI and %LW placeholders, replaced by the free MB and
                ' the drive. The directory root is preferred, with the first character of the path
                ' as a fallback.
                Dim strMsg As String = My.Resources.Msg_ZuWenigSpeicher
                strMsg = strMsg.Replace("%FREI", lFrei.ToString)
                Dim strLW As String = strPfad_Ziel.Substring(0, 1)
                Try
                    Dim strDirRoot As String = Directory.GetDirectoryRoot(strPfad_Ziel)
                    strLW = strDirRoot
                Catch ex As Exception

                End Try
                strMsg = strMsg.Replace("%LW", strLW)
                Msg_DK.Message(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Return False
            End If

            ' Hides OK so the form cannot be dismissed through it while work runs. The button
            ' returns at the normal end and at Abbruch.
            btnOk.Visible = False

            '== CHECK FOR SPECIAL FORMAT ==
            Dim strFreischaltungExe As String = cCDLaufwerk.Wurzel(strPfad_Quelle) & "\" & cstrFreischaltungExe
            Dim fiDecrypt As New FileInfo(strFreischaltungExe)
            ' The presence of the unlock program alone switches on the unlock step later on.
            If fiDecrypt.Exists Then blnSpecial = True

            '== STEP 1: PROCESSING DATABASE ==
            blnBusy = True
            Statustext(My.Resources.Aktion_KopierenDatenbank)
            blnFehler = False
            Dim strDB_Quell_Name As String = strPfad_Quelle & "\" & strSatzDB_Name
            Dim strDB_Ziel_Name As String = strPfad_Ziel & "\" & strSatzDB_Name
            ' An old copy is made writable and deleted first, so its read-only attribute cannot
            ' block the overwrite. The new copy is set to Normal so Jet can open it.
            Try
                If File.Exists(strDB_Ziel_Name) Then
                    File.SetAttributes(strDB_Ziel_Name, FileAttributes.Normal)
                    File.Delete(strDB_Ziel_Name)
                End If
                File.Copy(strDB_Quell_Name, strDB_Ziel_Name, True)
                File.SetAttributes(strDB_Ziel_Name, FileAttributes.Normal)
            Catch ex As Exception
                blnFehler = True
            End Try
            ' A failed copy, or a copy that did not appear, aborts the import before any target
            ' database is opened.
            If Not File.Exists(strDB_Ziel_Name) Then blnFehler = True
            If blnFehler Then GoTo Abbruch
            ' New connection objects for this run. The Finally block closes whichever of them
            ' exist.
            cnnQ = New OleDbConnection
            cnnZ = New OleDbConnection

            Dim strDB_Name As String = strPfad_Ziel & "\" & strSatzDB_Name
            Dim strWorkgroup As String = VistaCore.Path.DB_Workgroup

            Statustext(My.Resources.Aktion_OeffnenDatenbank)
            ' The source connection is opened on the copy in the target root, not on the file in
            ' the source folder. If it cannot be opened, nothing can be imported, so the import
            ' aborts.
            If Not OpenDatabase(cnnQ, strDB_Name, strWorkgroup, cstrUsername, cstrPassword, True) Then GoTo Abbruch

            '== STEP 2: HAFENFOTOS ==
            lblHafenfotos.Text = My.Resources.Hafenfotos & ": " & My.Resources.Status_Installation & "..."
            lblHafenfotos.Visible = True
            Me.Refresh()

            blnFehler = False
            Dim blnHafenFoto As Boolean = False
            Dim strQuellpfad_Hafenfotos As String = ""
            Dim strZielPfad_Hafenfotos As String = ""

            ' Harbour photos are looked for first in PHOTOS under the source folder, then in
            ' PHOTOS under the folder cCDLaufwerk.Wurzel returns.
            If Directory.Exists(strPfad_Quelle & "\PHOTOS") Then
                strQuellpfad_Hafenfotos = strPfad_Quelle & "\PHOTOS"
            ElseIf Directory.Exists(cCDLaufwerk.Wurzel(strPfad_Quelle) & "\PHOTOS") Then
                strQuellpfad_Hafenfotos = cCDLaufwerk.Wurzel(strPfad_Quelle) & "\PHOTOS"
            End If
            If strQuellpfad_Hafenfotos.Length > 0 Then
                ' The user is asked only when the photo folder holds at least one file. Answering
                ' No leaves blnHafenFoto False, and the label later shows "not present".
                Dim strBMPs() As String = Directory.GetFiles(strQuellpfad_Hafenfotos, "*.*")
                If strBMPs.GetLength(0) > 0 Then
                    Dim dlgResult As DialogResult = Msg_DK.Question(My.Resources.Msg_HafenfotosInstallieren, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1)
                    If dlgResult = DialogResult.Yes Then blnHafenFoto = True
                End If
            End If

            If blnHafenFoto Then
                strZielPfad_Hafenfotos = VistaCore.Path.Photos
                If Not Directory.Exists(strZielPfad_Hafenfotos) Then Directory.CreateDirectory(strZielPfad_Hafenfotos)
                Statustext(My.Resources.Kopiere & " " & My.Resources.Hafenfotos)
                ' CopyDir returns -1000 when space is short, which also aborts the import. Any
                ' other non-zero result only marks this step as failed.
                Dim iRes As Integer = CopyDir(strQuellpfad_Hafenfotos, "*.*", strZielPfad_Hafenfotos)
                If iRes = -1000 Then
                    blnFehler = True
                    blnAbbruch = True
                ElseIf iRes <> 0 Then
                    blnFehler = True
                End If
            End If

            If Not blnFehler Then
                If Not blnHafenFoto Then
                    lblHafenfotos.Text = My.Resources.Hafenfotos & ": " & My.Resources.Ergebnis_NichtVorhanden
                Else
                    lblHafenfotos.Text = My.Resources.Hafenfotos & ": " & My.Resources.Ergebnis_Ok
                End If
            Else
                lblHafenfotos.Text = My.Resources.Hafenfotos & ": " & My.Resources.Ergebnis_Fehler
            End If
            lblHafenfotos.Visible = True
            Me.Refresh()

            ' A photo failure without the space condition does not stop the later steps.
            If blnAbbruch Then GoTo Abbruch

            '== STEP 2: HAFENKARTEN ==
            lblHafenhandbuch.Text = My.Resources.Hafenkarten & ": " & My.Resources.Status_Installation & "..."
            lblHafenhandbuch.Visible = True
            Me.Refresh()

            blnFehler = False
            ' The harbour step writes to the harbour database in VistaCore.Path, opened
            ' read-write.
            Dim strZiel_DBHafenHabu As String = VistaCore.Path.DB_HafenHabu

            Statustext(My.Resources.Aktion_OeffnenDatenbank)
            If Not OpenDatabase(cnnZ, strZiel_DBHafenHabu, strWorkgroup, cstrUsername, cstrPassword, False) Then
                blnFehler = True
            Else

                Statustext(My.Resources.Aktion_AbgleichTabelle)
                ' First replaces every hafen1 row whose Hafenname occurs in the source, then
                ' copies the harbour images, then applies the source's deletion list. Each later
                ' action runs only if the one before succeeded.
                If Not AbgleichTabelle(cnnQ, cnnZ, "hafen1", "Hafenname") Then
                    blnFehler = True
                Else
                    Statustext(My.Resources.Kopiere & " " & My.Resources.Hafenkarten)
                    Dim iRes As Integer
                    ' Harbour images from PLAENE go into the same Detailplaene folder as the
                    ' detail plans.
                    iRes = Copy_Hafenkarten(cnnQ, strPfad_Quelle & "\PLAENE", VistaCore.Path.Detailplaene, 0)
                    If iRes = -1000 Then
                        blnFehler = True
                        blnAbbruch = True
                    ElseIf iRes <> 0 Then
                        blnFehler = True
                    Else
                        Statustext(My.Resources.Aktion_LoeschenAlterEintraege)
                        If Not Delete_Hafenkarten(cnnQ, cnnZ) Then blnFehler = True
                    End If

                End If

            End If
            If Not blnFehler Then
                lblHafenhandbuch.Text = My.Resources.Hafenkarten & ": " & My.Resources.Ergebnis_Ok
            Else
                lblHafenhandbuch.Text = My.Resources.Hafenkarten & ": " & My.Resources.Ergebnis_Fehler
            End If
            lblHafenhandbuch.Visible = True
            Me.Refresh()

            ' Closes the target connection so the next step can reopen the same object on another
            ' database. Close errors are ignored.
            Try
                cnnZ.Close()
            Catch ex As Exception

            End Try
            If blnAbbruch Then GoTo Abbruch

            '== STEP 3: DETAILPLÄNE ==
            lblDetailplaene.Text = My.Resources.Detailplaene & ": " & My.Resources.Status_Installation & "..."
            lblDetailplaene.Visible = True
            Me.Refresh()

            blnFehler = False
            ' The detail-plan step copies the image files before syncing the detail1 rows, the
            ' reverse of the harbour step's order.
            Dim strZiel_DBDetailPlan As String = VistaCore.Path.DB_DetailPlan

            Statustext(My.Resources.Aktion_OeffnenDatenbank)
            If Not OpenDatabase(cnnZ, strZiel_DBDetailPlan, strWorkgroup, cstrUsername, cstrPassword, False) Then
                blnFehler = True
            Else
                Statustext(My.Resources.Kopiere & " " & My.Resources.Detailplaene)
                Dim iRes As Integer = Copy_Detailplaene(cnnQ, strPfad_Quelle & "\PLAENE", VistaCore.Path.Detailplaene, 0)
                If iRes = -1000 Then
                    blnFehler = True
                    blnAbbruch = True
                ElseIf iRes <> 0 Then
                    blnFehler = True
                Else
                    Statustext(My.Resources.Aktion_AbgleichTabelle)
                    ' detail1 rows are matched on DetailKarteName, then the rows named in
                    ' Detailloeschen are removed.
                    If Not AbgleichTabelle(cnnQ, cnnZ, "detail1", "DetailKarteName") Then
                        blnFehler = True
                    Else
                        Statustext(My.Resources.Aktion_LoeschenAlterEintraege)
                        If Not Delete_Detailplaene(cnnQ, cnnZ) Then blnFehler = True
                    End If
                End If
            End If
            If Not blnFehler Then
                lblDetailplaene.Text = My.Resources.Detailplaene & ": " & My.Resources.Ergebnis_Ok
            Else
                lblDetailplaene.Text = My.Resources.Detailplaene & ": " & My.Resources.Ergebnis_Fehler
            End If
            lblDetailplaene.Visible = True
            Me.Refresh()

            Try
                cnnZ.Close()
            Catch ex As Exception

            End Try
            If blnAbbruch Then GoTo Abbruch

            '== STEP 4: KARTEN ==
            lblKarten.Text = My.Resources.Navigationskarten & ": " & My.Resources.Status_Installation & "..."
            lblKarten.Visible = True
            Me.Refresh()

            blnFehler = False
            Dim strZiel_DBKarten As String = VistaCore.Path.DB_Karten

            Statustext(My.Resources.Aktion_OeffnenDatenbank)
            If Not OpenDatabase(cnnZ, strZiel_DBKarten, strWorkgroup, cstrUsername, cstrPassword, False) Then
                blnFehler = True
            Else
                Statustext(My.Resources.Kopiere & " " & My.Resources.Navigationskarten)
                ' The chart folder is created on demand so CopyDir always has a target.
                If Not Directory.Exists(VistaCore.Path.Karten) Then
                    Directory.CreateDirectory(VistaCore.Path.Karten)
                End If
                ' Copies every file in the source KARTEN folder flat into the chart folder. The
                ' database work runs only after the files are in place, because Import_Karten
                ' activates charts by the files it finds there.
                Dim iRes As Integer = CopyDir(strPfad_Quelle & "\KARTEN", "*.*", VistaCore.Path.Karten)
                If iRes = -1000 Then
                    blnFehler = True
                    blnAbbruch = True
                ElseIf iRes <> 0 Then
                    ' Each database action runs only if the previous one succeeded. Update_Datum's
                    ' result does not affect the label.
                    blnFehler = True
                ElseIf Not Import_Karten(cnnQ, cnnZ) Then
                    blnFehler = True
                ElseIf Not Copy_Katalog(cnnQ, cnnZ) Then
                    blnFehler = True
                Else
                    Call Update_Datum(cnnQ, cnnZ)
                End If
            End If
            If Not blnFehler Then
                lblKarten.Text = My.Resources.Navigationskarten & ": " & My.Resources.Ergebnis_Ok
            Else
                lblKarten.Text = My.Resources.Navigationskarten & ": " & My.Resources.Ergebnis_Fehler
            End If
            lblKarten.Visible = True
            Me.Refresh()

            Try
                cnnZ.Close()
            Catch ex As Exception

            End Try
            If blnAbbruch Then GoTo Abbruch

            '== STEP 5: WEGPUNKTE ==
            lblWegpunkte.Text = My.Resources.Wegpunkte & ": " & My.Resources.Status_Installation & "..."
            lblWegpunkte.Visible = True
            Me.Refresh()

            blnFehler = False
            Dim strZiel_DBWPRouten As String = VistaCore.Path.DB_WPRouten

            Statustext(My.Resources.Aktion_OeffnenDatenbank)
            If Not OpenDatabase(cnnZ, strZiel_DBWPRouten, strWorkgroup, cstrUsername, cstrPassword, False) Then
                blnFehler = True
            Else
                ' Only catalog waypoints are replaced. Rows flagged WP_Selbst stay in the target.
                If Not Import_Wegpunkte(cnnQ, cnnZ) Then
                    blnFehler = True
                End If
            End If
            If Not blnFehler Then
                lblWegpunkte.Text = My.Resources.Wegpunkte & ": " & My.Resources.Ergebnis_Ok
            Else
                lblWegpunkte.Text = My.Resources.Wegpunkte & ": " & My.Resources.Ergebnis_Fehler
            End If
            lblWegpunkte.Visible = True
            Me.Refresh()

            Try
                cnnZ.Close()
            Catch ex As Exception

            End Try
            If blnAbbruch Then GoTo Abbruch

            ' The source connection must be closed before its file can be deleted. Deletion errors
            ' are ignored and leave the copy in place.
            cnnQ.Close()

            Try
                If File.Exists(strPfad_Ziel & "\" & strSatzDB_Name) Then
                    File.SetAttributes(strPfad_Ziel & "\" & strSatzDB_Name, FileAttributes.Normal)
                    File.Delete(strPfad_Ziel & "\" & strSatzDB_Name)
                End If
            Catch ex As Exception

            End Try

            '== STEP 7: FREISCHALTUNG ==
            lblFreischaltung.Text = My.Resources.Freischaltung & ": " & My.Resources.Status_Installation & "..."
            lblFreischaltung.Visible = True
            Me.Refresh()

            ' Without the unlock program this step is reported as OK without doing anything.
            If blnSpecial Then
                blnFehler = Not SatzDecodierung(strPfad_Quelle & "\KARTEN")
            Else
                blnFehler = False
            End If
            If Not blnFehler Then
                lblFreischaltung.Text = My.Resources.Freischaltung & ": " & My.Resources.Ergebnis_Ok
            Else
                lblFreischaltung.Text = My.Resources.Freischaltung & ": " & My.Resources.Ergebnis_Fehler
            End If
            Me.Refresh()

            '== STEP 8: KOMPRIMIEREN DER DATENBANKEN ==
            blnFehler = False

            If Not blnFehler Then
                blnFehler = Not CompactDatabase(VistaCore.Path.DB_Karten)
            End If
            If Not blnFehler Then
                blnFehler = Not CompactDatabase(VistaCore.Path.DB_DetailPlan)
            End If
            If Not blnFehler Then
                blnFehler = Not CompactDatabase(VistaCore.Path.DB_HafenHabu)
            End If
            If Not blnFehler Then
                blnFehler = Not CompactDatabase(VistaCore.Path.DB_WPRouten)
            End If

            '== STEP 9: KATALOGKARTEN ==
            lblKatalogupdate.Text = My.Resources.Katalogkarten & ": " & My.Resources.Status_Installation & "..."
            lblKatalogupdate.Visible = True
            Statustext(My.Resources.Aktion_Katalogkarten)
            Statuswert(0, 100)
            Me.Refresh()
            ' Catalog charts are refreshed through cChartImport after all databases are compacted.
            blnFehler = Not cChartImport.Update_Katalogkarten()
            If Not blnFehler Then
                lblKatalogupdate.Text = My.Resources.Katalogkarten & ": " & My.Resources.Ergebnis_Ok
            Else
                lblKatalogupdate.Text = My.Resources.Katalogkarten & ": " & My.Resources.Ergebnis_Fehler
            End If
            Me.Refresh()

            '== PROCESSING COMPLETE ==
            Statustext(My.Resources.Installtion_Fertig)
            btnOk.Visible = True
            blnBusy = False
            progBar.Visible = False

            Return True

' Every GoTo Abbruch lands here. The form shows the abort text but stays open with OK visible. It
' returns True so timStart_Tick does not close it.
Abbruch:    '== ERROR HANDLER ==
            Statustext(My.Resources.Installation_Abbruch)
            btnOk.Visible = True
            blnBusy = False
            Return True
        Finally
            ' Runs on every return, including the early low-space return before the connections
            ' exist. That is why each connection is checked for Nothing before Close.
            timRefresh.Enabled = False
            Try
                If Not cnnZ Is Nothing Then cnnZ.Close()
                If Not cnnQ Is Nothing Then cnnQ.Close()
            Catch ex As Exception

            End Try
        End Try
    End Function

    '== FORM EVENTS ==
    Private Sub frmDKImport_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only close requests arriving as UserClosing are refused, and only while blnBusy is set.
        If e.CloseReason = CloseReason.UserClosing AndAlso blnBusy Then
            '== USER CLOSING WHILE BUSY ==
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Waits 500 ms so the form is painted before the blocking import starts.
    ''' </summary>
    Private Sub frmImport_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        timStart.Interval = 500
        timStart.Enabled = True
    End Sub

    Private Sub timStart_Tick(sender As System.Object, e As System.EventArgs) Handles timStart.Tick
        ' The timer is disabled first. Otherwise the DoEvents calls inside Import could let it
        ' tick again and start a second import.
        timStart.Enabled = False
        If Not Import() Then Me.Close()
    End Sub

    '== AUFGABE: DATENSÄTZE ZÄHLEN ==
    Private Function getRecAnzahl(cmd As OleDbCommand) As Integer
        Dim rec As Integer = 0
        Try
            Dim rdr As OleDbDataReader
            rdr = cmd.ExecuteReader()
            Do While rdr.Read
                rec += 1
            Loop
            rdr.Close()
        Catch ex As Exception

        End Try
        Return rec
    End Function

    ''' <summary>
    ''' Replaces target rows by key. For each source row it deletes target rows with the same key
    ''' value, then appends all source rows through CopyTabelle. A key that occurs twice in the
    ''' source is deleted twice harmlessly and inserted twice. Target rows whose key is not in the
    ''' source are kept. Table and field names are placed into the SQL text as given.
    ''' </summary>
    Private Function AbgleichTabelle(conQuelle As OleDbConnection, conZiel As OleDbConnection, strTabelle As String, strSchluesselfeld As String) As Boolean
        '== VARIABLES ==
        Dim fSuccess As Boolean = False

        Try
            '== COUNT RECORDS ==
            Dim cmdQ As New OleDbCommand("Select * From " & strTabelle, conQuelle)
            Dim intRecCount As Integer = getRecAnzahl(cmdQ)
            ' The command runs a second time for the actual reading, after getRecAnzahl has closed
            ' its own reader.
            Dim drQ As OleDbDataReader = cmdQ.ExecuteReader()

            '== COMMAND OBJEKT ERZEUGEN ==
            Dim cmdZ As New OleDbCommand
            cmdZ.Connection = conZiel
            Dim lCnt As Long = 0
            Do While drQ.Read
                Call Statuswert(lCnt + 1, intRecCount)
                '== SATZ LÖSCHEN ==
                Dim strWert As String = drQ(strSchluesselfeld).ToString
                ' Jet OLE DB binds "?" placeholders by position, so the parameter name "@Wert" is
                ' only a label. The key is sent as a string.
                cmdZ.CommandText = "DELETE FROM " & strTabelle & " WHERE " & strSchluesselfeld & "=?"
                cmdZ.Parameters.Clear()
                cmdZ.Parameters.AddWithValue("@Wert", strWert)
                cmdZ.ExecuteNonQuery()
                lCnt += 1
            Loop
            drQ.Close()
            drQ = Nothing

            ' Any exception in the delete loop or in CopyTabelle comes back as False.
            If Not CopyTabelle(conQuelle, conZiel, strTabelle) Then Return False

            '== FUNCTION RESULT ==
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends rows from the source table, optionally filtered, to the same table in the target. It
    ''' fills the whole target table into a DataSet, adds each source row as a new DataRow by column
    ''' name, and lets the command builder's INSERT write only the added rows. A source column
    ''' missing in the target throws, and the exception reaches the caller's Catch.
    ''' </summary>
    Private Function CopyTabelle(conQuelle As OleDbConnection, conZiel As OleDbConnection, strTabelle As String, Optional ByVal strFilter As String = "") As Boolean
        Dim cmdBld As OleDbCommandBuilder
        Dim memReader As OleDbDataReader
        Dim memDat As DataTable
        Dim memNewRow As DataRow
        Dim dscontainer As DataSet
        Dim dadapter As OleDbDataAdapter
        Dim strFeldname As String
        Dim cmdSQL As OleDbCommand
        Dim intIdx As Integer

        '== MEMORY DATA READER ERÖFFNEN ==
        If Len(Trim(strFilter)) > 0 Then
            cmdSQL = New OleDbCommand("SELECT * FROM " & strTabelle & " WHERE " & strFilter, conQuelle)
        Else
            cmdSQL = New OleDbCommand("SELECT * FROM " & strTabelle, conQuelle)
        End If
        ' The row count uses the same filter as the copy, so progress runs from 1 to the number of
        ' rows copied.
        Dim intRecCount As Integer = getRecAnzahl(cmdSQL)
        memReader = cmdSQL.ExecuteReader()

        '== DATA ADAPTER ERÖFFNEN ==
        dadapter = New OleDbDataAdapter("SELECT * FROM " & strTabelle, conZiel)
        cmdBld = New OleDbCommandBuilder(dadapter)

        '== MEMORY DATA CONTAINER ERZEUGEN == 
        dscontainer = New DataSet
        dadapter.Fill(dscontainer, strTabelle)
        memDat = dscontainer.Tables(strTabelle)

        '== DATEN IN MEMORY TABLE SCHREIBEN ==
        intIdx = 0
        Do While memReader.Read
            Call Statuswert(intIdx + 1, intRecCount)
            memNewRow = memDat.NewRow
            Dim i As Integer
            For i = 0 To memReader.FieldCount - 1
                strFeldname = memReader.GetName(i)
                ' Values are matched by column name, not position, so the two tables may order
                ' their columns differently.
                memNewRow(strFeldname) = memReader(i)
            Next i
            memDat.Rows.Add(memNewRow)
            intIdx += 1
        Loop
        memReader.Close()

        '== DATEN IN ZIELTABELLE KOPIEREN ==
        dadapter.Update(memDat)

        '== FREIGEBEN ==
        dscontainer.Dispose()
        dadapter.Dispose()

        '== FUNCTION SUCCESSFULL FINISHED ==
        Return True
    End Function

    ''' <summary>
    ''' Copies the files matching strFilter directly in strQuellDir, without subfolders, into
    ''' strZielDir, overwriting existing files. It returns 0 on success and -1000 after showing a
    ''' message when the total size exceeds the free space. It returns -1 on any exception, such as
    ''' a missing source folder.
    ''' </summary>
    Private Function CopyDir(strQuellDir As String, strFilter As String, strZielDir As String) As Integer
        '== VARIABLES ==
        Dim strFiles() As String
        Dim idx As Integer
        Dim strName As String

        '== ERROR HANDLING ==
        Try

            strName = ""


            '== PROZESSREPORT ANZEIGEN ==
            strFiles = Directory.GetFiles(strQuellDir, strFilter)
            ' Number of files for the progress bar. An empty folder gives 0 and the copy loop does
            ' not run.
            Dim intSrcFiles As Integer = strFiles.GetUpperBound(0) - strFiles.GetLowerBound(0) + 1

            '== PROGRESS EVENT QUEUE ABARBEITEN ==
            Application.DoEvents()

            '== CALCULATE TRANSFER LENGTH ==
            Dim lSize As Long = 0
            Dim fiSrc As FileInfo
            For idx = strFiles.GetLowerBound(0) To strFiles.GetUpperBound(0)
                fiSrc = New FileInfo(strFiles(idx))
                lSize += fiSrc.Length
            Next

            '== CHECK FREE DISK SPACE ==
            Dim lFrei As Long = FreierSpeicher(strZielDir)
            ' Compares bytes to bytes. Only the message converts the free space to MB, and it
            ' names the drive by the first character of the target path.
            If lFrei < lSize Then
                Dim strMsg As String = My.Resources.Msg_ZuWenigSpeicher2
                lFrei = CLng(lFrei / 1024 / 1024)
                strMsg = strMsg.Replace("%FREI", lFrei.ToString)
                strMsg = strMsg.Replace("%LW", strZielDir.Substring(0, 1))
                '== INSUFFICIENT DISK SPACE ==
                Msg_DK.Message(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                '== ERROR CONDITION ==
                Return -1000
            End If

            '== PROGRESS EVENT QUEUE ABARBEITEN ==
            Application.DoEvents()


            '== DATEIEN KOPIEREN==
            For idx = strFiles.GetLowerBound(0) To strFiles.GetUpperBound(0)
                '== PROZESSREPORT ANZEIGEN ==
                Statuswert(idx + 1, intSrcFiles)

                strName = Path.GetFileName(strFiles(idx))
                ' An existing read-only target file is set to Normal first, because File.Copy with
                ' overwrite fails on a read-only target.
                If File.Exists(strZielDir & "\" & strName) Then
                    File.SetAttributes(strZielDir & "\" & strName, FileAttributes.Normal)
                End If
                File.Copy(strFiles(idx), strZielDir & "\" & strName, True)
                File.SetAttributes(strZielDir & "\" & strName, FileAttributes.Normal)

                ' Pumps messages every 100 files, starting with the first (idx 0), so the form
                ' repaints and timRefresh can tick during long copies.
                If idx Mod 100 = 0 Then
                    Application.DoEvents()
                End If
            Next idx

            '== FUNCTION SUCCESSFULL FINISHED ==
            Return 0

            '== ERROR HANDLER ==
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Copies the harbour images named in hafen1.Hafenkarte from strVon to strNach in two passes:
    ''' first it sums the file sizes for the space check, then it copies. It returns 0, -1000 when
    ''' space is short (with no message, unlike CopyDir), or -1 on error. A name whose file is
    ''' missing in strVon makes FileInfo.Length throw during sizing, giving -1.
    ''' </summary>
    Private Function Copy_Hafenkarten(conQuelle As OleDbConnection, strVon As String, strNach As String, dFrei As Double) As Integer
        '== ERROR HANDLING ==
        Try

            '== VALIDATE PATH ==
            If strVon.Substring(strVon.Length - 1, 1) <> "\" Then strVon = strVon & "\"
            If Not Directory.Exists(strNach) Then Directory.CreateDirectory(strNach)
            If strNach.Substring(strNach.Length - 1, 1) <> "\" Then strNach = strNach & "\"

            Dim strKartenName As String
            Dim idx As Integer
            Dim cmd As OleDbCommand
            Dim rdr As OleDbDataReader
            Dim fi As FileInfo

            '== STEP 1 : CALC FILE LENGTH ==
            cmd = New OleDbCommand("SELECT * FROM " & "hafen1", conQuelle)
            Dim intRecCount As Integer = getRecAnzahl(cmd)
            rdr = cmd.ExecuteReader
            ' The size total counts every non-empty name, including those the copy pass later
            ' skips because they point outside strNach.
            Dim lSize As Long = 0
            Do While rdr.Read
                strKartenName = rdr("Hafenkarte").ToString
                strKartenName = strKartenName.Trim
                If strKartenName.Length > 0 Then
                    fi = New FileInfo(strVon & strKartenName)
                    lSize += fi.Length
                End If
            Loop
            rdr.Close()


            '== CHECK FREE DISK SPACE ==
            Dim lFrei As Long = FreierSpeicher(strNach)
            If lFrei < lSize Then
                '== INSUFFICIENT DISK SPACE ==
                '== ERROR CONDITION ==
                Return -1000
            End If


            '== COPY BITMAP FILES ==
            idx = 0
            ' The same command is executed again for the copy pass, after the sizing reader was
            ' closed.
            rdr = cmd.ExecuteReader
            Do While rdr.Read
                '== PROZESSREPORT ANZEIGEN ==
                Statuswert(idx + 1, intRecCount)

                '== KARTE KOPIEREN ==
                strKartenName = rdr("Hafenkarte").ToString
                strKartenName = strKartenName.Trim
                ' Names that resolve outside strNach are silently skipped, e.g. "..\a.bmp". Empty
                ' names are skipped as well.
                If strKartenName.Length > 0 AndAlso LiegtImOrdner(strNach, strNach & strKartenName) Then
                    If File.Exists(strNach & strKartenName) Then
                        File.SetAttributes(strNach & strKartenName, FileAttributes.Normal)
                    End If
                    File.Copy(strVon & strKartenName, strNach & strKartenName, True)
                    File.SetAttributes(strNach & strKartenName, FileAttributes.Normal)
                End If

                idx += 1
            Loop
            rdr.Close()

            '== FUNCTION SUCCESSFULL FINISHED ==
            Return 0

            '== ERROR HANDLER ==
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Removes the harbours listed in the source table Hafenloeschen from the target tables Hafen1
    ''' and HafenNotiz. Image files are not deleted.
    ''' </summary>
    Private Function Delete_Hafenkarten(conQuelle As OleDbConnection, conZiel As OleDbConnection) As Boolean
        '== ERROR HANDLING ==
        Try

            Dim aCMD As OleDbCommand
            Dim aREC As OleDbDataReader
            Dim bCMD As OleDbCommand

            aCMD = New OleDbCommand("SELECT * FROM " & "Hafenloeschen", conQuelle)
            Dim intRecCount As Integer = getRecAnzahl(aCMD)
            aREC = aCMD.ExecuteReader

            '== COMMAND OBJEKT ERZEUGEN ==
            bCMD = New OleDbCommand
            bCMD.Connection = conZiel

            Dim intIdx As Integer = 0
            Do While aREC.Read
                '== PROZESSREPORT ANZEIGEN ==
                Statuswert(intIdx + 1, intRecCount)


                '== HAFEN LÖSCHEN ==
                Dim strHafenName As String = aREC("HafenName").ToString
                ' The parameter is set once per row and serves both DELETE statements, since
                ' changing CommandText keeps the Parameters collection.
                bCMD.Parameters.Clear()
                bCMD.Parameters.AddWithValue("@Hafenname", strHafenName)
                bCMD.CommandText = "DELETE FROM Hafen1 WHERE Hafenname=?"
                bCMD.ExecuteNonQuery()
                bCMD.CommandText = "DELETE FROM HafenNotiz WHERE Hafenname=?"
                bCMD.ExecuteNonQuery()
                intIdx += 1
            Loop
            aREC.Close()

            '== FUNCTION SUCCESSFULL FINISHED ==
            Return True

            '== ERROR HANDLER ==
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like Copy_Hafenkarten but on detail1, where each row may name two files,
    ''' DetailKarteName and DetailHintergrundBild. Both are counted for space and copied under the
    ''' same checks.
    ''' </summary>
    Private Function Copy_Detailplaene(conQuelle As OleDbConnection, strVon As String, strNach As String, dFrei As Double) As Integer
        '== ERROR HANDLING ==
        Try

            '== VALIDATE PATH ==
            If strVon.Substring(strVon.Length - 1, 1) <> "\" Then strVon = strVon & "\"
            If Not Directory.Exists(strNach) Then Directory.CreateDirectory(strNach)
            If strNach.Substring(strNach.Length - 1, 1) <> "\" Then strNach = strNach & "\"

            Dim strKartenName As String
            Dim idx As Integer
            Dim cmd As OleDbCommand
            Dim rdr As OleDbDataReader
            Dim fi As FileInfo

            '== STEP 1 : CALC FILE LENGTH ==
            cmd = New OleDbCommand("SELECT * FROM " & "detail1", conQuelle)
            Dim intRecCount As Integer = getRecAnzahl(cmd)
            rdr = cmd.ExecuteReader
            Dim lSize As Long = 0
            Do While rdr.Read
                strKartenName = rdr("DetailKarteName").ToString
                strKartenName = strKartenName.Trim
                If strKartenName.Length > 0 Then
                    fi = New FileInfo(strVon & strKartenName)
                    lSize += fi.Length
                End If
                strKartenName = rdr("DetailHintergrundBild").ToString
                strKartenName = strKartenName.Trim
                If strKartenName.Length > 0 Then
                    fi = New FileInfo(strVon & strKartenName)
                    lSize += fi.Length
                End If
            Loop
            rdr.Close()

            '== CHECK FREE DISK SPACE ==
            Dim lFrei As Long = FreierSpeicher(strNach)
            If lFrei < lSize Then
                '== INSUFFICIENT DISK SPACE ==
                '== ERROR CONDITION ==
                Return -1000
            End If

            '== COPY BITMAP FILES ==
            rdr = cmd.ExecuteReader
            idx = 0
            Do While rdr.Read
                '== PROZESSREPORT ANZEIGEN ==
                Statuswert(idx + 1, intRecCount)

                strKartenName = rdr("DetailKarteName").ToString
                strKartenName = strKartenName.Trim
                If strKartenName.Length > 0 AndAlso LiegtImOrdner(strNach, strNach & strKartenName) Then
                    If File.Exists(strNach & strKartenName) Then
                        File.SetAttributes(strNach & strKartenName, FileAttributes.Normal)
                    End If
                    File.Copy(strVon & strKartenName, strNach & strKartenName, True)
                    File.SetAttributes(strNach & strKartenName, FileAttributes.Normal)
                End If

                strKartenName = rdr("DetailHintergrundBild").ToString
                strKartenName = strKartenName.Trim
                If strKartenName.Length > 0 AndAlso LiegtImOrdner(strNach, strNach & strKartenName) Then
                    If File.Exists(strNach & strKartenName) Then
                        File.SetAttributes(strNach & strKartenName, FileAttributes.Normal)
                    End If
                    File.Copy(strVon & strKartenName, strNach & strKartenName, True)
                    File.SetAttributes(strNach & strKartenName, FileAttributes.Normal)
                End If

                idx += 1
            Loop
            rdr.Close()

            '== FUNCTION SUCCESSFULL FINISHED ==
            Return 0

            '== ERROR HANDLER ==
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Deletes the Detail1 rows whose DetailKarteName is listed in the source table Detailloeschen.
    ''' Plan files stay on disk.
    ''' </summary>
    Private Function Delete_Detailplaene(conQuelle As OleDbConnection, conZiel As OleDbConnection) As Boolean
        '== ERROR HANDLING ==
        Try

            Dim aCMD As OleDbCommand
            Dim aREC As OleDbDataReader
            Dim bCMD As OleDbCommand

            aCMD = New OleDbCommand("SELECT * FROM " & "Detailloeschen", conQuelle)
            Dim intRecCount As Integer = getRecAnzahl(aCMD)
            aREC = aCMD.ExecuteReader

            '== COMMAND OBJEKT ERZEUGEN ==
            bCMD = New OleDbCommand
            bCMD.Connection = conZiel

            Dim intIdx As Integer = 0
            Do While aREC.Read
                '== PROZESSREPORT ANZEIGEN ==
                Statuswert(intIdx + 1, intRecCount)

                '== DETAILPLAN LÖSCHEN ==
                Dim strKartenName As String = aREC("DetailKarteName").ToString
                bCMD.CommandText = "DELETE FROM Detail1 WHERE DetailKarteName=?"
                bCMD.Parameters.Clear()
                bCMD.Parameters.AddWithValue("@DetailKarteName", strKartenName)
                bCMD.ExecuteNonQuery()
                intIdx += 1
            Loop
            aREC.Close()

            '== FUNCTION SUCCESSFULL FINISHED ==
            Return True

            '== ERROR HANDLER ==
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Refreshes the chart tables in seven steps. It replaces Karten rows by KartenName, fills
    ''' missing navigation coordinates, replaces Nachbarn rows and resolves their IDs, deletes chart
    ''' files listed in Kartenloeschen, and finally sets KarteAktiv from the files present in the
    ''' chart folder. Any exception is shown in a message box and returns False.
    ''' </summary>
    Private Function Import_Karten(conQuelle As OleDbConnection, conZiel As OleDbConnection) As Boolean
        '== VARIABLES ==
        Dim fSuccess As Boolean = False

        '== ERROR HANDLING ==
        Try

            '== STEP 1: LÖSCHEN DER DATENSÄTZE ==
            Statustext(My.Resources.Aktion_LoeschenAlterEintraege)

            Dim strWert As String
            ' Deletes target Karten rows whose KartenName occurs in the source, so the inserts
            ' below do not duplicate them.
            Dim cmdQ As New OleDbCommand("SELECT KartenName FROM Karten", conQuelle)
            Dim intRecCount As Integer = getRecAnzahl(cmdQ)
            Dim drQ As OleDbDataReader = cmdQ.ExecuteReader()

            '== COMMAND OBJEKT ERZEUGEN ==
            Dim cmdZ As New OleDbCommand
            cmdZ.Connection = conZiel
            Dim lCnt As Long = 0
            Do While drQ.Read
                Call Statuswert(lCnt + 1, intRecCount)
                '== SATZ LÖSCHEN ==
                strWert = drQ("KartenName").ToString
                cmdZ.CommandText = "DELETE FROM Karten WHERE KartenName=?"
                cmdZ.Parameters.Clear()
                cmdZ.Parameters.AddWithValue("@KartenName", strWert)
                cmdZ.ExecuteNonQuery()
                lCnt += 1
            Loop
            drQ.Close()

            Application.DoEvents()

            '== STEP 2: EINFÜGEN DER ZEILEN ==
            Statustext(My.Resources.Aktion_UebernahmeNeuerEintraege)

            ' COMMAND BUILDER ERZEUGEN
            Dim strFeldName As String
            Dim ObjAdapter As OleDbDataAdapter
            Dim objCmdBld As OleDbCommandBuilder
            Dim memReader As OleDbDataReader
            Dim memDat As DataTable
            Dim memNewRow As DataRow
            Dim dscontainer As DataSet
            Dim intID As Integer
            ' CREATE DATA TABLES
            ObjAdapter = New OleDbDataAdapter("SELECT * FROM Karten", conZiel)
            objCmdBld = New OleDbCommandBuilder(ObjAdapter)
            dscontainer = New DataSet
            ObjAdapter.Fill(dscontainer, "Karten")
            memDat = dscontainer.Tables("Karten")
            ' COPY RECORD
            cmdQ.CommandText = "SELECT * FROM Karten"
            memReader = cmdQ.ExecuteReader()
            Dim intIdx As Integer = 0
            Do While memReader.Read
                Call Statuswert(intIdx + 1, intRecCount)
                memNewRow = memDat.NewRow
                Dim i As Integer
                For i = 0 To memReader.FieldCount - 1
                    strFeldName = memReader.GetName(i)
                    memNewRow(strFeldName) = memReader(i)
                Next i

                ' A missing or null Gesamtkartenname takes the first four characters of
                ' KartenName, e.g. "AB12west.png" gives "AB12". A KartenName shorter than four
                ' characters throws and ends the import of charts with False.
                If memNewRow("Gesamtkartenname").ToString = "" Then
                    strWert = memReader("KartenName").ToString
                    Dim strName As String = strWert.Substring(0, 4)
                    memNewRow("Gesamtkartenname") = strName
                End If

                memDat.Rows.Add(memNewRow)
                intIdx += 1
            Loop
            memReader.Close()

            ' SAVE DATA
            Application.DoEvents()
            ' Only the rows added above are sent. Rows loaded by Fill are unchanged and produce no
            ' statements.
            ObjAdapter.Update(memDat)
            dscontainer.Dispose()
            ObjAdapter.Dispose()
            Application.DoEvents()

            ' LÄNGENGRAD / ORIGINAL LÄNGENGRAD NACHFÜHREN
            cmdZ = New OleDbCommand
            cmdZ.Connection = conZiel
            ' Each _Nav coordinate that is still null copies its base value. Values already set in
            ' the target are kept.
            cmdZ.CommandText = "Update Karten Set GeoLaengeOL_Nav = GeoLaengeOL Where GeoLaengeOL_Nav is null "
            cmdZ.ExecuteNonQuery()
            cmdZ.CommandText = "Update Karten Set GeoBreiteOL_Nav = GeoBreiteOL Where GeoBreiteOL_Nav is null "
            cmdZ.ExecuteNonQuery()
            cmdZ.CommandText = "Update Karten Set GeoLaengeUR_Nav = GeoLaengeUR Where GeoLaengeUR_Nav is null "
            cmdZ.ExecuteNonQuery()
            cmdZ.CommandText = "Update Karten Set GeoBreiteUR_Nav = GeoBreiteUR Where GeoBreiteUR_Nav is null "
            cmdZ.ExecuteNonQuery()

            Application.DoEvents()

            '== STEP 3: LÖSCHEN DER NACHBARSCHAFTSDATEN ==
            Statustext(My.Resources.Aktion_LoeschenAlterEintraege)

            ' Neighbour rows are replaced per chart (Karte), like the Karten rows above.
            cmdQ = New OleDbCommand("SELECT Karte FROM Nachbarn", conQuelle)
            intRecCount = getRecAnzahl(cmdQ)
            drQ = cmdQ.ExecuteReader()

            '== COMMAND OBJEKT ERZEUGEN ==
            cmdZ.Connection = conZiel
            lCnt = 0
            Do While drQ.Read
                Call Statuswert(lCnt + 1, intRecCount)
                '== SATZ LÖSCHEN ==
                strWert = drQ("Karte").ToString
                cmdZ.CommandText = "DELETE FROM Nachbarn WHERE Karte=?"
                cmdZ.Parameters.Clear()
                cmdZ.Parameters.AddWithValue("@Karte", strWert)
                cmdZ.ExecuteNonQuery()
                lCnt += 1
            Loop
            drQ.Close()

            Application.DoEvents()

            '== STEP 4: EINFÜGEN DER NACHBARSCHAFTSDATEN ==
            Statustext(My.Resources.Aktion_UebernahmeNeuerEintraege)
            ' COMMAND BUILDER ERZEUGEN
            ObjAdapter = New OleDbDataAdapter("SELECT * FROM Nachbarn", conZiel)
            objCmdBld = New OleDbCommandBuilder(ObjAdapter)
            ' The Nachbarn table is filled into the same DataSet object under its own table name.
            ObjAdapter.Fill(dscontainer, "Nachbarn")
            memDat = dscontainer.Tables("Nachbarn")
            Application.DoEvents()
            ' COPY RECORD
            cmdQ.CommandText = "SELECT * FROM Nachbarn"
            memReader = cmdQ.ExecuteReader()
            intIdx = 0
            Do While memReader.Read
                Call Statuswert(intIdx + 1, intRecCount)
                memNewRow = memDat.NewRow
                Dim i As Integer
                For i = 0 To memReader.FieldCount - 1
                    strFeldName = memReader.GetName(i)
                    memNewRow(strFeldName) = memReader(i)
                Next i
                ' The ID column is taken from the target Karten row with this name. That only
                ' works because the Karten inserts above have already been saved. A name not found
                ' gives -1.
                strWert = memReader("Karte").ToString
                intID = KartenIDByName(conZiel, strWert)
                memNewRow("ID") = intID
                memDat.Rows.Add(memNewRow)
                intIdx += 1
                If intIdx Mod 100 = 0 Then
                    Application.DoEvents()
                End If
            Loop
            memReader.Close()
            '== SAVE DATA
            ObjAdapter.Update(memDat)
            dscontainer.Dispose()
            ObjAdapter.Dispose()
            Application.DoEvents()

            '== STEP 5: NACHBARN-IDs FORTSCHREIBEN ==
            Statustext(My.Resources.Aktion_AbgleichNachbarn)
            Dim cmdUpdate As New OleDbCommand
            cmdUpdate.Connection = conZiel
            Dim strSQL As String
            Statuswert(1, 8)
            ' Eight joins resolve the neighbour names in columns A to H to Karten IDs, one per
            ' column, with progress 1 to 8 of 8. Names without a matching chart keep their
            ' previous *_ID value.
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.A = Karten.KartenName) " & _
                     "Set Nachbarn.A_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Statuswert(2, 8)
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.B = Karten.KartenName) " & _
                     "Set Nachbarn.B_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Statuswert(3, 8)
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.C = Karten.KartenName) " & _
                     "Set Nachbarn.C_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Statuswert(4, 8)
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.D = Karten.KartenName) " & _
                     "Set Nachbarn.D_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Statuswert(5, 8)
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.E = Karten.KartenName) " & _
                     "Set Nachbarn.E_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Statuswert(6, 8)
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.F = Karten.KartenName) " & _
                     "Set Nachbarn.F_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Statuswert(7, 8)
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.G = Karten.KartenName) " & _
                     "Set Nachbarn.G_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Statuswert(8, 8)
            strSQL = "Update Nachbarn " & _
                     "Inner Join Karten ON (Nachbarn.H = Karten.KartenName) " & _
                     "Set Nachbarn.H_ID = Karten.ID"
            cmdUpdate.CommandText = strSQL
            cmdUpdate.ExecuteNonQuery()

            Application.DoEvents()

            '== STEP 6: LÖSCHEN VON KARTEN ALS SONDERBEDINGUNG ==
            Statustext(My.Resources.Aktion_LoeschenAlterEintraege)

            ' Chart files listed in Kartenloeschen are deleted from the chart folder. Their Karten
            ' rows stay, and they become inactive in step 7 because the file is gone.
            cmdQ = New OleDbCommand("SELECT * FROM Kartenloeschen", conQuelle)
            intRecCount = getRecAnzahl(cmdQ)
            drQ = cmdQ.ExecuteReader()

            lCnt = 0
            Dim strKartenName As String
            Do While drQ.Read
                Call Statuswert(lCnt + 1, intRecCount)
                '== KARTE LÖSCHEN ==
                strKartenName = drQ("Kartenname").ToString
                If strKartenName.Length > 0 Then
                    strKartenName = VistaCore.Path.Karten & "\" & strKartenName
                    ' A file is deleted only when it exists and its name stays inside the chart
                    ' folder, so a name such as "..\x" deletes nothing.
                    If File.Exists(strKartenName) AndAlso LiegtImOrdner(VistaCore.Path.Karten & "\", strKartenName) Then File.Delete(strKartenName)
                End If
                lCnt += 1
            Loop
            drQ.Close()

            Application.DoEvents()

            '== STEP 7: AKTIVIEREN & DEAKTIVIEREN DER KARTEN ==
            Statustext(My.Resources.Aktion_Aktivierung)
            cmdUpdate.Connection = conZiel
            ' All charts are first set inactive, then each file found in the chart folder
            ' reactivates the row with that exact file name. KarteAktiv therefore matches the
            ' folder contents. For example, with files a.png and b.png only those two rows end up
            ' True.
            cmdUpdate.CommandText = "UPDATE Karten SET KarteAktiv = FALSE"
            cmdUpdate.ExecuteNonQuery()

            Application.DoEvents()

            Dim strTestKart As String = ""
            Dim strKartenVorhanden() As String = Directory.GetFiles(VistaCore.Path.Karten)
            intRecCount = strKartenVorhanden.GetUpperBound(0) - strKartenVorhanden.GetLowerBound(0) + 1
            For intIdx = strKartenVorhanden.GetLowerBound(0) To strKartenVorhanden.GetUpperBound(0)
                Call Statuswert(intIdx + 1, intRecCount)
                strKartenName = Path.GetFileName(strKartenVorhanden(intIdx))
                cmdUpdate.CommandText = "UPDATE Karten SET KarteAktiv = TRUE WHERE KartenName=?"
                cmdUpdate.Parameters.Clear()
                cmdUpdate.Parameters.AddWithValue("@KartenName", strKartenName)
                cmdUpdate.ExecuteNonQuery()
            Next

            Application.DoEvents()


            '== RESULT ==
            fSuccess = True
            Return True

        Catch ex As Exception
            ' Shows the full exception text to the user before reporting failure.
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the first Karten row with this name, or -1 when there is none or the query
    ''' fails.
    ''' </summary>
    Private Function KartenIDByName(con As OleDbConnection, strKartenName As String) As Integer
        '== ERROR HANDLING ==
        Try
            Dim intKartenID As Integer = -1
            Dim strSQL As String = "SELECT ID FROM Karten Where KartenName=?"
            Dim cmdID As New OleDbCommand(strSQL, con)
            cmdID.Parameters.AddWithValue("@KartenName", strKartenName)
            Dim recID As OleDbDataReader
            recID = cmdID.ExecuteReader
            If recID.Read Then intKartenID = CInt(recID("ID"))
            recID.Close()

            Return intKartenID
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Replaces catalog entries by number. Every Katalog row whose KatalogNr appears in the source
    ''' is deleted from the target, then all source rows are appended through an adapter in the same
    ''' way as CopyTabelle.
    ''' </summary>
    Private Function Copy_Katalog(conQuelle As OleDbConnection, conZiel As OleDbConnection) As Boolean

        '== VARIABLES ==
        Dim fSuccess As Boolean = False

        '== ERROR HANDLING ==
        Try
            '== STEP 1: KATALOG LÖSCHEN ==
            Statustext(My.Resources.Aktion_AbgleichKataloge)

            Dim cmdQ As New OleDbCommand("SELECT * FROM Katalog", conQuelle)
            Dim intRecCount As Integer = getRecAnzahl(cmdQ)
            Dim memReader As OleDbDataReader = cmdQ.ExecuteReader()

            Dim lCnt As Long = 0
            '== COMMAND OBJEKT ERZEUGEN ==
            Dim cmdZ As New OleDbCommand
            cmdZ.Connection = conZiel
            Dim intKatalogNr As Integer
            Do While memReader.Read
                Call Statuswert(lCnt + 1, intRecCount)
                lCnt += 1
                ' CInt makes the number numeric before it goes into the SQL text. A non-numeric or
                ' empty KatalogNr throws and returns False.
                intKatalogNr = CInt(memReader("KatalogNr").ToString)
                cmdZ.CommandText = "DELETE FROM Katalog WHERE KatalogNr=" & intKatalogNr
                cmdZ.ExecuteNonQuery()
            Loop
            memReader.Close()

            '== COMMAND BUILDER ERZEUGEN ==
            Dim strFeldName As String
            Dim intIdx As Integer
            Dim ObjAdapter As OleDbDataAdapter
            Dim objCmdBld As OleDbCommandBuilder
            Dim memDat As DataTable
            Dim memNewRow As DataRow
            Dim dscontainer As DataSet
            ' CREATE DATA TABLES
            ObjAdapter = New OleDbDataAdapter("SELECT * FROM Katalog", conZiel)
            objCmdBld = New OleDbCommandBuilder(ObjAdapter)
            dscontainer = New DataSet
            ObjAdapter.Fill(dscontainer, "Katalog")
            memDat = dscontainer.Tables("Katalog")
            ' COPY RECORD
            memReader = cmdQ.ExecuteReader()
            lCnt = 0
            Do While memReader.Read
                Call Statuswert(lCnt + 1, intRecCount)
                memNewRow = memDat.NewRow
                For intIdx = 0 To memReader.FieldCount - 1
                    strFeldName = memReader.GetName(intIdx)
                    memNewRow(strFeldName) = memReader(intIdx)
                Next intIdx
                memDat.Rows.Add(memNewRow)
                lCnt += 1
            Loop
            memReader.Close()

            ' SAVE DATA
            ObjAdapter.Update(memDat)
            dscontainer.Dispose()
            ObjAdapter.Dispose()

            Return True

        Catch ex As Exception

            Return False

        End Try
    End Function

    ''' <summary>
    ''' Reads the latest Datum from the source Stand table into a local. It returns True when that
    ''' works and False on any error, e.g. a null maximum, because CDate cannot convert a DB null.
    ''' </summary>
    Private Function Update_Datum(conQuelle As OleDbConnection, conZiel As OleDbConnection) As Boolean
        '== ERROR HANDLING ==
        Try
            '== STEP 1: ERMITTLE LIEFERDATUM ==
            Dim cmdQ As OleDbCommand
            cmdQ = New OleDbCommand("Select Max(Datum) as Datum From Stand", conQuelle)
            Dim rdQ As OleDbDataReader
            Dim datLiefer As DateTime
            rdQ = cmdQ.ExecuteReader()
            If rdQ.Read Then
                datLiefer = CDate(rdQ("Datum"))
            End If
            rdQ.Close()
            rdQ = Nothing

            Return True


        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Replaces the catalog waypoints (WP_Selbst = FALSE) catalog by catalog. For each catalog
    ''' present in the source, the target's non-self rows of that catalog are deleted, then all
    ''' non-self source rows are appended. Self-made waypoints and catalogs absent from the source
    ''' remain.
    ''' </summary>
    Private Function Import_Wegpunkte(conQuelle As OleDbConnection, conZiel As OleDbConnection) As Boolean
        '== VARIABLES ==
        Dim fSuccess As Boolean = False

        '== ERROR HANDLING ==
        Try
            Statustext(My.Resources.Aktion_UebernahmeWegpunkte)

            Dim strWert As String
            Dim cmdQ As New OleDbCommand("SELECT DISTINCT Katalog FROM Wegpunkte Where WP_Selbst=FALSE", conQuelle)
            Dim drQ As OleDbDataReader = cmdQ.ExecuteReader()

            '== COMMAND OBJEKT ERZEUGEN ==
            Dim cmdZ As New OleDbCommand
            cmdZ.Connection = conZiel
            Do While drQ.Read
                '== SATZ LÖSCHEN ==
                strWert = drQ("Katalog").ToString
                cmdZ.CommandText = "DELETE FROM Wegpunkte WHERE WP_Selbst=FALSE And Katalog = ?"
                cmdZ.Parameters.Clear()
                cmdZ.Parameters.AddWithValue("@Katalog", strWert)
                cmdZ.ExecuteNonQuery()
            Loop
            drQ.Close()

            '== STEP 2: EINFÜGEN DER ZEILEN ==
            If Not CopyTabelle(conQuelle, conZiel, "Wegpunkte", "WP_Selbst=FALSE") Then
                Return False
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Compacts a Jet database through DAO into a temporary file in the same folder, then replaces
    ''' the original with it. The file must not be open, which Import ensures by closing every
    ''' target connection first. A missing file returns False, which stops Import's compaction
    ''' chain.
    ''' </summary>
    Private Function CompactDatabase(strFilename As String) As Boolean
        '== ERROR HANDLING ==
        Dim strPath As String = ""
        Try
            If Not File.Exists(strFilename) Then Return False

            strPath = Path.GetDirectoryName(strFilename)
            ' The tick count makes the temporary name unique per call, e.g.
            ' "638...tmpCompact.mdb".
            Dim strTicks As String = DateTime.Now.Ticks.ToString
            strPath = strPath & "\" & strTicks & "tmpCompact.mdb"
            If File.Exists(strPath) Then
                File.SetAttributes(strPath, FileAttributes.Normal)
                File.Delete(strPath)
            End If

            ' The DAO engine is given the same workgroup, user and password as the OLE DB
            ' connections so it may open the secured database.
            Dim dbe As New DBEngine
            dbe.SystemDB = VistaCore.Path.DB_Workgroup
            dbe.DefaultUser = cstrUsername
            dbe.DefaultPassword = cstrPassword

            dbe.CompactDatabase(strFilename, strPath)

            If File.Exists(strPath) Then
                ' If deleting the original fails, the exception returns False and the Finally
                ' removes the temporary file, leaving the original as it was.
                File.Delete(strFilename)
                File.Move(strPath, strFilename)
            End If

            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Removes a leftover temporary file after a failed compaction. After a successful move
            ' the path no longer exists and nothing happens.
            If strPath.Length > 0 AndAlso File.Exists(strPath) Then
                File.Delete(strPath)
            End If
        End Try
    End Function

    '== EVENT HANDLERS ==
    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        ' Only visible when blnBusy is False, so the close passes FormClosing.
        Me.Close()
    End Sub

    Private Sub timRefresh_Tick(sender As System.Object, e As System.EventArgs) Handles timRefresh.Tick
        ' Timer-driven repaint during long steps. It only fires while messages are being pumped.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Runs the unlock program against the source KARTEN folder with the chart folder as its
    ''' target. Progress is fixed at 50% because the external process reports no progress.
    ''' </summary>
    Private Function SatzDecodierung(strQuellDir As String) As Boolean

        '== ERROR HANDLING ==
        Try
            Statustext(My.Resources.Aktion_Freischaltung)
            Statuswert(50, 100)
            Me.Refresh()
            Dim fResult As Boolean = TG_Decodierung(strQuellDir, VistaCore.Path.Karten)
            Me.Refresh()
            Return fResult
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Starts the unlock program and waits for it, asking the user to retry after each failure.
    ''' Success means only that the process ended within the wait, since its exit code is not
    ''' examined. If the program file is missing, the loop ends at once with False and no question
    ''' is asked.
    ''' </summary>
    Private Function TG_Decodierung(strSrcPath As String, strDestPath As String) As Boolean
        Try
            Dim fSuccess As Boolean
            Do
                fSuccess = False
                Dim strFreischaltungExe As String = cCDLaufwerk.Wurzel(strPfad_Quelle) & "\" & cstrFreischaltungExe
                Dim fiDecrypt As New FileInfo(strFreischaltungExe)
                If Not fiDecrypt.Exists Then Exit Do
                Dim prDecrypt As System.Diagnostics.Process
                ' The arguments are the source and destination folders, each wrapped in double
                ' quotes so paths with spaces arrive as single arguments.
                prDecrypt = System.Diagnostics.Process.Start(strFreischaltungExe, "" & """" & strSrcPath & """ """ & strDestPath & """")
                If prDecrypt IsNot Nothing Then
                    ' The UI thread sleeps, first 2 s, then 1 s per check for up to 1201 checks
                    ' (about 20 minutes). The form does not repaint during this time.
                    System.Threading.Thread.Sleep(2000)
                    For intWait As Integer = 0 To 60 * 20
                        If prDecrypt.HasExited Then
                            fSuccess = True
                            Exit For
                        Else
                            System.Threading.Thread.Sleep(1000)
                        End If
                    Next
                End If

            Loop While Not fSuccess AndAlso Msg_DK.Message(My.Resources.Msg_FreischaltungFehlgeschlagen, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes

            ' Returns True only when some attempt saw the process exit. A No answer to the retry
            ' question returns False.
            Return fSuccess
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
