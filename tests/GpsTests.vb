Imports System.IO
Imports System.Windows.Forms
Imports elvelix.vistanaut.GPS
Imports cAIS_DynamicData = elvelix.vistanaut.VistaCore.cAIS_DynamicData
Imports cAIS_StaticData = elvelix.vistanaut.VistaCore.cAIS_StaticData

' Tests für GPS (über den SerialPort-Ersatz in stubs/SerialPort)
Public Class GpsTests
    ''' <summary>
    ''' In NMEA ddmm.mmm form, 4807.038 N is 48 + 7.038/60 = 48.1173° and 01131.000 E is 11 + 31/60
    ''' = 11.5167°, the values asserted later.
    ''' </summary>
    Const RMC As String = "$GPRMC,123519,A,4807.038,N,01131.000,E,022.4,084.4,230394,003.1,W*6A"
    Const VDM1 As String = "!AIVDM,1,1,,B,177KQJ5000G?tO`K>RA1wUbN0TKH,0*5C"
    ''' <summary>
    ''' The two fragments share sequence id 1 and are joined by CR LF, so they arrive as one
    ''' two-part message.
    ''' </summary>
    Const VDM5 As String = "!AIVDM,2,1,1,A,55?MbV02;H;s<HtKR20EHE:0@T4@Dn2222222216L961O5Gf0NSQEp6ClRp8,0*1C" & vbCrLf & "!AIVDM,2,2,1,A,88888888880,2*25"

    ''' <summary>
    ''' Writes the content as the input of the replacement port COM7 in a new folder and points
    ''' VN_COMDIR at that folder. Data written to the port ends up in COM7.out there.
    ''' </summary>
    Private Shared Function ComOrdner(ByVal strInhalt As String) As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "vn_com_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "COM7"), strInhalt)
        Environment.SetEnvironmentVariable("VN_COMDIR", strDir)
        Return strDir
    End Function

    ''' <summary>
    ''' Polls every 20 ms while pumping the message queue with DoEvents, and gives up after intMs.
    ''' The final re-check makes a timeout return False.
    ''' </summary>
    Private Shared Function Warte(ByVal fnFertig As Func(Of Boolean), Optional ByVal intMs As Integer = 6000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do Until fnFertig() OrElse sw.ElapsedMilliseconds > intMs
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
        Return fnFertig()
    End Function

    <Fact>
    Public Sub Port_NMEAundAISaufGPSPort_ErgebenNavDatenUndAIS()
        ' Forty RMC plus VDM pairs give the port enough input for both streams to deliver data
        ' before the 6-second wait ends.
        Dim strZeilen As String = String.Concat(Enumerable.Repeat(RMC & vbCrLf & VDM1 & vbCrLf, 40))
        ComOrdner(strZeilen)
        Dim gps As New clsGPS("COM7", 38400, "1000", 4800)
        Dim lstAIS As New List(Of cAIS_DynamicData)
        AddHandler gps.NewData_AISDynamic, Sub(d) lstAIS.Add(d)
        Try
            gps.NavDatasource = clsGPS.enumGPSDatasource.enGPS
            gps.Active_AIS = True
            ' Waits for both a positive latitude and at least one dynamic AIS report, since they
            ' may arrive in either order.
            Assert.True(Warte(Function() gps.GPSDaten.oBreite.Value > 0 AndAlso lstAIS.Count > 0))
            Assert.Equal(48.1173, gps.NavDaten.oBreite.Value, 4)
            Assert.Equal(11.5167, gps.NavDaten.oLaenge.Value, 4)
            Assert.Equal(22.4, gps.NavDaten.oVueg.Value, 3)
            Assert.Equal(84.4, gps.NavDaten.oKueg.Value, 3)
            Assert.Equal(477553000L, lstAIS(0).lngMMSIUserID)
            Assert.Equal(47.5828, lstAIS(0).sngBreite, 3)
        Finally
            gps.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AIS_Typ5_UndFalschePruefsummeWiederholtNichts()
        Dim conv As New clsNMEAConverter
        Dim lstStat As New List(Of cAIS_StaticData), intDyn As Integer
        AddHandler conv.AIS_StaticData, Sub(d) lstStat.Add(d)
        AddHandler conv.AIS_DynamicData, Sub(d) intDyn += 1
        Dim n As Integer, strRest As String = ""
        ' The checksum of the single-part message is changed from 5C to 5D, so it must be dropped.
        ' Only the two-part static message counts.
        conv.Convert(VDM5 & vbCrLf & VDM1.Replace("*5C", "*5D") & vbCrLf, True, n, strRest)
        Assert.Equal(1, lstStat.Count) : Assert.Equal(0, intDyn)
        With lstStat(0)
            Assert.Equal(351759000L, .lngMMSIUserID) : Assert.Equal(9134270L, .lngIMO_Nummer)
            Assert.Equal("EVER DIADEM", .strSchiffsname) : Assert.Equal("3FOF8", .strRufzeichen)
            Assert.Equal("NEW YORK", .strBestimmungsort) : Assert.Equal(70, .intSchiffstyp)
        End With
        ' zweiter Teil ohne den ersten wird nicht an die vorige Nachricht gehängt
        conv.Convert(VDM1 & vbCrLf & VDM5.Split(CChar(vbLf))(1) & vbCrLf, True, n, strRest)
        Assert.Equal(1, intDyn)
    End Sub

    <Fact>
    Public Sub Koppelnavigation_BewegtNachKursUndFahrt()
        ComOrdner("")
        ' Port names of "-1" open no serial port, so only the dead-reckoning source drives the
        ' position.
        Dim gps As New clsGPS("-1", 4800, "-1", 4800)
        Try
            gps.setKN_Position(10, 54)
            ' 3600 knots is 1 nm per second. Course 90 keeps the latitude fixed and changes only
            ' the longitude.
            gps.KN_KueG = 90 : gps.KN_VueG = 3600 ' 1 sm pro Sekunde nach Osten
            gps.NavDatasource = clsGPS.enumGPSDatasource.Koppelnavigation
            Dim sw As Stopwatch = Stopwatch.StartNew
            Warte(Function() False, 1000)
            ' One nautical mile is 1/60° of latitude, and a degree of longitude shrinks by
            ' cos(latitude). After 1 s at 54° that is about 1/60/0.588 ≈ 0.0284°.
            Dim dblErwartet As Double = sw.ElapsedMilliseconds / 1000 / 60 / Math.Cos(54 * Math.PI / 180)
            ' The lower bound of 60% allows for update intervals that lag behind the stopwatch.
            ' The upper bound of 105% rules out overshoot.
            Assert.InRange(gps.NavDaten.oLaenge.Value - 10, dblErwartet * 0.6, dblErwartet * 1.05)
            Assert.Equal(54, gps.NavDaten.oBreite.Value, 6)
        Finally
            gps.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Track_OhneDatum_SpieltDenHeutigenTag()
        ComOrdner("")
        Dim db As New TeamKernel.clsDatabase(LogbuchTests.Kopie("LogVorlage.mdb"))
        elvelix.vistanaut.VistaCore.Databases.dbLogbuch = db
        Dim r As New TeamKernel.clsDatabase.clsRow
        r.SetFields("Datum", "TimeStamp_T")
        ' Today's date in the Datum column and a timestamp of today at 10:00:00, so the track
        ' filter without a date finds this row.
        r.SetValues(Date.Today.ToString("ddMMyyyy"), Date.Today.ToString("yyyyMMdd") & "100000")
        db.InsertRow("GPRMC", r)
        Dim gps As New clsGPS("-1", 4800, "-1", 4800)
        Dim intAnzahl As Integer = -1
        AddHandler gps.FilmStart, Sub(n) intAnzahl = n
        Try
            gps.NavDatasource = clsGPS.enumGPSDatasource.enTrack
            ' FilmStart has to fire during the assignment of enTrack and report exactly the one
            ' inserted row.
            Assert.Equal(1, intAnzahl)
        Finally
            gps.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub VTG_OhneMagnetischenKurs_GibtKeineMissweisung()
        Dim conv As New clsNMEAConverter, oNav As New clsGPS.clsNavData, strRest As String = ""
        ' The magnetic course field is empty, so the variation stays 0 instead of being derived
        ' from a missing value.
        conv.Convert("$GPVTG,45.0,T,,M,5.0,N,9.3,K,A*33" & vbCrLf, False, oNav, New clsGPS.clsSatState, strRest)
        Assert.Equal(45.0, oNav.oKueg.Value, 3)
        Assert.Equal(0.0, oNav.oMagnVar.Value, 3)
        conv.Convert("$GPVTG,45.0,T,42.5,M,5.0,N,9.3,K,A*2E" & vbCrLf, False, oNav, New clsGPS.clsSatState, strRest)
        ' True course 45 minus magnetic course 42.5 gives a variation of 2.5.
        Assert.Equal(2.5, oNav.oMagnVar.Value, 3)
    End Sub

    <Fact>
    Public Sub DPT_OhneOffset_UndSatzNachDenErsten100()
        Dim conv As New clsNMEAConverter, oNav As New clsGPS.clsNavData, strRest As String = ""
        ' A DPT sentence with only a depth, and no offset field, must still set the depth.
        conv.Convert("$SDDPT,3.2*54" & vbCrLf, False, oNav, New clsGPS.clsSatState, strRest)
        Assert.Equal(3.2, oNav.oTiefe.Value, 3)
        ' höchstens 100 Sätze je Aufruf, der 101. bleibt im Rest
        Dim n As Integer
        conv.Convert(String.Concat(Enumerable.Repeat("$SDDPT,3.2*54" & vbCrLf, 100)) & "$GPGLL,4916.45,N,12311.12,W,225444,A*31" & vbCrLf, False, n, strRest)
        ' Exactly 100 sentences are converted in this call. The following GLL sentence is left
        ' unparsed at the start of strRest.
        Assert.Equal(100, n)
        Assert.StartsWith("$GPGLL", strRest)
    End Sub

    <Fact>
    Public Sub GPSTyp_GiltNachNeustartAusDenEinstellungen()
        ComOrdner("")
        ' The global setting is saved, so the Finally block can put it back for other tests.
        Dim intAlt As Integer = elvelix.vistanaut.Config.clsDaten.GPSTyp
        elvelix.vistanaut.Config.clsDaten.GPSTyp = clsGPSTyp.enumGPSTyp.Garmin
        ' The parameterless constructor has to take the GPS type from the settings.
        Dim gps As New clsGPS()
        Try
            Assert.Equal(clsGPSTyp.enumGPSTyp.Garmin, gps.GPSTyp)
        Finally
            gps.Dispose()
            elvelix.vistanaut.Config.clsDaten.GPSTyp = intAlt
        End Try
    End Sub

    <Fact>
    Public Sub Route_WirdAlsWPLundRTEAnPortGeschrieben()
        Dim strDir As String = ComOrdner(String.Concat(Enumerable.Repeat(RMC & vbCrLf, 40)))
        Dim gps As New clsGPS("COM7", 38400, "-1", 4800)
        Try
            gps.GPSTyp = clsGPSTyp.enumGPSTyp.gpsNMEA_3
            Assert.Equal(enumPortOpen_Result.ok, gps.PortGPS.Open())
            ' The route number is 5, waypoints are numbered from 7, and the two arrays give
            ' latitudes and longitudes in that order.
            Assert.True(gps.Send_Route(5, 7, {54.5F, 54.25F}, {10.5F, -3.75F}))
            Dim strZeilen() As String = File.ReadAllLines(Path.Combine(strDir, "COM7.out"))
            ' Only text up to the asterisk is compared. 54.5 becomes 5430.00 N, and -3.75 becomes
            ' 00345.00 W because the sign picks the hemisphere.
            Assert.Equal({"$ECWPL,5430.00,N,01030.00,E,007*", "$ECWPL,5415.00,N,00345.00,W,008*", "$ECRTE,1,1,c,005,007,008*"},
                         strZeilen.Where(Function(s) s <> "").Select(Function(s) s.Substring(0, s.IndexOf("*"c) + 1)).ToArray)
            ' Every non-empty line written to COM7.out must carry a correct checksum.
            Assert.True(strZeilen.All(Function(s) s = "" OrElse clsConverterBase.InspectCheckSum(s)))
        Finally
            gps.Dispose()
        End Try
    End Sub
End Class

' Test für ChartImport: ein kleiner Kartensatz in einem Ordner, als CD-Laufwerk angeboten (VN_CDROM)
Public Class ChartImportTests
    ''' <summary>
    ''' Creates an empty file if none exists, so the connection has a target, then runs each
    ''' statement in order on one connection.
    ''' </summary>
    Private Shared Sub Sql(ByVal strDatei As String, ByVal ParamArray astrSql() As String)
        If Not File.Exists(strDatei) Then File.WriteAllBytes(strDatei, {})
        Using con As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDatei)
            con.Open()
            For Each s In astrSql
                Call New System.Data.OleDb.OleDbCommand(s, con).ExecuteNonQuery()
            Next
        End Using
    End Sub

    Private Shared Function Wert(ByVal strDatei As String, ByVal strSql As String) As Object
        Using con As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDatei)
            con.Open()
            Return New System.Data.OleDb.OleDbCommand(strSql, con).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub Import_DKSatz_UebernimmtZeilenUndDateien()
        LogbuchTests.Benutzerordner()
        Dim astrDB() As String = {elvelix.vistanaut.VistaCore.Path.DB_HafenHabu, elvelix.vistanaut.VistaCore.Path.DB_DetailPlan, elvelix.vistanaut.VistaCore.Path.DB_Karten, elvelix.vistanaut.VistaCore.Path.DB_WPRouten}
        ' Existing user databases are moved aside as .testbak and restored in the Finally block
        ' after the test deletes its own versions.
        For Each s In astrDB.Where(Function(d) File.Exists(d)) : File.Move(s, s & ".testbak") : Next
        Dim strSatz As String = Path.Combine(Path.GetTempPath(), "vn_cd_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strSatz & "/PLAENE") : Directory.CreateDirectory(strSatz & "/KARTEN")
        For Each s In {"PLAENE/kiel.bmp", "PLAENE/d1.bmp", "KARTEN/DE01K001.bmp"} : File.WriteAllText(strSatz & "/" & s, "BM") : Next
        Dim strNB As String = "A TEXT, B TEXT, C TEXT, D TEXT, E TEXT, F TEXT, G TEXT, H TEXT"
        Dim strKarte As String = "KartenName TEXT, Gesamtkartenname TEXT, GeoLaengeOL REAL, GeoBreiteOL REAL, GeoLaengeUR REAL, GeoBreiteUR REAL"
        ' In the chart set, DE01K001.bmp has an empty set name and a neighbour in column A. One of
        ' the two waypoints is marked WP_Selbst.
        Sql(strSatz & "/VistaSatz.mdb", "CREATE TABLE hafen1 (Hafenname TEXT, Hafenkarte TEXT)", "CREATE TABLE Hafenloeschen (HafenName TEXT)",
            "CREATE TABLE detail1 (DetailKarteName TEXT, DetailHintergrundBild TEXT)", "CREATE TABLE Detailloeschen (DetailKarteName TEXT)",
            "CREATE TABLE Karten (" & strKarte & ")", "CREATE TABLE Nachbarn (Karte TEXT, " & strNB & ")", "CREATE TABLE Kartenloeschen (Kartenname TEXT)",
            "CREATE TABLE Katalog (KatalogNr INTEGER, Name TEXT)", "CREATE TABLE Stand (Datum DATETIME)", "CREATE TABLE Wegpunkte (WP_Selbst BIT, Katalog INTEGER, Name TEXT)",
            "INSERT INTO hafen1 VALUES ('Kiel', 'kiel.bmp')", "INSERT INTO detail1 VALUES ('d1.bmp', '')",
            "INSERT INTO Karten VALUES ('DE01K001.bmp', '', 10, 55, 11, 54)", "INSERT INTO Karten VALUES ('DE01K002.bmp', 'DE01', 11, 55, 12, 54)",
            "INSERT INTO Nachbarn (Karte, A) VALUES ('DE01K001.bmp', 'DE01K002.bmp')", "INSERT INTO Katalog VALUES (7, 'Ostsee')",
            "INSERT INTO Stand VALUES ('2024-01-01')", "INSERT INTO Wegpunkte VALUES (FALSE, 7, 'Leuchtturm')", "INSERT INTO Wegpunkte VALUES (TRUE, 7, 'Eigener')")
        Sql(astrDB(0), "CREATE TABLE hafen1 (Hafenname TEXT, Hafenkarte TEXT)", "CREATE TABLE HafenNotiz (Hafenname TEXT)")
        Sql(astrDB(1), "CREATE TABLE detail1 (DetailKarteName TEXT, DetailHintergrundBild TEXT)")
        ' The target Karten table has an autoincrement ID, and Nachbarn has an _ID column for each
        ' letter column, so the import has to map neighbour names to IDs.
        Sql(astrDB(2), "CREATE TABLE Karten (ID INTEGER PRIMARY KEY AUTOINCREMENT, " & strKarte & ", GeoLaengeOL_Nav REAL, GeoBreiteOL_Nav REAL, GeoLaengeUR_Nav REAL, GeoBreiteUR_Nav REAL, KarteAktiv BIT)",
            "CREATE TABLE Nachbarn (ID INTEGER, Karte TEXT, " & strNB & ", " & strNB.Replace(" TEXT", "_ID INTEGER") & ")", "CREATE TABLE Katalog (KatalogNr INTEGER, Name TEXT)")
        Sql(astrDB(3), "CREATE TABLE Wegpunkte (WP_Selbst BIT, Katalog INTEGER, Name TEXT)")
        Environment.SetEnvironmentVariable("VN_CDROM", strSatz)
        Dim lstMeldungen As New List(Of String)
        ' Bedient die Dialoge wie der Benutzer: Laufwerk bestätigen, nach dem Import schließen, Meldungen notieren
        Dim tmr As New Timer With {.Interval = 200}, intTicks As Integer
        AddHandler tmr.Tick, Sub()
                                 intTicks += 1
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     If f.GetType.Name = "frmSelectDrive" Then
                                         ' Invokes the private OK handler by reflection to confirm
                                         ' the offered drive, like the user clicking OK.
                                         f.GetType.GetMethod("btnOk_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
                                     ElseIf f.GetType.Name = "frmDKImport" Then
                                         ' Closes the import dialog once OK is visible and the
                                         ' info label has text, or after 300 ticks, which is about
                                         ' 60 seconds.
                                         If (f.Controls.Find("btnOk", True)(0).Visible AndAlso f.Controls.Find("lblInfo", True)(0).Text <> "") OrElse intTicks > 300 Then f.Close()
                                     Else
                                         ' Records the text of any other window, such as a message
                                         ' box, and closes it. The test then requires that no such
                                         ' window appeared.
                                         lstMeldungen.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text))) : f.Close()
                                     End If
                                 Next
                             End Sub
        Try
            tmr.Start()
            Assert.True(New elvelix.vistanaut.ChartImport.cChartImport().Import_DKSatz())
            Assert.Empty(lstMeldungen)
            Assert.Equal("kiel.bmp", Wert(astrDB(0), "SELECT Hafenkarte FROM hafen1 WHERE Hafenname='Kiel'"))
            Assert.Equal(1L, CLng(Wert(astrDB(1), "SELECT COUNT(*) FROM detail1")))
            ' DE01K001.bmp arrives with an empty set name, but after the import it must read DE01.
            Assert.Equal("DE01", Wert(astrDB(2), "SELECT Gesamtkartenname FROM Karten WHERE KartenName='DE01K001.bmp'"))
            ' Only one chart row may be active after the import, even though two rows were
            ' imported.
            Assert.Equal(1L, CLng(Wert(astrDB(2), "SELECT COUNT(*) FROM Karten WHERE KarteAktiv = TRUE")))
            ' A_ID in Nachbarn must hold the new ID of DE01K002.bmp in the target table.
            Assert.Equal(CLng(Wert(astrDB(2), "SELECT ID FROM Karten WHERE KartenName='DE01K002.bmp'")), CLng(Wert(astrDB(2), "SELECT A_ID FROM Nachbarn")))
            ' A single scalar of Leuchtturm means the waypoint marked WP_Selbst TRUE must not be
            ' the one in the table.
            Assert.Equal("Leuchtturm", Wert(astrDB(3), "SELECT Name FROM Wegpunkte"))
            Assert.True(File.Exists(elvelix.vistanaut.VistaCore.Path.Karten & "/DE01K001.bmp"))
            Assert.True(File.Exists(elvelix.vistanaut.VistaCore.Path.Detailplaene & "/kiel.bmp"))
        Finally
            tmr.Dispose()
            Environment.SetEnvironmentVariable("VN_CDROM", Nothing)
            Directory.Delete(strSatz, True)
            ' Deletes the imported files and test databases, then moves any backed-up originals
            ' back into place.
            For Each s In {elvelix.vistanaut.VistaCore.Path.Karten & "/DE01K001.bmp", elvelix.vistanaut.VistaCore.Path.Detailplaene & "/kiel.bmp", elvelix.vistanaut.VistaCore.Path.Detailplaene & "/d1.bmp"}.Concat(astrDB)
                File.Delete(s)
                If File.Exists(s & ".testbak") Then File.Move(s & ".testbak", s)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub Katalogkarten_TragenDieKachelgroesseEin()
        LogbuchTests.Benutzerordner()
        Directory.CreateDirectory(elvelix.vistanaut.VistaCore.Path.Karten)
        Dim strKachel As String = elvelix.vistanaut.VistaCore.Path.Karten & "/KK000001.bmp"
        Using bmp As New Bitmap(256, 128), fs As FileStream = File.Create(strKachel) : bmp.Save(fs, Imaging.ImageFormat.Bmp) : End Using
        Dim strDB As String = LogbuchTests.Kopie("Vistanaut.mdb")
        ' The row starts with a size of 0 x 0. The catalog row refers to the tile written above,
        ' which is 256 x 128.
        Sql(strDB, "INSERT INTO Karten (KartenName, GesamtKartenname, Massstab, GroesseXinPix, GroesseYinPix, KarteAktiv) VALUES ('KK000001.bmp', 'KK', 50000, 0, 0, TRUE)",
            "INSERT INTO Katalog VALUES (77, 'Kachel', '', 'KK000001.bmp')")
        Dim dbKarten As TeamKernel.clsDatabase = elvelix.vistanaut.VistaCore.Databases.dbKarten
        Try
            ' geöffnet wie in Databases.Init ("Share Deny None", bei Jet Lesen und Schreiben)
            elvelix.vistanaut.VistaCore.Databases.dbKarten = New TeamKernel.clsDatabase(strDB, "", "", "", True)
            Assert.True(elvelix.vistanaut.ChartImport.cChartImport.Update_Katalogkarten())
            ' Closes the engine's connection so the separate connection opened by Wert can read
            ' the updated row.
            elvelix.vistanaut.VistaCore.Databases.dbKarten.CloseConnection()
            Assert.Equal(256, CInt(Wert(strDB, "SELECT GroesseXinPix FROM Karten WHERE KartenName = 'KK000001.bmp'")))
        Finally
            ' Restores the previous global handle so later tests are not left with this copy.
            elvelix.vistanaut.VistaCore.Databases.dbKarten = dbKarten
            File.Delete(strKachel)
        End Try
    End Sub

End Class
