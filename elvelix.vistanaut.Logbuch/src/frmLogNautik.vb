' Creates or edits one row of the Nautik table in the logbook database. The constructor that is
' called sets the mode: one passes a row ID for editing, and the other passes position, course and
' speed and leaves the ID at -1 for a new entry. OnLoad runs InitControls, which fills the labels
' either from those values or from the stored row. btnSave_Click then writes the fields through a
' clsRow with InsertRow or UpdateRow. The sail/motor choice and the travel status are kept in
' Config.clsDaten and on the clsLogBuch object shared with the caller, so they become the defaults
' for the next entry.
Imports TeamKernel

Public Class frmLogNautik
    Inherits BelneNix.Form_DK

#Region "Variablen"
    ''' <summary>
    ''' Set by the constructor, then replaced in InitControls by Now for a new entry or by the
    ''' stored Timestamp_T when editing.
    ''' </summary>
    Private datLogbuchDatum_Lokal As DateTime
    Private datLogbuchDatum_UTC As DateTime
    Private colCheckBoxes As New Collection
    ''' <summary>
    ''' -1 means a new entry is being created; any other value is the ID of the Nautik row being
    ''' edited, and UpdateRow uses it as the filter.
    ''' </summary>
    Private intID As Integer = -1
    ''' <summary>
    ''' Each position string holds the direction letter first, then the digits. InitControls splits
    ''' longitude as 1+3+7 characters and latitude as 1+2+7, so shorter strings make Substring
    ''' throw.
    ''' </summary>
    Private strLaenge As String
    Private strBreite As String
    ''' <summary>
    ''' Course and speed as display text; the new-entry constructor formats them with one decimal,
    ''' so 7 becomes "7.0" and 12.3 stays "12.3".
    ''' </summary>
    Private strKueg As String
    Private strVueg As String
    Private oLog As clsLogBuch
#End Region

#Region "Konstruktor"
    Sub New(ByVal oLogInit As clsLogBuch, ByVal datLogbuchDatumInit As DateTime, ByVal intIDInit As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungsaktivitäten nach dem InitializeComponent()-Aufruf hinzu.
        datLogbuchDatum_Lokal = datLogbuchDatumInit
        intID = intIDInit
        oLog = oLogInit

    End Sub

    ''' <summary>
    ''' New-entry mode: forces intID to -1 so that InitControls takes the add branch and
    ''' btnSave_Click inserts a new row.
    ''' </summary>
    Sub New(ByVal oLogInit As clsLogBuch, ByVal datLogbuchDatumInit As DateTime, ByVal strLaengeInit As String, ByVal strBreiteInit As String, ByVal sngKuegInit As Single, ByVal sngVuegInit As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungsaktivitäten nach dem InitializeComponent()-Aufruf hinzu.
        datLogbuchDatum_Lokal = datLogbuchDatumInit
        intID = -1
        strLaenge = strLaengeInit
        strBreite = strBreiteInit
        strKueg = sngKuegInit.ToString("0.0")
        strVueg = sngVuegInit.ToString("0.0")
        oLog = oLogInit

    End Sub
#End Region

    ''' <summary>
    ''' Both radio buttons share this handler, so the sail-setting field and its label are shown
    ''' only while sailing is selected.
    ''' </summary>
    Private Sub rb_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbSegel.CheckedChanged, rbMotor.CheckedChanged
        txtSegelstellung.Visible = rbSegel.Checked
        lblSegelstellung.Visible = rbSegel.Checked
    End Sub

    Private Sub InitControls()
        Dim myDatabase As clsDatabase
        Dim datareader As OleDb.OleDbDataReader
        Dim strSQL As String
        Dim strArt As String
        ' Defaults to the last saved travel status as integer text; when editing, it is replaced
        ' by the stored Status and later compared with "1" to "4".
        Dim strStatus As String = Config.clsDaten.NautikFahrtstatus.ToString("0")

        ' A motor yacht always gets "M", saved to the config at once, and the sail option is
        ' disabled so it cannot be chosen.
        If Config.clsDaten.SchiffMotorYacht Then
            Config.clsDaten.NautikSegelMotor = "M"
            Config.clsDaten.Save()
            rbSegel.Enabled = False
        End If

        If Config.clsDaten.NautikSegelMotor = "M" Then
            rbMotor.Checked = True

        Else
            rbSegel.Checked = True
        End If


        ' The check boxes are collected for chk_CheckedChanged; this VB Collection is indexed from
        ' 1.
        colCheckBoxes.Add(chkAnkern)
        colCheckBoxes.Add(chkAnliegen)
        colCheckBoxes.Add(chkSonstiges)
        colCheckBoxes.Add(chkWarten)

        If intID = -1 Then
            ' Eintrag hinzufügen
            datLogbuchDatum_Lokal = Now
            ' The UTC timestamp is derived from local time using the configured time zone ID, and
            ' both values are stored on save.
            datLogbuchDatum_UTC = TeamTools.DatesettingToUTC(datLogbuchDatum_Lokal, Config.clsDaten.ZeitzoneKennung)

            lblDatum.Text = Format(datLogbuchDatum_Lokal, "dd.MM.yyyy")
            lblUhrzeit.Text = Format(datLogbuchDatum_Lokal, "HH:mm:sss")

            If Not Config.clsDaten.SchiffMotorYacht Then
                ' For sailing ships, the field is prefilled with oLog.FahrtSegel, which
                ' btnSave_Click sets to the last sail setting saved, or clears after a motor
                ' entry.
                txtSegelstellung.Text = oLog.FahrtSegel

            End If
        Else
            ' Nautik-Eintrag ändern
            myDatabase = VistaCore.Databases.dbLogbuch
            myDatabase.OpenConnection()
            Try
                ' SQL-String zusammenbauen
                strSQL = "SELECT * FROM Nautik Where ID= " & intID.ToString
                datareader = myDatabase.GetOleDatareader(strSQL, "", Nothing, "", Nothing)
                ' If no row matches, strLaenge and strBreite stay Nothing, and the check after the
                ' Try block leaves before any label formatting.
                If datareader.Read Then
                    datLogbuchDatum_Lokal = TeamTools.DBTimestampToDate(datareader("Timestamp_T").ToString)
                    datLogbuchDatum_UTC = TeamTools.DBTimestampToDate(datareader("TimestampUTC_T").ToString)

                    lblDatum.Text = datLogbuchDatum_Lokal.ToString("dd.MM.yyyy")
                    lblUhrzeit.Text = datLogbuchDatum_Lokal.ToString("HH:mm:ss")
                    ' Direction letter and value are joined into the same layout the new-entry
                    ' constructor receives; btnSave_Click splits them again at the first
                    ' character.
                    strBreite = clsDatabase.DBValueToText(datareader("LatDir"), "", "", False) & clsDatabase.DBValueToText(datareader("Lat"), "", "", False)
                    strLaenge = clsDatabase.DBValueToText(datareader("LongDir"), "", "", False) & clsDatabase.DBValueToText(datareader("Long"), "", "", False)
                    strKueg = clsDatabase.DBValueToText_Numeric(datareader("Kueg"), "", "")
                    strVueg = clsDatabase.DBValueToText_Numeric(datareader("Vueg"), "", "")
                    strArt = clsDatabase.DBValueToText(datareader("Art"), "", "", False)
                    ' Art is compared without regard to case; any value other than M or S leaves
                    ' the radio buttons as the config set them.
                    If strArt.ToUpper = "M" Then
                        rbMotor.Checked = True
                    ElseIf strArt.ToUpper = "S" Then
                        rbSegel.Checked = True
                        txtSegelstellung.Text = clsDatabase.DBValueToText(datareader("Segel"), "", "", False)
                    End If

                    strStatus = clsDatabase.DBValueToText(datareader("Status"), "", "", False)
                    txtBemerkung.Text = clsDatabase.DBValueToText(datareader("Bemerkung"), "", "", False)

                    ' In edit mode only the remark stays editable, but btnSave_Click still writes
                    ' every field from the loaded values.
                    rbMotor.Enabled = False
                    rbSegel.Enabled = False
                    txtSegelstellung.Enabled = False
                    chkWarten.Enabled = False
                    chkAnkern.Enabled = False
                    chkAnliegen.Enabled = False
                    chkSonstiges.Enabled = False
                End If

                datareader.Close()
            Catch ex As Exception
                AppError.Message(ex, True)

            Finally
                ' Runs on both success and error, so the connection opened above is closed either
                ' way.
                myDatabase.CloseConnection()

            End Try
            ' Stops here when the row was missing or reading failed, because the Substring calls
            ' below would throw on Nothing.
            If strLaenge Is Nothing OrElse strBreite Is Nothing Then Exit Sub
        End If

        lblLaengeDir.Text = strLaenge.Substring(0, 1)
        lblLaenge.Text = strLaenge.Substring(1, 3) & "°" & strLaenge.Substring(4, 7) & "'"
        lblBreiteDir.Text = strBreite.Substring(0, 1)
        lblBreite.Text = strBreite.Substring(1, 2) & "°" & strBreite.Substring(3, 7) & "'"
        lblKueG.Text = strKueg
        lblVueG.Text = strVueg

        ' Status auslesen
        chkWarten.Checked = (strStatus = "1")
        ' Status "1" to "4" checks Warten, Ankern, Anliegen or Sonstiges in turn; any other value
        ' leaves all four cleared.
        chkAnkern.Checked = (strStatus = "2")
        chkAnliegen.Checked = (strStatus = "3")
        chkSonstiges.Checked = (strStatus = "4")


    End Sub

    ''' <summary>
    ''' Keeps at most one box checked. Unchecking the others raises this handler again with Checked
    ''' False, which does nothing, so clearing all boxes is still allowed.
    ''' </summary>
    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSonstiges.CheckedChanged, chkAnkern.CheckedChanged, chkAnliegen.CheckedChanged, chkWarten.CheckedChanged
        ' ein Ereginshandler für alle Checkboxen
        Dim chk As BelneNix.CheckBox_DK


        If CType(sender, BelneNix.CheckBox_DK).Checked Then
            For i As Integer = 1 To colCheckBoxes.Count

                chk = CType(colCheckBoxes(i), BelneNix.CheckBox_DK)
                If chk IsNot sender Then
                    chk.Checked = False
                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' InitControls runs before the base OnLoad raises Load, so the controls are already filled
    ''' when frmLogNautik_Load runs.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        ' Controls initialisieren, abhängig davon, ob Element hinzugefügt oder geändert wird
        InitControls()

        MyBase.OnLoad(e)

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim myDatabase As clsDatabase
        Dim myDatensatz As clsDatabase.clsRow
        Dim NoMeldung As Boolean
        Dim strError As String
        Dim strNautikFahrtstatus As String

        myDatabase = VistaCore.Databases.dbLogbuch
        myDatabase.OpenConnection()
        Try
            myDatensatz = New clsDatabase.clsRow

            strNautikFahrtstatus = ""
            ' Letter codes are converted to the numeric status text; if no box is checked, the
            ' text stays empty.
            If chkAnkern.Checked Then strNautikFahrtstatus = "A"
            If chkAnliegen.Checked Then strNautikFahrtstatus = "L"
            If chkSonstiges.Checked Then strNautikFahrtstatus = "X"
            If chkWarten.Checked Then strNautikFahrtstatus = "W"

            strNautikFahrtstatus = VistaCore.Tools.ConvertNautikStatus_Text2Num(strNautikFahrtstatus)

            ' Thirteen columns are named, and all are text. Segel and Art get their values through
            ' the Add calls below, depending on the mode.
            myDatensatz.SetFields("[Datum]", "[TimeStamp_T]", "[TimeStampUTC_T]", "[Lat]", "[LatDir]", "[Long]", "[LongDir]", "[KueG]", "[VueG]", "[Status]", "[Bemerkung]", "[Segel]", "[Art]")

            ' Datum is built as ddMMyyyy: day 5 and month 3 give "0503", followed by the
            ' four-digit year. Lat and Long drop the first character, which goes into LatDir and
            ' LongDir.
            myDatensatz.SetValues(datLogbuchDatum_Lokal.Day.ToString("00") & datLogbuchDatum_Lokal.Month.ToString("00") & datLogbuchDatum_Lokal.Year.ToString("0000"), _
                                  TeamTools.DateToDBTimestamp(datLogbuchDatum_Lokal), _
                                  TeamTools.DateToDBTimestamp(datLogbuchDatum_UTC), _
                                  strBreite.Substring(1, strBreite.Length - 1), _
                                  strBreite.Substring(0, 1), _
                                  strLaenge.Substring(1, strLaenge.Length - 1), _
                                  strLaenge.Substring(0, 1), _
                                  clsDatabase.ReplaceNumericalSeperators(strKueg), _
                                  clsDatabase.ReplaceNumericalSeperators(strVueg), _
                                  strNautikFahrtstatus, _
                                  txtBemerkung.Text _
                                  )

            myDatensatz.SetTypes(clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText)

            ' Motor clears oLog.FahrtSegel so the next new entry starts empty; sailing stores the
            ' sail setting for prefilling.
            If rbMotor.Checked Then
                myDatensatz.Add("[Art]", "M", clsDatabase.clsRow.enumTyp.enText)
                Config.clsDaten.NautikSegelMotor = "M"
                oLog.FahrtSegel = ""
            Else
                myDatensatz.Add("[Art]", "S", clsDatabase.clsRow.enumTyp.enText)
                Config.clsDaten.NautikSegelMotor = "S"
                myDatensatz.Add("[Segel]", txtSegelstellung.Text, clsDatabase.clsRow.enumTyp.enText)
                oLog.FahrtSegel = txtSegelstellung.Text
            End If

            NoMeldung = False

            strError = ""
            ' Inserts return a Boolean, while updates count as failed when they affect zero or
            ' fewer rows. Either failure shows strError and keeps the dialog open; the Finally
            ' block still closes the connection.
            If intID = -1 Then
                ' Neuer Logbucheintrag
                If Not myDatabase.InsertRow("Nautik", myDatensatz, strError) Then
                    MessageBox.Show(strError)
                    Exit Sub
                Else
                    ' The result of oLog.Speichern decides whether the trip entry is written
                    ' below.
                    NoMeldung = oLog.Speichern
                End If
            Else
                ' Vorhandenen Eintrag ändern
                If myDatabase.UpdateRow("Nautik", " ID =" & intID, myDatensatz, strError) <= 0 Then
                    MessageBox.Show(strError)
                    Exit Sub
                End If
            End If

            ' Closed before the config and log updates; the Finally block calls CloseConnection
            ' again.
            myDatabase.CloseConnection()

            ' Becomes the default status that InitControls reads for the next new entry.
            Config.clsDaten.NautikFahrtstatus = CInt(strNautikFahrtstatus)
            oLog.ZeigeFahrtwarnmeldung = True
            If NoMeldung Then
                oLog.TurnEintrag(False, clsLogBuch.enumToernStatus.Fahrtaufzeichnung)
            End If

            ' Tells the caller that the entry was saved.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            AppError.Message(ex, True)

        Finally
            myDatabase.CloseConnection()

        End Try


    End Sub

    ''' <summary>
    ''' Selects the whole sail setting on focus so typing replaces it; any error while selecting is
    ''' ignored.
    ''' </summary>
    Private Sub txtGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSegelstellung.GotFocus

        Try
            With DirectCast(sender, BelneNix.TextBox_DK)
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets the unit label shown next to the speed value.
    ''' </summary>
    Private Sub frmLogNautik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVueG_Einh.Text = BelneNix.DKText.kn
    End Sub
End Class
