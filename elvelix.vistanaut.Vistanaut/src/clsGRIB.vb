Imports TeamKernel
Imports elvelix.vistanaut.VistaCore.Databases

''' <summary>
''' Import einer GRIB-Datei (Edition 1: Längen-/Breitengitter, einfache Packung) in die
''' Wettertabellen von WPundRouten (GRIB_Zeit/GRIB_Daten, für Strömung GRIB_Zeit_S/GRIB_Daten_S),
''' aus denen cWetter über die Abfragen V_GRIB_* liest. Je Zeitpunkt und Gitterpunkt eine Zeile;
''' Wind und Strömung als Komponenten (Ost, Nord) in kn, Druck in hPa, Temperatur in K.
''' </summary>
Public Class clsGRIB

#Region "Deklarationen"

    Public Enum enumGBRIB_Import_Result
        enOK = 0
        enCancel = 1
        ''' <summary>Datei nicht lesbar oder kein GRIB (Datenbank unverändert)</summary>
        enFileError = 2
        ''' <summary>Keine verwendbaren Felder in der Datei (Datenbank unverändert)</summary>
        enNoData = 3
        enDBError = 4
    End Enum

    ''' <summary>
    ''' True während Read läuft (Dialog bleibt so lange offen)
    ''' </summary>
    Public blnImportAktiv As Boolean = False
    Private blnCancelImport As Boolean = False

    Public Event Start_SaveDB(ByVal intAnzahl As Integer, ByRef intTakt As Integer)
    Public Event SaveDB_Record(ByVal intRecord As Integer)

    ''' <summary>
    ''' Spalten der Wettertabellen, Index wie in getSpalte
    ''' </summary>
    Private Shared ReadOnly astrSpalten() As String = {"Pressure", "Temperature", "Weather", "WindMax", "Wind_0", "Wind_1", _
        "WaveMax", "WavePeriod", "WaveDirection", "CloudCover", "Flow_0", "Flow_1"}
    Private Const cdblKnProMS As Double = 3600.0 / TeamConst.cintMeter_Per_sm

#End Region

