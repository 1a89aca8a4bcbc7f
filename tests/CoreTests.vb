Imports System.Globalization
Imports System.Windows.Forms
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Schatztruhe

' Tests zu Config, VistaCore und Schatztruhe
Public Class CoreTests

    <Fact>
    Public Sub Einstellungen_UeberstehenSaveUndReload()
        clsDaten.GRIB_File_Weather = "wetter.grb"
        clsDaten.Kreuzpeilung2Color = Color.Teal
        ' This value is not overwritten before Reload, so it only checks that 0.5 is read back
        ' unchanged.
        clsDaten.WPErreichtDistanz_sm = 0.5!
        clsDaten.Vistanaut_RegCheckDatum = New Date(2024, 3, 5, 17, 30, 0)
        clsDaten.Save()
        clsDaten.GRIB_File_Weather = ""
        clsDaten.Kreuzpeilung2Color = Color.Red
        clsDaten.Vistanaut_RegCheckDatum = Date.Today
        clsDaten.Reload()
        Assert.Equal("wetter.grb", clsDaten.GRIB_File_Weather)
        Assert.Equal(Color.Teal.ToArgb(), clsDaten.Kreuzpeilung2Color.ToArgb())
        Assert.Equal(0.5!, clsDaten.WPErreichtDistanz_sm)
        ' The time of day saved with the value is dropped, and only the day comes back.
        Assert.Equal(New Date(2024, 3, 5), clsDaten.Vistanaut_RegCheckDatum)
        ' nie gelesene Werte behalten ihre Vorgabe (Mono schrieb sie sonst leer)
        Assert.NotEqual("", clsDaten.Sprache)
        ' Cleared and saved again so that the stored settings do not keep the test value.
        clsDaten.GRIB_File_Weather = "" : clsDaten.Save()
    End Sub

    <Fact>
    Public Sub CheckFiles_KopiertVorlagen_UndMeldetFehlende()
        ' Der Ordner besteht schon: kein Willkommensfenster
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\DK_Navigation\VistanautLight")
        ' A fresh application folder gets an empty Daten folder and a chart template in Satz00.
        ' The log database name gets a GUID so its target cannot exist before the run. Path here
        ' is the program's class, which is why the framework one is written IO.Path.
        Dim strApp As String = IO.Path.GetTempPath() & "vnapp" & Guid.NewGuid.ToString("N")
        IO.Directory.CreateDirectory(strApp & "\Daten")
        IO.Directory.CreateDirectory(strApp & "\Satz00")
        IO.File.WriteAllText(strApp & "\Satz00\TEST.GTR", "x")
        Path.cstrDB_LogbuchStandard = "Log_" & Guid.NewGuid.ToString("N") & ".mdb"
        Path.Init(strApp)
        Dim astrZiel() As String = {Path.DB_Workgroup, Path.DB_Karten, Path.DB_HafenHabu, Path.DB_DetailPlan, Path.DB_WPRouten, Path.DB_LogbuchVorlage, Path.DB_LogbuchStandard, Path.Karten & "\TEST.GTR"}
        ' Only targets that did not exist before the test are remembered, so the Finally block
        ' deletes just what CheckFiles created.
        Dim lstNeu = astrZiel.Where(Function(s) Not IO.File.Exists(s)).ToList()
        Try
            ' Daten holds no templates yet, so CheckFiles reports failure.
            Assert.False(Path.CheckFiles())
            ' The first seven targets are the databases, and each gets a template of its own file
            ' name in Daten. TEST.GTR comes from Satz00. The second CheckFiles then succeeds,
            ' copies both kinds and writes the install path to the ini.
            For Each s In astrZiel.Take(7)
                IO.File.WriteAllText(strApp & "\Daten\" & s.Substring(s.LastIndexOf("\") + 1), "x")
            Next
            Assert.True(Path.CheckFiles())
            Assert.True(IO.File.Exists(Path.DB_LogbuchStandard))
            Assert.True(IO.File.Exists(Path.Karten & "\TEST.GTR"))
            Assert.True(IO.File.ReadAllText(Path.DKRoot & "\vistanautLight.ini").Contains("Installpfad=" & strApp))
        Finally
            lstNeu.ForEach(AddressOf IO.File.Delete)
            IO.Directory.Delete(strApp, True)
            ' The shared log name is set back so that later tests see the default.
            Path.cstrDB_LogbuchStandard = "Log_Standard.mdb"
        End Try
    End Sub

    <Fact>
    Public Sub GeoPos_DistanzKursUndText()
        Dim p1 As New cGeoPos(10, 54)
        Dim p2 As New cGeoPos(11, 55)
        ' One degree north and one degree east from 10° E, 54° N give 69.38 sm on an initial
        ' course of 30.14°, checked to one decimal.
        Assert.Equal(69.38, p1.Distanz_Sm(p2), 1)
        Assert.Equal(30.14, p1.Rwk(p2), 1)
        Dim alt = Threading.Thread.CurrentThread.CurrentCulture
        ' Invariant culture fixes the decimal point in the text. x is longitude, so -7.5 gives W,
        ' and 0.5° prints as 30.0000 minutes.
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Dim p3 As New cGeoPos(-7.5!, 54.5!)
        Assert.Equal("W 007°30.0000'", p3.x_Text)
        Assert.Equal("N 054°30.0000'", p3.y_Text)
        Threading.Thread.CurrentThread.CurrentCulture = alt
    End Sub

    <Fact>
    Public Sub MovePos_NachOsten_Bei54Grad()
        Dim p As New cGeoPos(10, 54)
        p.Move_Pos(90, 1)
        Assert.Equal(1, cGeoPos.Distanz_GeoSm(New cGeoPos(10, 54), p), 3)
        p.Move_Pos(90, 6, 600)
        ' The expected x is 2 sm east in all, so the call with 6 and 600 adds the second sm. At
        ' 54°, one sm east is 1/(60·cos 54°) ≈ 0.02835° of longitude, which gives about 10.0567.
        Assert.Equal(10 + 2 / (60 * Math.Cos(54 * Math.PI / 180)), p.x, 4)
    End Sub

    <Fact>
    Public Sub PixPos_Rotate()
        Dim v As New cPixPos(3, 4)
        ' Turning (3, 4) by 90 gives (-4, 3), a counter-clockwise turn in x-y coordinates, and the
        ' length 5 is kept.
        v.Rotate(90)
        Assert.Equal(5, v.Len, 4)
        Assert.Equal(-4, v.x, 4)
        Assert.Equal(3, v.y, 4)
    End Sub

    <Fact>
    Public Sub AIS_Timeouts()
        Dim d As New cAIS_DynamicData
        ' A timestamp 200 s old must already pass the first timeout but not the second, so the
        ' first limit lies below 200 s and the second does not.
        d.Timestamp = DateTime.UtcNow.AddSeconds(-200)
        Assert.True(d.isTimeout_1())
        Assert.False(d.isTimeout_2())
    End Sub

    <Fact>
    Public Sub NautikStatus_HinUndZurueck()
        Assert.Equal("L", Tools.ConvertNautikStatus_Num2TextKurz("3"))
        Assert.Equal("3", Tools.ConvertNautikStatus_Text2Num("L"))
        Assert.Equal("0", Tools.ConvertNautikStatus_Text2Num(""))
    End Sub

    <Fact>
    Public Sub Schatztruhe_JedeSeite_UndSenderZeitfenster()
        For Each e As frmSchatztruhe.enumSchatztruhe In {frmSchatztruhe.enumSchatztruhe.frmVTGebiete, frmSchatztruhe.enumSchatztruhe.frmWarn,
                frmSchatztruhe.enumSchatztruhe.frmNetz, frmSchatztruhe.enumSchatztruhe.frmWettersender, frmSchatztruhe.enumSchatztruhe.frmWetterKarte,
                frmSchatztruhe.enumSchatztruhe.frmWind, frmSchatztruhe.enumSchatztruhe.frmSeegang, frmSchatztruhe.enumSchatztruhe.frmFlaggen,
                frmSchatztruhe.enumSchatztruhe.frmWetterLegende, frmSchatztruhe.enumSchatztruhe.frmHafenhandbuch, frmSchatztruhe.enumSchatztruhe.frmCopyRight}
            ' Each page must set blnOK and load a picture into pb.
            Using f As New frmSchatztruhe(e, 1, "Ostsee")
                Assert.True(f.blnOK)
                Assert.NotNull(CType(f.Controls("pb"), PictureBox).Image)
            End Using
        Next
        Using f As New frmSchatztruhe(frmSchatztruhe.enumSchatztruhe.frmWettersender, 1, "Ostsee")
            ' Shown first, because PerformClick does nothing on a button that is not visible.
            f.Show()
            Dim btn = CType(f.Controls("btnVorZurueck"), Button)
            btn.PerformClick()
            Assert.Equal("00:00 - 11:00", btn.Text)
        End Using
    End Sub

End Class
