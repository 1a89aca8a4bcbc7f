Imports System.IO
Imports TeamKernel

' Tests der Datenbankschicht: clsDatabase über den OleDb-Ersatz (stubs/OleDb) auf den Datenbanken,
' die build/data.sh aus data/*.sql baut.
Public Class DatabaseTests

    ''' <summary>
    ''' Folder of the built databases, shared by all tests in the process so that build/data.sh runs
    ''' only once. Each test then works on its own copy.
    ''' </summary>
    Private Shared strDaten As String
    Private ReadOnly lstFehler As New List(Of String)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets a fresh error list. Errors go to
    ''' that list instead of a dialog, and the tests count them.
    ''' </summary>
    Public Sub New()
        AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                   lstFehler.Add(ex.Message)
                                   Return False
                               End Function
    End Sub

    ''' <summary>Baut die Daten einmal mit build/data.sh und gibt eine eigene Kopie der Datei zurück.</summary>
    Private Shared Function Datei(ByVal strName As String) As String
        If strDaten Is Nothing Then
            ' CallerFilePath gives this source file's path as compiled, so two parents up is the
            ' repository root, where build/data.sh lies.
            Dim strRepo As String = Path.GetDirectoryName(Path.GetDirectoryName(Quelle()))
            Dim strZiel As String = Path.Combine(Path.GetTempPath(), "vn_db_" & Guid.NewGuid().ToString("N"))
            Dim p As Process = Process.Start(New ProcessStartInfo("bash", "build/data.sh " & strZiel) With {.WorkingDirectory = strRepo, .UseShellExecute = False})
            p.WaitForExit()
            ' A failing build stops the test here, before any copy is tried.
            Assert.Equal(0, p.ExitCode)
            strDaten = Path.Combine(strZiel, "Daten")
        End If
        ' The GUID prefix gives each call its own file beside the originals, with the original
        ' name kept at the end.
        Dim strKopie As String = Path.Combine(strDaten, Guid.NewGuid().ToString("N") & "_" & strName)
        File.Copy(Path.Combine(strDaten, strName), strKopie)
        Return strKopie
    End Function

    Private Shared Function Quelle(<Runtime.CompilerServices.CallerFilePath> Optional ByVal strPfad As String = "") As String
        Return strPfad
    End Function

    Private Shared Function Zeile(ByVal ParamArray aoWerte() As Object) As clsDatabase.clsRow
        ' Paare aus Feldname und Wert; der Typ folgt aus dem Wert
        Dim row As New clsDatabase.clsRow
        For i As Integer = 0 To aoWerte.Length - 1 Step 2
            Dim v As Object = aoWerte(i + 1)
            ' For example, Zeile("DiagrammID", 1, "V_Wind", 6.0) gives an Integer field and a
            ' Decimal field. A Nothing value is neither type and becomes Text.
            row.Add(CStr(aoWerte(i)), v, If(TypeOf v Is Double, clsDatabase.clsRow.enumTyp.enDecimal,
                                          If(TypeOf v Is Integer, clsDatabase.clsRow.enumTyp.enInteger, clsDatabase.clsRow.enumTyp.enText)))
        Next
        Return row
    End Function

    Private Shared Function Wert(ByVal db As clsDatabase, ByVal strSql As String) As Object
        Dim rd As OleDb.OleDbDataReader = db.GetOleDatareader(strSql)
        Try
            ' Gives the first column of the first row, or Nothing when there is no row. The reader
            ' is closed even when Read fails.
            Return If(rd.Read(), rd(0), Nothing)
        Finally
            rd.Close()
        End Try
    End Function

    <Fact>
    Public Sub Zeile_EinfuegenLesenAendernLoeschen()
        Dim db As New clsDatabase(Datei("LogVorlage.mdb"))
        Dim intID As Integer
        ' AutoWert über Adapter, CommandBuilder und SELECT @@IDENTITY
        Assert.True(db.InsertRow("Polardiagramm", Zeile("Name", "Bavaria 36", "Laenge", 10.5), "ID", intID))
        Assert.True(db.InsertRow("Polardiagramm", Zeile("Name", "Zweites"), "ID", intID))
        ' On the fresh copy the IDs start at 1, so the second insert passes back 2 through intID.
        Assert.Equal(2, intID)
        Assert.Equal(1, db.UpdateRow("Polardiagramm", "ID=1", Zeile("Name", "Neu", "Kommentar", "k")))
        Assert.True(db.InsertRows("Polarpunkte", New clsDatabase.clsRow() {Zeile("DiagrammID", 1, "V_Wind", 6.0), Zeile("DiagrammID", 1, "V_Wind", 4.0)}))
        Dim rd As OleDb.OleDbDataReader = db.GetOleDatareader("SELECT * FROM Polardiagramm WHERE ID=1")
        Assert.True(rd.Read())
        ' Field names are found regardless of case, and ID comes back as Integer.
        Assert.Equal("Neu", rd("name"))
        Assert.Equal(10.5, rd("Laenge"))
        Assert.IsType(Of Integer)(rd("ID"))
        rd.Close()
        ' Ascending order makes 4.0 the first of the two V_Wind values.
        Assert.Equal(4.0, Wert(db, "SELECT V_Wind FROM Polarpunkte WHERE DiagrammID=1 ORDER BY V_Wind"))
        Dim n As Integer
        Assert.True(db.ExecuteCommand("DELETE FROM Polardiagramm WHERE ID=1", n))
        ' Deleting ID 1 affects one row and leaves only "Zweites".
        Assert.Equal(1, n)
        Assert.Equal(1, db.GetDataset("SELECT * FROM Polardiagramm").Tables(0).Rows.Count)
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Anweisung_NachFehlerBleibtDieNaechsteGespeichert()
        Dim db As New clsDatabase(Datei("WPundRouten.mdb"))
        Assert.True(db.ExecuteCommand("INSERT INTO Routen (ID, Bezeichnung) VALUES (1, 'R1')"))
        ' doppelter Schlüssel: die Transaktion wird zurückgenommen, die nächste Anweisung bleibt gespeichert
        Assert.False(db.ExecuteCommand("INSERT INTO Routen (ID, Bezeichnung) VALUES (1, 'R2')"))
        Assert.True(db.ExecuteCommand("INSERT INTO Routen (ID, Bezeichnung) VALUES (2, 'R2')"))
        Assert.Equal(2, CInt(Wert(db, "SELECT Count(*) FROM Routen")))
        ' Only the duplicate insert reported an error. The count of 2 is R1 and the row with ID 2.
        Assert.Single(lstFehler)
    End Sub

    <Fact>
    Public Sub GespeicherteAbfrage_FiltertNachDatumauswahl()
        Dim db As New clsDatabase(Datei("Log_Standard.mdb"))
        ' 01052024 is inserted twice, so rows 1 and 3 match that day and row 2 does not.
        For Each strTag As String In {"01052024", "02052024", "01052024"}
            Assert.True(db.InsertRow("Nautik", Zeile("[Datum]", strTag, "[Bemerkung]", "b" & strTag)))
        Next
        ' Datumauswahl gets 01052024, and the sort ID DESC returns 3 before 1.
        Dim rd As OleDb.OleDbDataReader = db.GetOleDatareader("SELECT * FROM V_Nautik", New String() {"Datumauswahl"}, New Object() {"01052024"}, "", "ID DESC")
        Assert.True(rd.Read()) : Assert.Equal(3, rd("ID"))
        Assert.True(rd.Read()) : Assert.Equal(1, rd("ID"))
        Assert.False(rd.Read())
        rd.Close()
        ' ohne Wert für den Parameter: Fehler wie bei Jet
        Assert.Null(db.GetOleDatareader("SELECT * FROM V_Nautik"))
        Assert.Single(lstFehler)
    End Sub

    <Fact>
    Public Sub HafenFilter_EntfernungInSeemeilenUndFangbereich()
        Dim db As New clsDatabase(Datei("HafHabu.mdb"))
        ' Kiel lies at 54°30' N and Fern at 55°00' N, both at 10° E. Ohne has no latitude and is
        ' written as SQL Null through If.
        For Each o As Object() In {New Object() {"Kiel", 54, 30.0}, New Object() {"Fern", 55, 0.0}, New Object() {"Ohne", Nothing, Nothing}}
            db.ExecuteCommand("INSERT INTO hafen1 (Hafenname, BreiteDir, hbreitegrad, hbreiteminuten, LaengeDir, hlaengegrad, hlaengeminuten) VALUES ('" &
                              o(0) & "', 'N', " & If(o(1), "Null") & ", " & If(o(2), "Null") & ", 'E', 10, 0)")
        Next
        ' wie frmHafenhandbuch: Namen leer, Werte nach Position (Länge, Breite, Fangbereich in sm)
        Dim rd As OleDb.OleDbDataReader = db.GetOleDatareader("SELECT * FROM HafenFilterEntf", New String(2) {}, New Object() {10.0!, 54.0!, 40.0})
        Assert.True(rd.Read())
        Assert.Equal("Kiel", rd("Hafenname"))
        Assert.Equal(30.0, CDbl(rd("Entfernung")), 6)
        Assert.False(rd.Read())
        rd.Close()
        ' With a range of 10000, both positioned harbours come back, Fern first at 60 sm, and Ohne
        ' still does not.
        rd = db.GetOleDatareader("SELECT * FROM HafenFilterAlph", New String(2) {}, New Object() {10.0, 54.0, 10000})
        Assert.True(rd.Read()) : Assert.Equal("Fern", rd("Hafenname"))
        Assert.Equal(60.0, CDbl(rd("Entfernung")), 6)
        Assert.True(rd.Read()) : Assert.False(rd.Read())
        rd.Close()
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub AccessDialekt_LiteraleTopLikeIIfPlatzhalter()
        Dim db As New clsDatabase(Datei("WPundRouten.mdb"))
        ' "Text", & und True/False
        Assert.True(db.ExecuteCommand("INSERT INTO Wegpunkte (wp_nummer, wp_name, wp_eigene, Katalog, wp_breite_grad, wp_laenge_grad) VALUES (7, ""Boje"" & ' A', True, '12/', 0.5, 0)"))
        Assert.True(db.ExecuteCommand("INSERT INTO Wegpunkte (wp_nummer, wp_name, wp_eigene, Katalog, wp_breite_grad, wp_laenge_grad) VALUES (9, 'Tonne', FALSE, '*', 0, 0)"))
        Assert.Equal(7, Wert(db, "SELECT max(wp_nummer)as [max] FROM wegpunkte WHERE wp_eigene=true"))
        ' The lower-case 'boje a' still finds the row, so text comparison ignores case.
        Assert.Equal(True, Wert(db, "SELECT wp_eigene FROM Wegpunkte WHERE wp_name = 'boje a'"))
        ' Both rows match, 7 through LIKE and 9 through '*', and TOP 1 with descending order
        ' returns number 9.
        Assert.Equal("Tonne", Wert(db, "SELECT TOP 1 wp_name FROM Wegpunkte WHERE (katalog LIKE '%12/%' OR katalog = '*' ) ORDER BY wp_nummer DESC"))
        Assert.Equal("fremd", Wert(db, "SELECT IIf(wp_eigene, 'eigen', 'fremd') FROM Wegpunkte WHERE wp_nummer = 9"))
        ' The filter with ? takes its value 7 from the parameter array.
        Dim rd As OleDb.OleDbDataReader = db.GetOleDatareader("SELECT wp_name FROM Wegpunkte", New String() {"nr"}, New Object() {7}, "wp_nummer = ?")
        Assert.True(rd.Read()) : Assert.Equal("Boje A", rd(0))
        rd.Close()
        ' gespeicherte Abfrage mit Text-Parameter "Eigene" wie cPunkt.LoadDB
        rd = db.GetOleDatareader("SELECT * FROM WegpunktEntf ORDER BY Entfernung", New String() {"Meine Länge", "Meine Breite", "Fangbereich", "Eigene"}, New Object() {0, 0, 100, "true"})
        Assert.True(rd.Read()) : Assert.Equal(7, rd("wp_nummer"))
        Assert.False(rd.Read())
        rd.Close()
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub AccessDialekt_DatumDivisionUndUpdateJoin()
        Dim db As New clsDatabase(Datei("Vistanaut.mdb"))
        Dim dbK As New clsDatabase(Datei("WPundRouten.mdb"))
        ' The # literal is read month first, which matches the expected value, and it lies between
        ' the two bounds of the query.
        Assert.True(dbK.ExecuteCommand("INSERT INTO Routen (Bezeichnung, Stand) VALUES ('R', #5/1/2024 14:30:00#)"))
        Assert.Equal(New Date(2024, 5, 1, 14, 30, 0), Wert(dbK, "SELECT Stand FROM Routen WHERE Stand > #4/30/2024# AND Stand < Now()"))
        ' / divides as floating point here, so 7 / 2 gives 3.5, not 3.
        Assert.Equal(3.5, Wert(dbK, "SELECT 7 / 2"))
        ' UPDATE ... INNER JOIN ... SET wie beim Kartenimport
        Assert.True(db.ExecuteCommand("INSERT INTO Karten (KartenName) VALUES ('K1')"))
        Assert.True(db.ExecuteCommand("INSERT INTO Nachbarn (Karte, A) VALUES ('K2', 'K1')"))
        ' The join sets A_ID of the row naming K1 to the new Karten ID, 1. Umgebung then reads K1
        ' back for the chart K2.
        Assert.True(db.ExecuteCommand("Update Nachbarn Inner Join Karten ON (Nachbarn.A = Karten.KartenName) Set Nachbarn.A_ID = Karten.ID"))
        Assert.Equal(1, Wert(db, "SELECT A_ID FROM Nachbarn"))
        Assert.Equal("K1", Wert(db, "SELECT O1MM FROM Umgebung WHERE KartenName = 'K2'"))
        Assert.Empty(lstFehler)
    End Sub

End Class