#Region "Import"

    Public Property CancelImport() As Boolean
        Get
            Return blnCancelImport
        End Get
        Set(ByVal value As Boolean)
            blnCancelImport = value
        End Set
    End Property

    ''' <summary>
    ''' Liest die (entschlüsselte) GRIB-Datei und ersetzt damit die Wetter- bzw. Strömungsdaten
    ''' </summary>
    ''' <param name="strFile">GRIB-Datei</param>
    ''' <param name="blnFlow">True: Strömungsdatei (Tabellen _S)</param>
    Public Function Read(ByVal strFile As String, ByVal blnFlow As Boolean) As enumGBRIB_Import_Result
        Dim abytDaten() As Byte
        ' Zeile je (Zeit, x, y): Lg, Bg und die Spalten aus astrSpalten
        Dim dicPunkte As New SortedDictionary(Of Tuple(Of Date, Integer, Integer), Object())
        Dim intPos, intLen As Integer

        blnImportAktiv = True
        blnCancelImport = False
        Try
            Try
                abytDaten = IO.File.ReadAllBytes(strFile)
                intPos = findGRIB(abytDaten, 0)
                If intPos < 0 Then Return enumGBRIB_Import_Result.enFileError

                Do While intPos >= 0
                    intLen = 4
                    ' Nur Edition 1; andere Meldungen werden übersprungen
                    If abytDaten(intPos + 7) = 1 Then
                        intLen = getU(abytDaten, intPos + 4, 3)
                        ReadMessage(abytDaten, intPos, blnFlow, dicPunkte)
                    End If
                    intPos = findGRIB(abytDaten, intPos + Math.Max(intLen, 4))
                Loop
            Catch ex As Exception
                Return enumGBRIB_Import_Result.enFileError
            End Try

            If dicPunkte.Count = 0 Then Return enumGBRIB_Import_Result.enNoData
            Return SaveDB(dicPunkte, blnFlow)

        Finally
            blnImportAktiv = False
        End Try
    End Function

    ''' <summary>
    ''' Eine GRIB1-Meldung (PDS, GDS, BMS, BDS) dekodieren und ihre Werte eintragen
    ''' </summary>
    Private Sub ReadMessage(ByVal ab() As Byte, ByVal intPos As Integer, ByVal blnFlow As Boolean, _
            ByVal dicPunkte As SortedDictionary(Of Tuple(Of Date, Integer, Integer), Object()))
        Dim dblFaktor As Double
        Dim intPDS As Integer = intPos + 8
        Dim intFlag As Integer = ab(intPDS + 7)
        Dim intSpalte As Integer = getSpalte(ab(intPDS + 8), blnFlow, dblFaktor)

        ' Unbekannte Größe, Druckflächen (Höhenwetter) oder ohne Gitterbeschreibung: nicht verwendet
        If intSpalte < 0 Or ab(intPDS + 9) = 100 Or (intFlag And &H80) = 0 Then Exit Sub

        'Zeit: Referenzzeit + Vorhersagezeit (UTC -> Zeitzone der Einstellungen)
        '----------------------------------------------------------------------
        Dim intJahrhundert As Integer = 20
        If getU(ab, intPDS, 3) >= 25 Then intJahrhundert = ab(intPDS + 24) - 1
        Dim datZeit As New Date(intJahrhundert * 100 + ab(intPDS + 12), ab(intPDS + 13), ab(intPDS + 14), ab(intPDS + 15), ab(intPDS + 16), 0)
        Dim intP As Integer = ab(intPDS + 18)
        Select Case ab(intPDS + 20)
            Case 2, 3, 4, 5 : intP = ab(intPDS + 19)
            Case 10 : intP = ab(intPDS + 18) * 256 + ab(intPDS + 19)
        End Select
        Select Case ab(intPDS + 17)
            Case 0 : datZeit = datZeit.AddMinutes(intP)
            Case 1 : datZeit = datZeit.AddHours(intP)
            Case 2 : datZeit = datZeit.AddDays(intP)
            Case 10 : datZeit = datZeit.AddHours(3 * intP)
            Case 11 : datZeit = datZeit.AddHours(6 * intP)
            Case 12 : datZeit = datZeit.AddHours(12 * intP)
            Case 13 : datZeit = datZeit.AddMinutes(15 * intP)
            Case 14 : datZeit = datZeit.AddMinutes(30 * intP)
            Case 254 : datZeit = datZeit.AddSeconds(intP)
        End Select
        datZeit = TeamTools.UTCToDatesetting(datZeit, Config.clsDaten.ZeitzoneKennung)
        Dim dblZehnerD As Double = 10.0 ^ getS(ab, intPDS + 26, 2)

        'GDS: nur reguläres Längen-/Breitengitter
        '----------------------------------------
        Dim intGDS As Integer = intPDS + getU(ab, intPDS, 3)
        If ab(intGDS + 5) <> 0 Then Exit Sub
        Dim intNi As Integer = getU(ab, intGDS + 6, 2)
        Dim intNj As Integer = getU(ab, intGDS + 8, 2)
        Dim dblLa1 As Double = getS(ab, intGDS + 10, 3) / 1000.0
        Dim dblLo1 As Double = getS(ab, intGDS + 13, 3) / 1000.0
        Dim dblLa2 As Double = getS(ab, intGDS + 17, 3) / 1000.0
        Dim dblLo2 As Double = getS(ab, intGDS + 20, 3) / 1000.0
        Dim intScan As Integer = ab(intGDS + 27)
        Dim dblDLo As Double = 0
        Dim dblDLa As Double = 0
        If intNi > 1 Then
            ' Schrittweite aus erstem und letztem Punkt, Richtung laut Scanmodus (auch über 180°)
            Dim dblSpanne As Double = dblLo2 - dblLo1
            If (intScan And &H80) = 0 And dblSpanne < 0 Then dblSpanne += 360
            If (intScan And &H80) <> 0 And dblSpanne > 0 Then dblSpanne -= 360
            dblDLo = dblSpanne / (intNi - 1)
        End If
        If intNj > 1 Then dblDLa = (dblLa2 - dblLa1) / (intNj - 1)

        'BMS (Bitmap) und BDS (einfache Packung)
        '---------------------------------------
        Dim intNext As Integer = intGDS + getU(ab, intGDS, 3)
        Dim intBitmap As Integer = -1
        If (intFlag And &H40) <> 0 Then
            ' Vordefinierte Bitmaps (Tabellenreferenz <> 0) werden nicht unterstützt
            If getU(ab, intNext + 4, 2) <> 0 Then Exit Sub
            intBitmap = intNext + 6
            intNext += getU(ab, intNext, 3)
        End If
        Dim intBDS As Integer = intNext
        ' Nur Gitterpunkte mit einfacher Packung (keine Kugelfunktionen, keine komplexe Packung)
        If (ab(intBDS + 3) And &HD0) <> 0 Then Exit Sub
        Dim dbl2E As Double = 2.0 ^ getS(ab, intBDS + 4, 2)
        Dim dblR As Double = getIBM(ab, intBDS + 6)
        Dim intBits As Integer = ab(intBDS + 10)
        Dim lngBit As Long = CLng(intBDS + 11) * 8

        Dim aoZeile() As Object = Nothing
        Dim i, j As Integer
        For k As Integer = 0 To intNi * intNj - 1
            If intBitmap >= 0 AndAlso (ab(intBitmap + k \ 8) And (&H80 >> (k Mod 8))) = 0 Then Continue For

            Dim dblWert As Double = (dblR + getBits(ab, lngBit, intBits) * dbl2E) / dblZehnerD * dblFaktor
            lngBit += intBits

            ' Position im Scanmodus; x von West nach Ost, y von Süd nach Nord
            If (intScan And &H20) = 0 Then
                i = k Mod intNi : j = k \ intNi
            Else
                j = k Mod intNj : i = k \ intNj
            End If
            Dim oKey As Tuple(Of Date, Integer, Integer) = Tuple.Create(datZeit, _
                CInt(IIf(dblDLo >= 0, i, intNi - 1 - i)), CInt(IIf(dblDLa >= 0, j, intNj - 1 - j)))
            If Not dicPunkte.TryGetValue(oKey, aoZeile) Then
                aoZeile = New Object(astrSpalten.Length + 1) {}
                For n As Integer = 0 To aoZeile.GetUpperBound(0)
                    aoZeile(n) = DBNull.Value
                Next
                aoZeile(0) = (dblLo1 + i * dblDLo + 540.0) Mod 360.0 - 180.0
                aoZeile(1) = dblLa1 + j * dblDLa
                dicPunkte.Add(oKey, aoZeile)
            End If
            aoZeile(intSpalte + 2) = dblWert
        Next
    End Sub

    ''' <summary>
    ''' GRIB1-Parameternummer (WMO-Tabelle 2) -> Spalte in astrSpalten, -1 = nicht verwendet
    ''' </summary>
    Private Shared Function getSpalte(ByVal intParam As Integer, ByVal blnFlow As Boolean, ByRef dblFaktor As Double) As Integer
        dblFaktor = cdblKnProMS
        If blnFlow Then
            ' Strömung Ost/Nord (m/s -> kn)
            Select Case intParam
                Case 49, 33 : Return 10
                Case 50, 34 : Return 11
            End Select
            Return -1
        End If
        Select Case intParam
            Case 180 : Return 3              ' Böen
            Case 33 : Return 4               ' Wind Ost
            Case 34 : Return 5               ' Wind Nord
        End Select
        dblFaktor = 1
        Select Case intParam
            Case 1, 2 : dblFaktor = 0.01 : Return 0   ' Druck Pa -> hPa
            Case 11 : Return 1                      ' Temperatur K
            Case 100 : Return 6                     ' signifikante Wellenhöhe m
            Case 103, 108 : Return 7                ' Wellenperiode s
            Case 101, 107 : Return 8                ' Wellenrichtung Grad
            Case 71 : dblFaktor = 0.08 : Return 9   ' Bewölkung % -> Achtel
        End Select
        Return -1
    End Function

#End Region

#Region "DB"

    ''' <summary>
    ''' Ersetzt die Tabelleninhalte in einer Transaktion; Abbruch oder Fehler lassen die alten Daten stehen
    ''' </summary>
    Private Function SaveDB(ByVal dicPunkte As SortedDictionary(Of Tuple(Of Date, Integer, Integer), Object()), _
            ByVal blnFlow As Boolean) As enumGBRIB_Import_Result
        Dim strSuffix As String = CStr(IIf(blnFlow, "_S", ""))
        Dim intTakt As Integer = 1
        Dim intRecord As Integer = 0
        Dim datZeit As Date = Date.MinValue
        Dim oTrans As OleDb.OleDbTransaction = Nothing

        RaiseEvent Start_SaveDB(dicPunkte.Count, intTakt)
        intTakt = Math.Max(intTakt, 1)

        Try
            dbWPRouten.OpenConnection()
            oTrans = dbWPRouten.Connection.BeginTransaction()
            Dim cmdZeit As New OleDb.OleDbCommand("DELETE FROM GRIB_Daten" & strSuffix, dbWPRouten.Connection, oTrans)
            cmdZeit.ExecuteNonQuery()
            cmdZeit.CommandText = "DELETE FROM GRIB_Zeit" & strSuffix
            cmdZeit.ExecuteNonQuery()
            cmdZeit.CommandText = "INSERT INTO GRIB_Zeit" & strSuffix & " (DatumZeit) VALUES (?)"
            cmdZeit.Parameters.Add("DatumZeit", OleDb.OleDbType.Date)

            Dim cmdDaten As New OleDb.OleDbCommand("INSERT INTO GRIB_Daten" & strSuffix & " (DatumZeit, x, y, Lg, Bg, " & _
                String.Join(", ", astrSpalten) & ") VALUES (?, ?, ?" & New String("?"c, astrSpalten.Length + 2).Replace("?", ", ?") & ")", _
                dbWPRouten.Connection, oTrans)
            cmdDaten.Parameters.Add("DatumZeit", OleDb.OleDbType.Date)
            cmdDaten.Parameters.Add("x", OleDb.OleDbType.Integer)
            cmdDaten.Parameters.Add("y", OleDb.OleDbType.Integer)
            For n As Integer = 0 To astrSpalten.Length + 1
                cmdDaten.Parameters.Add("p" & n.ToString, OleDb.OleDbType.Double)
            Next

            For Each oPunkt As KeyValuePair(Of Tuple(Of Date, Integer, Integer), Object()) In dicPunkte
                ' Zeitpunkte aufsteigend (sortiert) eintragen
                If oPunkt.Key.Item1 <> datZeit Then
                    datZeit = oPunkt.Key.Item1
                    cmdZeit.Parameters(0).Value = datZeit
                    cmdZeit.ExecuteNonQuery()
                End If
                cmdDaten.Parameters(0).Value = datZeit
                cmdDaten.Parameters(1).Value = oPunkt.Key.Item2
                cmdDaten.Parameters(2).Value = oPunkt.Key.Item3
                For n As Integer = 0 To oPunkt.Value.GetUpperBound(0)
                    cmdDaten.Parameters(n + 3).Value = oPunkt.Value(n)
                Next
                cmdDaten.ExecuteNonQuery()

                intRecord += 1
                If intRecord Mod intTakt = 0 Then RaiseEvent SaveDB_Record(intRecord)
                If blnCancelImport Then
                    oTrans.Rollback()
                    Return enumGBRIB_Import_Result.enCancel
                End If
            Next

            oTrans.Commit()
            Return enumGBRIB_Import_Result.enOK
        Catch ex As Exception
            Try
                If Not oTrans Is Nothing Then oTrans.Rollback()
            Catch
            End Try
            AppError.Message(ex, True)
            Return enumGBRIB_Import_Result.enDBError
        End Try
    End Function

