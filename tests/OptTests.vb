Imports System.Data
Imports TeamKernel
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.Logbuch
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Vistanaut

' Tests zu 012: Routenoptimierung (cToernOptimierung.Optimize) und GRIB-Import (clsGRIB)
Public Class OptTests

    ''' <summary>
    ''' Temporary folder that the data script fills on the first Datei call; every later call copies
    ''' from it.
    ''' </summary>
    Private Shared strDaten As String

    ''' <summary>Eigene Kopie einer Datenbank aus build/data.sh</summary>
    Private Shared Function Datei(ByVal strName As String) As String
        ' The script runs only while strDaten is still Nothing, so at most once per test process.
        If strDaten Is Nothing Then
            strDaten = IO.Path.Combine(IO.Path.GetTempPath(), "vn_opt_" & Guid.NewGuid().ToString("N"))
            Dim strRepo As String = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(Quelle()))
            Process.Start(New ProcessStartInfo("bash", "build/data.sh " & strDaten) With {.WorkingDirectory = strRepo, .UseShellExecute = False}).WaitForExit()
        End If
        ' A GUID prefix gives each call its own file, so no two tests share a database copy.
        Dim strKopie As String = IO.Path.Combine(strDaten, Guid.NewGuid().ToString("N") & strName)
        IO.File.Copy(IO.Path.Combine(strDaten, "Daten", strName), strKopie)
        Return strKopie
    End Function

    Private Shared Function Quelle(<Runtime.CompilerServices.CallerFilePath> Optional ByVal strPfad As String = "") As String
        Return strPfad
    End Function

    <Fact>
    Public Sub Optimize_KreuztGegenanUndFaehrtRaumschots()
        ' Polar diagrams are saved through dbLogbuch, which is pointed at a fresh logbook copy.
        Databases.dbLogbuch = New clsDatabase(Datei("Log_Standard.mdb"))
        ' Polardiagramm bei 10 kn Wind: 4 kn bei 45° zum Wind
        Dim oPD As New clsPolarDiagramm(-1, "")
        Dim oParam As New clsSegelschiffParam(10)
        Dim asngV() As Single = {1, 4, 4.2, 5, 4.5}     ' für 30°, 45°, 50°, 130°, 160°
        For j As Integer = 0 To 4
            oParam.Values(j).sngV_Schiff = asngV(j)
        Next
        oPD.Parameter_Add(oParam)
        ' And, not AndAlso, so the points are saved even when the first save fails.
        Assert.True(oPD.SaveDB() And oPD.SaveDB_Punkte())
        clsDaten.PolardiagrammID = oPD.intID

        ' 2 sm nach Norden gegen den Wind aus 0°, dann 2 sm nach Nordost (45° zum Wind)
        Dim oWP0 As New cGeoPos(10, 54)
        ' 2/60 of a degree of latitude is 2 nm north.
        Dim oWP1 As New cGeoPos(10, 54 + 2 / 60.0F)
        ' √2 nm east plus √2 nm north is a 2 nm leg at 45°, since √(2 + 2) = 2.
        Dim oWP2 As cGeoPos = oWP1.Add_Sm(CSng(Math.Sqrt(2)), CSng(Math.Sqrt(2)))
        Dim aoWP() As cPunkt = {New cPunkt(oWP0), New cPunkt(oWP1), New cPunkt(oWP2)}
        Dim oOpt As New cToernOptimierung
        Dim sngFortschritt As Single
        AddHandler oOpt.ProcessStatusGesamt, Sub(s, v) sngFortschritt = v
        oOpt.Init(3, aoWP, True, True, 10, 0, 0, 0)
        Assert.True(oOpt.Optimize(Nothing, New Date(2024, 5, 1, 8, 0, 0)))
        ' The last progress value reported must be 100.
        Assert.Equal(100, sngFortschritt, 1)

        Dim aoPkt() As cRouteOpt_Punkt = oOpt.OptRouten_Punkte
        ' At 4 kn and 45° to the wind the VMG is 4 · cos 45° ≈ 2.83 kn, so 2 nm upwind take 2 /
        ' 2.83 ≈ 0.707 h.
        Dim dblKreuz As Double = 2 / (4 * Math.Cos(Math.PI / 4))     ' Wendewinkel 45°: VMG 2.83 kn
        ' Schritte gleicher Richtung sind zusammengefasst
        Assert.InRange(aoPkt.Length, 4, 8)
        ' Waypoint 1 is found by position within 0.001 nm, because merging steps shifts the
        ' indices.
        Dim intWP1 As Integer = Array.FindIndex(aoPkt, Function(p) p.geoPos.Distanz_Sm(oWP1) < 0.001)
        Assert.InRange(aoPkt(intWP1).sngDauer, dblKreuz, dblKreuz * 1.02)
        ' The duration is cumulative: at the end it is the beat time plus 2 nm / 4 kn = 0.5 h,
        ' with 2% tolerance.
        Assert.InRange(aoPkt(aoPkt.Length - 1).sngDauer, dblKreuz + 0.5, (dblKreuz + 0.5) * 1.02)
        Assert.True(aoPkt(aoPkt.Length - 1).geoPos.Distanz_Sm(oWP2) < 0.001)
        For i As Integer = 1 To aoPkt.Length - 1
            Dim sngKurs As Single = aoPkt(i).sngKurs
            If i <= intWP1 Then
                ' Up to waypoint 1 every leg is a tack on 45 or 315; after it the course is 45
                ' itself.
                Assert.True(Math.Abs(sngKurs - 45) < 1.5 Or Math.Abs(sngKurs - 315) < 1.5, sngKurs.ToString)
            Else
                Assert.InRange(sngKurs, 44, 46)
            End If
            ' Every leg runs at 4 kn, the polar speed at 45° to the wind.
            Assert.Equal(4, aoPkt(i).sngVSchiff, 1)
            Assert.InRange(Math.Abs(aoPkt(i).sngKursZumWind), 44, 46)
        Next
        ' Beating 2 nm north at 45° covers 2 / cos 45° = 2√2 ≈ 2.83 nm, plus the 2 nm reach gives
        ' about 4.83 nm.
        Assert.Equal(2 + 2 * Math.Sqrt(2), aoPkt.Sum(Function(p) p.sngDistanz), 1)
    End Sub

    ''' <summary>GRIB1-Meldung: 3 x 3 Punkte 10..12°E / 56..54°N (von Nord nach Süd), 18:00 UTC</summary>
    Private Shared Function Meldung(ByVal intParam As Byte, ByVal abytR() As Byte, ByVal intBits As Byte, ByVal abytWerte() As Byte) As Byte()
        Dim lst As New List(Of Byte)
        Dim abytPDS() As Byte = {0, 0, 28, 2, 7, 0, 255, &H80, intParam, 105, 0, 10, 24, 5, 1, 12, 0, 1, 6, 0, 0, 0, 0, 0, 21, 0, 0, 0}
        Dim abytGDS() As Byte = {0, 0, 32, 0, 255, 0, 0, 3, 0, 3, 0, &HDA, &HC0, 0, &H27, &H10, &H80, 0, &HD2, &HF0, 0, &H2E, &HE0, 3, &HE8, 3, &HE8, 0, 0, 0, 0, 0}
        ' The binary section is 11 header bytes plus the packed values, rounded up to even: 9
        ' values give 20, no values give 12.
        Dim intBDS As Integer = 11 + abytWerte.Length
        intBDS += intBDS Mod 2
        lst.AddRange(Text.Encoding.ASCII.GetBytes("GRIB"))
        lst.AddRange(New Byte() {0, 0, 0, 1})
        lst.AddRange(abytPDS) : lst.AddRange(abytGDS)
        lst.AddRange(New Byte() {0, 0, CByte(intBDS), 0, 0, 1}) ' E = 1: Werte * 2
        lst.AddRange(abytR) : lst.Add(intBits) : lst.AddRange(abytWerte)
        ' The pad byte that the rounding above added to the length.
        If intBDS > 11 + abytWerte.Length Then lst.Add(0)
        lst.AddRange(Text.Encoding.ASCII.GetBytes("7777"))
        ' Only the lowest of the three length bytes is written, so each message must stay under
        ' 256 bytes.
        lst(6) = CByte(lst.Count)
        Return lst.ToArray
    End Function

    Private Shared Function GribDatei() As String
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".grb")
        Dim lst As New List(Of Byte)
        ' Druck: 100000 Pa + 2 * Index; Wind Ost 5 m/s + 2 * Index, Nord 0 (ohne Bits: alle gleich dem Referenzwert)
        lst.AddRange(Meldung(2, {&H45, &H18, &H6A, 0}, 8, {0, 1, 2, 3, 4, 5, 6, 7, 8}))
        lst.AddRange(Meldung(33, {&H41, &H50, 0, 0}, 8, {0, 1, 2, 3, 4, 5, 6, 7, 8}))
        lst.AddRange(Meldung(34, {0, 0, 0, 0}, 0, {}))
        IO.File.WriteAllBytes(strFile, lst.ToArray)
        Return strFile
    End Function

    <Fact>
    Public Sub GRIB_Read_FuelltTabellen_UndWetterLiefertWind()
        Databases.dbWPRouten = New clsDatabase(Datei("WPundRouten.mdb"))
        Dim oGRIB As New clsGRIB
        Dim intAnzahl As Integer
        ' Start_SaveDB reports how many records will be stored; 9 is the 3 x 3 grid.
        AddHandler oGRIB.Start_SaveDB, Sub(n As Integer, ByRef t As Integer) intAnzahl = n
        Assert.Equal(clsGRIB.enumGBRIB_Import_Result.enOK, oGRIB.Read(GribDatei(), False))
        Assert.Equal(9, intAnzahl)
        Assert.False(oGRIB.blnImportAktiv)

        ' Südwestecke x = 0, y = 0 ist der 7. Wert (Zeilen von Nord nach Süd)
        Dim rd As OleDb.OleDbDataReader = Databases.dbWPRouten.GetOleDatareader("SELECT * FROM GRIB_Daten WHERE x = 0 AND y = 0")
        Assert.True(rd.Read())
        Assert.Equal(10.0, CDbl(rd("Lg")), 3) : Assert.Equal(54.0, CDbl(rd("Bg")), 3)
        ' Index 6 gives 100000 + 2 · 6 = 100012 Pa, stored as 1000.12 hPa.
        Assert.Equal(1000.12, CDbl(rd("Pressure")), 3)
        rd.Close()
        Dim dt As DataTable = Databases.dbWPRouten.GetDataset("SELECT DatumZeit FROM GRIB_Zeit").Tables(0)
        ' The 18:00 UTC message time is stored converted to the configured time zone.
        Assert.Equal(TeamTools.UTCToDatesetting(New Date(2024, 5, 1, 18, 0, 0), clsDaten.ZeitzoneKennung), CDate(dt.Rows.Cast(Of DataRow).Single()(0)))

        Dim oEngine As New cEngine(Datei("Vistanaut.mdb"), "", strDaten, New Windows.Forms.Panel)
        Dim oWetter As New cWetter(oEngine)
        Dim udt() As cWetter.structRoutenOptDaten = Nothing
        Dim sngV, sngRWK As Single
        Assert.True(oWetter.LoadRoutenOptDaten(New cGeoPos(10, 56), New cGeoPos(12, 54), udt))
        Assert.True(oWetter.Calc(udt, New cGeoPos(11, 55), New Date(2024, 5, 1), sngV, sngRWK))
        ' auf dem Gitterpunkt 11°E / 55°N (5. Wert) gilt sein eigener Wind: 13 m/s
        Assert.Equal(13 * 3600 / 1852.0, sngV, 3)
        ' With only an eastward component the direction is 270.
        Assert.Equal(270, sngRWK, 3)
        ' Gitter mit leerer Zelle neben dem Fundort: kein Wind, aber auch keine Fehlermeldung
        Dim lstFehler As New List(Of String)
        AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                   lstFehler.Add(ex.Message)
                                   Return False
                               End Function
        ' A 3 x 2 grid with only three cells filled; the others stay Nothing.
        Dim aoLuecke(2, 1) As cGRIB_Point_Light
        aoLuecke(0, 0) = New cGRIB_Point_Light(False) With {.Position = New cGeoPos(10, 54)}
        aoLuecke(1, 0) = New cGRIB_Point_Light(False) With {.Position = New cGeoPos(11, 54)}
        aoLuecke(1, 1) = New cGRIB_Point_Light(False) With {.Position = New cGeoPos(11, 55)}
        Dim udtLuecke() As cWetter.structRoutenOptDaten = {New cWetter.structRoutenOptDaten With {.aoGRIB_Points = aoLuecke, .strDatum = udt(0).strDatum}}
        Assert.False(oWetter.Calc(udtLuecke, New cGeoPos(10.5, 54.5), New Date(2024, 5, 1), sngV, sngRWK))
        Assert.Empty(lstFehler)
        ' Anzeige: auf dem Gitterpunkt 11°E / 55°N (5. Wert) gilt sein eigener Druck
        oWetter.Aktiv = True
        ' Karte verschoben, bevor eine Zeit gewählt ist: es wird nichts geladen
        CType(GetType(cEngine).GetField("Referenzkachel_ChangedEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oEngine), [Delegate]).DynamicInvoke(oEngine)
        ' Time(0) is the only time in the file.
        Assert.True(oWetter.Load(New cGeoPos(10, 56), New cGeoPos(12, 54), oWetter.Time(0)))
        ' Index 4 gives 100000 + 2 · 4 = 100008 Pa, i.e. 1000.08 hPa.
        Assert.Equal(1000.08, oWetter.Calc(New cGeoPos(11, 55)).oPressure.sngValue, 2)
        ' Streckendaten laden, während das Gitter gezeigt wird: die Anzeigemaske bleibt
        Assert.True(oWetter.LoadRoutenOptDaten(New cGeoPos(10, 56), New cGeoPos(12, 54), udt))
        Assert.True(oWetter.GRIB_PointMask.oWind0.blnExist)
        ' Strömung ohne eine einzige Zeit: keine Streckendaten
        Assert.False(New cWetter(oEngine, True).LoadRoutenOptDaten(New cGeoPos(10, 56), New cGeoPos(12, 54), udt))
    End Sub

    <Fact>
    Public Sub GRIB_Abbruch_LaesstTabellenLeer()
        Databases.dbWPRouten = New clsDatabase(Datei("WPundRouten.mdb"))
        Dim oGRIB As New clsGRIB
        ' Cancels at the first saved record, after which no rows may remain in GRIB_Zeit_S.
        AddHandler oGRIB.SaveDB_Record, Sub(n) oGRIB.CancelImport = True
        Assert.Equal(clsGRIB.enumGBRIB_Import_Result.enCancel, oGRIB.Read(GribDatei(), True))
        Assert.Equal(0L, CLng(Databases.dbWPRouten.GetDataset("SELECT Count(*) FROM GRIB_Zeit_S").Tables(0).Rows(0)(0)))
        ' A missing file must return enFileError.
        Assert.Equal(clsGRIB.enumGBRIB_Import_Result.enFileError, oGRIB.Read(strDaten & "/fehlt.grb", True))
    End Sub

End Class
