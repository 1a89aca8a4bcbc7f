Imports System.IO
Imports System.Windows.Forms
Imports TeamKernel
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Logbuch
Imports C1.Win.C1FlexGrid

' Tests zum Logbuch auf einer Kopie von LogVorlage.mdb (build/data.sh)
Public Class LogbuchTests

    ''' <summary>
    ''' Shared across all test instances, so build/data.sh runs only once per process and each later
    ''' Kopie just copies from its output.
    ''' </summary>
    Private Shared strDaten As String
    ''' <summary>
    ''' Unlike strDaten, these two are created again for every test instance.
    ''' </summary>
    Private ReadOnly lstFehler As New List(Of String)
    Private ReadOnly oLog As New clsLogBuch

    Public Sub New()
        AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                   lstFehler.Add(ex.Message)
                                   Return False
                               End Function
        ' Time zone, voyage status and sail/motor mode are set to the same values before every
        ' test.
        clsDaten.ZeitzoneKennung = 1 : clsDaten.NautikFahrtstatus = 0 : clsDaten.NautikSegelMotor = "S"
        Databases.dbLogbuch = New clsDatabase(Kopie("LogVorlage.mdb"))
    End Sub

    ''' <summary>Eigene Kopie einer Datenbank aus data/*.sql</summary>
    Friend Shared Function Kopie(ByVal strName As String, <Runtime.CompilerServices.CallerFilePath> Optional ByVal strQuelle As String = "") As String
        If strDaten Is Nothing Then
            strDaten = IO.Path.Combine(IO.Path.GetTempPath(), "vn_log_" & Guid.NewGuid().ToString("N"))
            ' WaitForExit blocks until the script has written the databases into the new
            ' GUID-named temp folder.
            Process.Start(New ProcessStartInfo("bash", "build/data.sh " & strDaten) With {
                          .WorkingDirectory = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(strQuelle)), .UseShellExecute = False}).WaitForExit()
        End If
        Dim strKopie As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")
        ' Each call copies the template to a new GUID-named file, so callers never share a
        ' database; File.Copy throws if the script did not create the named file.
        File.Copy(IO.Path.Combine(strDaten, "Daten", strName), strKopie)
        Return strKopie
    End Function

    ''' <summary>Benutzerordner wie nach dem ersten Start (kein Willkommensfenster); Path.Init auf strApp</summary>
    Friend Shared Sub Benutzerordner(Optional ByVal strApp As String = Nothing)
        ' CreateDirectory does nothing if the folder already exists, so repeated calls are
        ' harmless.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\DK_Navigation\VistanautLight")
        ' With no argument the application path becomes the system temp folder.
        elvelix.vistanaut.VistaCore.Path.Init(If(strApp, IO.Path.GetTempPath()))
    End Sub

    Friend Shared Function Ctl(ByVal frm As Form, ByVal strName As String) As Control
        ' Searches child controls recursively and takes the first match; an unknown name fails
        ' with an index exception.
        Return frm.Controls.Find(strName, True)(0)
    End Function

    Friend Shared Sub Klick(ByVal frm As Form, ByVal strName As String)
        ' Calls the protected OnClick through reflection, which raises Click without a mouse or a
        ' visible window.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl(frm, strName), {EventArgs.Empty})
    End Sub

    Private Function Pos(ByVal dblBreite As Double) As Boolean
        ' Longitude, status "A", course 90 and speed 5.5 are fixed; only the latitude changes, and
        ' the returned Boolean is what the track test reads as "point written".
        Return oLog.SetNavData(Date.UtcNow, dblBreite, 10.25, "A", 90, 5.5, 0, 0, 0, 0, 0, 0)
    End Function

    <Fact>
    Public Sub NautikUndWetter_GespeichertUndImLogbuchfenster()
        Pos(54.5)
        Assert.True(oLog.NautikEintrag("Hafen verlassen"))
        Using frm As New frmLogWetter(Date.Now)
            frm.Show()
            Ctl(frm, "txtBemerkung").Text = "Regen"
            Klick(frm, "btnSave")
        End Using
        Dim r As New clsDatabase.clsRow
        ' The Technik row is dated with the current local day in time zone 1, so the logbook
        ' window shows it for today.
        r.SetFields("Datum", "Kommentar") : r.SetValues(clsLogBuch.DatumAuswahl(TeamTools.UTCToDatesetting(Date.UtcNow, 1)), "Ölwechsel")
        Databases.dbLogbuch.InsertRow("Technik", r)
        Using frm As New frmLogBuch(oLog)
            frm.Show()
            Dim grd As C1FlexGrid = CType(Ctl(frm, "grdNautik"), C1FlexGrid)
            ' Row 0 is not an entry, so two rows mean exactly one nautical entry.
            Assert.Equal(2, grd.Rows.Count)
            Assert.Equal("Hafen verlassen", grd(1, 8))
            ' 54.5° is shown as 54°30'.
            Assert.StartsWith("N 54°30", CStr(grd(1, 2)))
            grd = CType(Ctl(frm, "grdWetter"), C1FlexGrid)
            Assert.Equal("Regen", grd(grd.Rows.Count - 1, 10))
            Assert.Equal("Ölwechsel", Ctl(frm, "txtTechnikKommentar").Text)
            ' ein Tag ohne Technik-Eintrag
            CType(Ctl(frm, "DateEdit_Datum"), BelneNix.DateEdit_DK).Value = Date.Today.AddDays(-2)
            ' Moving the date two days back must empty the comment box instead of keeping today's
            ' text.
            Assert.Equal("", Ctl(frm, "txtTechnikKommentar").Text)
        End Using
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Trackaufzeichnung_SchreibtErstAbFuenfzigMetern()
        oLog.NavStatus = clsLogBuch.enumNavStaus.enGPS
        ' The first position is set before recording starts and acts as the point that distances
        ' are measured from.
        Pos(54.0)
        oLog.Speichern = True
        ' 0.0003° × 60 × 1852 m ≈ 33 m is below the 50 m threshold; 0.0006° ≈ 67 m is above it.
        Assert.False(Pos(54.0003))   ' 33 m
        Assert.True(Pos(54.0006))    ' 67 m
        ' Fix verloren: die Endzeile nimmt den letzten aufgezeichneten Punkt
        oLog.SetNavData(Date.UtcNow, 0, 0, "V", 0, 0, 0, 0, 0, 0, 0, 0)
        oLog.Speichern = False
        Dim t As DataTable = Databases.dbLogbuch.GetDataset("SELECT TrackKennung, Breite FROM GPRMC ORDER BY ID").Tables(0)
        ' Expected rows in ID order: start (1), the 67 m point (0) and end (-1).
        Assert.Equal({1, 0, -1}, t.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        ' The end row repeats the latitude of the last recorded row, not the 0 of the lost fix.
        Assert.Equal(t.Rows(1)(1), t.Rows(2)(1))
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Tagesstatistik_TrenntSegelUndMotor()
        ' 30 sm unter Segel in 30 min, dann 30 sm unter Motor in 30 min
        Dim astr(,) As String = {{"100000", "5400.0000", "S", "1"}, {"103000", "5430.0000", "M", "0"}, {"110000", "5500.0000", "M", "-1"}}
        For i As Integer = 0 To 2
            Dim r As New clsDatabase.clsRow
            r.SetFields("Datum", "TimeStamp_T", "TimeStampUTC_T", "Breite", "BreiteDir", "Laenge", "LaengeDir", "Art", "TrackKennung")
            ' Latitudes are in NMEA ddmm format, so 5400 → 5430 → 5500 are two steps of 30' = 30
            ' sm each; the date column uses ddMMyyyy.
            r.SetValues("05032024", "20240305" & astr(i, 0), "20240305" & astr(i, 0), astr(i, 1), "N", "01000.0000", "E", astr(i, 2), astr(i, 3))
            Databases.dbLogbuch.InsertRow("GPRMC", r)
        Next
        Dim st As clsLogBuch.clsLogStatistik = oLog.ToernStatistik(New Date(2024, 3, 5))
        Assert.Equal(New Date(2024, 3, 5, 11, 0, 0), st.datEndeLokal)
        ' 60 sm in 60 minutes gives an average of 60 kn.
        Assert.Equal(60, st.sngDistanz_Gesamt, 0)
        Assert.Equal(30, st.sngDistanz_Segel, 0)
        Assert.Equal(30, st.sngDistanz_Motor, 0)
        Assert.Equal(60, st.Geschwindigkeit_Gesamt, 0)
        Assert.Equal("00:30", st.Fahrzeit_Motor)
    End Sub

    <Fact>
    Public Sub Polardiagramm_InterpoliertZwischenWindstaerken()
        Dim pd As New clsPolarDiagramm(-1, "")
        pd.Parameter_Add(New clsSegelschiffParam(20))
        pd.Parameter_Add(New clsSegelschiffParam(10))
        ' Parameters are added out of order; Sort has to run before InitSpline builds the curves
        ' across wind strengths.
        pd.Sort()
        pd.InitSpline(True)
        ' Only a range is asserted, because the value comes from interpolating between the 10 and
        ' 20 curves.
        Assert.InRange(pd.CalcVSchiff(12, 90), 11.5, 12.5)
        Assert.InRange(pd.CalcVSchiff(20, 170), 19, 21)   ' raumschots
    End Sub

    <Fact>
    Public Sub Polardiagramm_SpeichernUndLaden()
        Dim pd As New clsPolarDiagramm(-1, "") With {.strName = "Bavaria"}
        pd.Parameter_Add(New clsSegelschiffParam(10))
        pd.Parameter(0).Values(2).sngV_Schiff = 6.5
        ' And, not AndAlso, so SaveDB_Punkte runs even if SaveDB fails; SaveDB also sets intID,
        ' which the reload uses.
        Assert.True(pd.SaveDB() And pd.SaveDB_Punkte())
        Dim pd2 As New clsPolarDiagramm(pd.intID, "")
        pd2.LoadDB()
        Assert.Equal("Bavaria", pd2.strName)
        Assert.Equal(1, pd2.intAnzahlParameter)
        Assert.Equal(6.5!, pd2.Parameter(0).Values(2).sngV_Schiff)
        ' Deletes the diagram again, so the shared polar data is left as before.
        Assert.True(pd2.DeleteDB())
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub NeuesLogbuch_IstKopieDerVorlage()
        Benutzerordner()
        Dim strOrdner As String = elvelix.vistanaut.VistaCore.Path.LogbuchRoot
        File.Copy(Kopie("LogVorlage.mdb"), strOrdner & "\LogVorlage.mdb", True)
        ' File.Delete raises no error if the file is missing, so an earlier run cannot block
        ' creation under the same name.
        File.Delete(strOrdner & "\Log_TestNeu.mdb")
        ' Die Frage nach dem Polardiagramm-Import wird mit "Nein" beantwortet
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   Dim btn As Control() = f.Controls.Find("Button2", True)
                                   ' Polls every 50 ms while the modal question is open and clicks
                                   ' the first visible Button2, stopping the timer first so it
                                   ' clicks only once.
                                   If btn.Length = 1 AndAlso btn(0).Visible Then t.Stop() : CType(btn(0), Button).PerformClick() : Exit For
                               Next
                           End Sub
        Using frm As New frmLogbuchNeu
            frm.Show()
            Ctl(frm, "txtName").Text = "TestNeu"
            t.Start()
            Klick(frm, "btnSave")
            Assert.Equal("Log_TestNeu.mdb", frm.strLogbuchNeu)
        End Using
        ' Equal file length shows that the new logbook is an unchanged copy of the template.
        Assert.Equal(New FileInfo(strOrdner & "\LogVorlage.mdb").Length, New FileInfo(strOrdner & "\Log_TestNeu.mdb").Length)
    End Sub

    <Fact>
    Public Sub FilmStarten_ZeigtAufzeichnungAufDerTagesleiste()
        oLog.NavStatus = clsLogBuch.enumNavStaus.enGPS
        Dim datTag As Date = Date.UtcNow.Date
        ' Aufzeichnung 06:00 bis 12:00; das Logbuch übergibt den Tag mit der Uhrzeit (hier 18:00)
        oLog.SetNavData(datTag.AddHours(6), 54.0, 10.0, "A", 0, 6, 0, 0, 0, 0, 0, 0)
        oLog.Speichern = True
        oLog.SetNavData(datTag.AddHours(12), 54.1, 10.0, "A", 0, 6, 0, 0, 0, 0, 0, 0)
        oLog.Speichern = False
        ' zweite Fahrt ab 14:00, noch ohne Endzeile
        oLog.SetNavData(datTag.AddHours(14), 54.1, 10.0, "A", 0, 6, 0, 0, 0, 0, 0, 0)
        oLog.Speichern = True
        oLog.SetNavData(datTag.AddHours(16), 54.2, 10.0, "A", 0, 6, 0, 0, 0, 0, 0, 0)
        Using frm As New frmFilmStarten(oLog, TeamTools.UTCToDatesetting(datTag.AddHours(18), 1))
            frm.Show()
            Dim pan As Control = Ctl(frm, "panFilm")
            Using bmp As New Bitmap(pan.Width, pan.Height)
                pan.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                For Each intStunde As Integer In {9, 15}
                    Dim lokal As Date = TeamTools.UTCToDatesetting(datTag.AddHours(intStunde), 1)
                    ' The panel spans 24 hours; e.g. 09:00 UTC in time zone 1 is converted to
                    ' local time and scaled by width / 86400 seconds.
                    Dim x As Integer = CInt(lokal.TimeOfDay.TotalSeconds * pan.Width / 86400)
                    ' 09:00 lies inside the first recording and 15:00 inside the second one, which
                    ' is still open; both must be drawn in ForestGreen.
                    Assert.Equal(Color.ForestGreen.ToArgb, bmp.GetPixel(x, pan.Height \ 2).ToArgb)
                Next
            End Using
        End Using
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Service_ZeigtDieYachtdatenDesGewaehltenLogbuchs()
        Benutzerordner()
        Dim strOrdner As String = elvelix.vistanaut.VistaCore.Path.LogbuchRoot
        File.Copy(Kopie("LogVorlage.mdb"), strOrdner & "\Log_Seestern.mdb", True)
        File.Copy(Kopie("LogVorlage.mdb"), strOrdner & "\Log_Leer.mdb", True)
        Databases.LogbuchDB = "Log_Seestern.mdb"
        Dim r As New clsDatabase.clsRow
        r.SetFields("Name") : r.SetValues("Seestern") : r.SetTypes(clsDatabase.clsRow.enumTyp.enText)
        ' An empty condition updates every row of Allgemein; the template holds exactly one, so 1
        ' is expected.
        Assert.Equal(1, Databases.dbLogbuch.UpdateRow("Allgemein", "", r))
        Using frm As New frmService(oLog)
            frm.Show()
            Assert.Equal("Seestern", Ctl(frm, "txtName").Text)
            CType(Ctl(frm, "listLogbuecher"), ListBox).SelectedItem = "Log_Leer.mdb"
            ' Selecting the other logbook must reload the yacht data, and that copy has no name.
            Assert.Equal("", Ctl(frm, "txtName").Text)
        End Using
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub PolardiagrammListe_LoeschtDieGewaehlteZeile()
        For Each s As String In {"Eins", "Zwei"}
            Dim oPD As New clsPolarDiagramm(-1, "") With {.strName = s}
            oPD.Parameter_Add(New clsSegelschiffParam(10))
            Assert.True(oPD.SaveDB())
        Next
        Using frm As New frmPD_Liste(Nothing, "")
            frm.Show()
            Assert.True(Ctl(frm, "btnDelete").Enabled)
            MainTests.Antworte("Button1")
            Klick(frm, "btnDelete")
            Dim grd As C1FlexGrid = CType(Ctl(frm, "grd"), C1FlexGrid)
            ' Two rows, with "Zwei" in row 1, mean exactly "Eins" was deleted and the list was
            ' refreshed.
            Assert.Equal({2, "Zwei"}, {grd.Rows.Count, grd(1, 0)})
        End Using
        Assert.Empty(lstFehler)
    End Sub

End Class