#End Region

#Region "Hilfsfunktionen"

    Private Shared Function findGRIB(ByVal ab() As Byte, ByVal intStart As Integer) As Integer
        For i As Integer = intStart To ab.Length - 8
            If ab(i) = 71 AndAlso ab(i + 1) = 82 AndAlso ab(i + 2) = 73 AndAlso ab(i + 3) = 66 Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Ganzzahl ohne Vorzeichen, intAnzahl Bytes (big endian)
    ''' </summary>
    Private Shared Function getU(ByVal ab() As Byte, ByVal intPos As Integer, ByVal intAnzahl As Integer) As Integer
        Dim intWert As Integer = 0
        For i As Integer = 0 To intAnzahl - 1
            intWert = intWert * 256 + ab(intPos + i)
        Next
        Return intWert
    End Function

    ''' <summary>
    ''' Ganzzahl mit Vorzeichenbit (GRIB1: höchstes Bit = Vorzeichen, Rest = Betrag)
    ''' </summary>
    Private Shared Function getS(ByVal ab() As Byte, ByVal intPos As Integer, ByVal intAnzahl As Integer) As Integer
        Dim intWert As Integer = getU(ab, intPos, intAnzahl)
        Dim intVorzeichen As Integer = 1 << (8 * intAnzahl - 1)
        If (intWert And intVorzeichen) <> 0 Then Return -(intWert And (intVorzeichen - 1))
        Return intWert
    End Function

    ''' <summary>
    ''' IBM-Gleitkommazahl (Vorzeichen, Exponent zur Basis 16 mit Offset 64, 24 Bit Mantisse)
    ''' </summary>
    Private Shared Function getIBM(ByVal ab() As Byte, ByVal intPos As Integer) As Double
        Dim dblWert As Double = getU(ab, intPos + 1, 3) / 16777216.0 * 16.0 ^ ((ab(intPos) And &H7F) - 64)
        If (ab(intPos) And &H80) <> 0 Then Return -dblWert
        Return dblWert
    End Function

    Private Shared Function getBits(ByVal ab() As Byte, ByVal lngBit As Long, ByVal intAnzahl As Integer) As Long
        Dim lngWert As Long = 0
        For b As Long = lngBit To lngBit + intAnzahl - 1
            lngWert = lngWert * 2 + ((ab(CInt(b \ 8)) >> CInt(7 - (b Mod 8))) And 1)
        Next
        Return lngWert
    End Function

#End Region

End Class
