Option Strict On

Imports elvelix.vistanaut.VistaCore

''' <summary>
''' Dekodiert die 6-Bit-Nutzdaten eines zusammengesetzten AIS-VDM-Telegramms (ITU-R M.1371).
''' Nachrichten 1, 2, 3, 18 und 19 ergeben cAIS_DynamicData, 5 und 24 ergeben cAIS_StaticData,
''' alle anderen oder fehlerhafte Nutzdaten Nothing.
''' </summary>
Public Class clsBinaerConverter

#Region "Felder"
    ' Nachricht 24 kommt in zwei Teilen (A: Name, B: Rufzeichen/Typ/Abmessungen); je MMSI gesammelt.
    Private Shared colStatic24 As New Dictionary(Of Long, cAIS_StaticData)
#End Region

#Region "Öffentliche Methoden"
    ''' <summary>
    ''' Converts the payload to a bit string, reads the message type from its first six bits and
    ''' hands the start bits of each field to the matching decoder; any exception, such as a
    ''' Substring past the end of a short payload, falls through to the final Return Nothing.
    ''' </summary>
    Public Shared Function Convert_Binaerstring(ByVal strNutzdaten As String) As Object
        Try
            Dim strBits As String = Binaerstring(strNutzdaten)
            ' 38 bits hold the message type, the repeat indicator and the 30-bit MMSI, which every
            ' decoder reads, so anything shorter is rejected.
            If strBits Is Nothing OrElse strBits.Length < 38 Then Return Nothing
            Dim intTyp As Integer = CInt(Feld(strBits, 0, 6))
            Select Case intTyp
                Case 1, 2, 3 : If strBits.Length >= 168 Then Return Dynamisch(strBits, intTyp, 38, 42, 50, 60, 61, 89, 116, 128, 137, 148)
                ' Types 18 and 19 carry no navigation status or rate of turn, so -1 marks those
                ' fields as absent for Dynamisch.
                Case 18 : If strBits.Length >= 168 Then Return Dynamisch(strBits, intTyp, -1, -1, 46, 56, 57, 85, 112, 124, 133, 147)
                ' Type 19 is longer; its RAIM flag sits at bit 305, so 306 bits are required.
                Case 19 : If strBits.Length >= 306 Then Return Dynamisch(strBits, intTyp, -1, -1, 46, 56, 57, 85, 112, 124, 133, 305)
                Case 5 : If strBits.Length >= 420 Then Return Statisch5(strBits)
                ' Statisch24 checks the extra length that part B needs itself.
                Case 24 : If strBits.Length >= 160 Then Return Statisch24(strBits)
            End Select
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
#End Region

#Region "Bits"
    ''' <summary>Wandelt die 6-Bit-ASCII-Zeichen in eine Folge aus "0" und "1"; Nothing bei ungültigem Zeichen.</summary>
    Private Shared Function Binaerstring(ByVal strNutzdaten As String) As String
        ' A null or empty payload gives Nothing, which the length test in Convert_Binaerstring
        ' rejects.
        If String.IsNullOrEmpty(strNutzdaten) Then Return Nothing
        Dim sb As New System.Text.StringBuilder(strNutzdaten.Length * 6)
        For Each c As Char In strNutzdaten
            ' Each character is shifted into 0..63 and written as six bits, e.g. "1" gives 1 =
            ' "000001", and "w" gives 71 - 8 = 63 = "111111".
            Dim intWert As Integer = AscW(c) - 48
            If intWert > 40 Then intWert -= 8
            ' Characters below "0" or in the gap between the two ranges give a value outside
            ' 0..63, and the whole payload is rejected.
            If intWert < 0 OrElse intWert > 63 Then Return Nothing
            sb.Append(System.Convert.ToString(intWert, 2).PadLeft(6, "0"c))
        Next
        Return sb.ToString
    End Function

    Private Shared Function Feld(ByVal strBits As String, ByVal intStart As Integer, ByVal intLaenge As Integer) As Long
        Return System.Convert.ToInt64(strBits.Substring(intStart, intLaenge), 2)
    End Function

    Private Shared Function FeldVz(ByVal strBits As String, ByVal intStart As Integer, ByVal intLaenge As Integer) As Long
        Dim lngWert As Long = Feld(strBits, intStart, intLaenge)
        ' If the first bit is set, the field is read as two's complement, e.g. the 8 bits
        ' "11111111" give 255 - 256 = -1.
        If strBits.Chars(intStart) = "1"c Then lngWert -= (1L << intLaenge)
        Return lngWert
    End Function

    ''' <summary>6-Bit-Text: 0..31 = "@".."_", 32..63 = " ".."?"; "@" und Leerzeichen am Ende fallen weg.</summary>
    Private Shared Function Text(ByVal strBits As String, ByVal intStart As Integer, ByVal intZeichen As Integer) As String
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To intZeichen - 1
            ' A text field that runs past the end of the bits is cut short instead of raising an
            ' error.
            If intStart + 6 * i + 6 > strBits.Length Then Exit For
            Dim intWert As Integer = CInt(Feld(strBits, intStart + 6 * i, 6))
            ' Values 0..31 become characters 64..95, e.g. 1 becomes "A"; values 32..63 map
            ' directly to " ".."?".
            sb.Append(ChrW(If(intWert < 32, intWert + 64, intWert)))
        Next
        Dim strText As String = sb.ToString
        ' Everything from the first "@" on is padding and is dropped.
        Dim intEnde As Integer = strText.IndexOf("@"c)
        If intEnde >= 0 Then strText = strText.Substring(0, intEnde)
        Return strText.TrimEnd()
    End Function
#End Region

#Region "Nachrichten"
    ''' <summary>Positionsbericht Klasse A (1-3) oder B (18, 19); Startbits der Felder, -1 = fehlt.</summary>
    Private Shared Function Dynamisch(ByVal strBits As String, ByVal intTyp As Integer, ByVal intNavStatus As Integer, ByVal intROT As Integer,
                                      ByVal intSOG As Integer, ByVal intGenau As Integer, ByVal intLaenge As Integer, ByVal intBreite As Integer,
                                      ByVal intCOG As Integer, ByVal intHDG As Integer, ByVal intSekunde As Integer, ByVal intRAIM As Integer) As cAIS_DynamicData
        Dim oDaten As New cAIS_DynamicData
        With oDaten
            .intMessageID = intTyp
            .intRepeatIndicator = CInt(Feld(strBits, 6, 2))
            .lngMMSIUserID = Feld(strBits, 8, 30)
            ' Without a status field, Class B reports get 15.
            .intNavigationalStatus = If(intNavStatus < 0, 15, CInt(Feld(strBits, intNavStatus, 4)))
            ' -128 stays when the message has no rate-of-turn field.
            .sngRateOfTurn = -128
            If intROT >= 0 Then
                ' ROT_AIS = 4,733 * Wurzel(°/min); -128 = keine Angabe, +-127 = mehr als 5°/30 s.
                Dim intWert As Integer = CInt(FeldVz(strBits, intROT, 8))
                .sngRateOfTurn = intWert
                ' Only values strictly inside +-127 are converted, e.g. 47 gives (47 / 4.733)^2 ≈
                ' 98.6 °/min, and the sign is kept through Math.Sign; -128 and +-127 stay as raw
                ' codes.
                If Math.Abs(intWert) < 127 Then .sngRateOfTurn = CSng(Math.Sign(intWert) * (intWert / 4.733) ^ 2)
            End If
            Dim lngSOG As Long = Feld(strBits, intSOG, 10)
            ' 1023 is reported as 0 instead of a speed; otherwise the field is in tenths of a
            ' knot, e.g. 123 gives 12.3.
            .sngVueG = If(lngSOG = 1023, 0, CSng(lngSOG / 10))
            .intPositionAccuracy = CInt(Feld(strBits, intGenau, 1))
            ' Länge/Breite in 1/10000 Minuten; 181° bzw. 91° = nicht verfügbar.
            .sngLaenge = CSng(FeldVz(strBits, intLaenge, 28) / 600000)
            .sngBreite = CSng(FeldVz(strBits, intBreite, 27) / 600000)
            ' The 181° and 91° markers fail this range test, so blnPosValid is False for them.
            .blnPosValid = Math.Abs(.sngLaenge) <= 180 AndAlso Math.Abs(.sngBreite) <= 90
            ' The course is in tenths of a degree and capped at 3600, so the result never exceeds
            ' 360.0.
            .sngKueG = CSng(Math.Min(Feld(strBits, intCOG, 12), 3600) / 10)
            .sngTrueHeading = Feld(strBits, intHDG, 9)
            .intUTCSecond = CInt(Feld(strBits, intSekunde, 6))
            .blnRAIMFlag = Feld(strBits, intRAIM, 1) = 1
            ' Type 19 has no communication state after the RAIM flag; for types 1-3 and 18, the 19
            ' bits still end before bit 168.
            If intTyp <> 19 Then .intCommunicationState = CInt(Feld(strBits, intRAIM + 1, 19))
            .Valid = True
            .UpdateTimestamp()
        End With
        Return oDaten
    End Function

    ''' <summary>Statische und reisebezogene Daten (Nachricht 5).</summary>
    Private Shared Function Statisch5(ByVal strBits As String) As cAIS_StaticData
        Dim oDaten As New cAIS_StaticData
        With oDaten
            .intMessageID = 5
            .intRepeatIndicator = CInt(Feld(strBits, 6, 2))
            .lngMMSIUserID = Feld(strBits, 8, 30)
            .intAIS_Version = CInt(Feld(strBits, 38, 2))
            .lngIMO_Nummer = Feld(strBits, 40, 30)
            .strRufzeichen = Text(strBits, 70, 7)
            .strSchiffsname = Text(strBits, 112, 20)
            .intSchiffstyp = CInt(Feld(strBits, 232, 8))
            ' Abmessungen: Bug 9, Heck 9, Backbord 6, Steuerbord 6 Bit in einem Wert.
            .lngAbmessungen = Feld(strBits, 240, 30)
            .intArt_PosGeraet = CInt(Feld(strBits, 270, 4))
            Dim intMonat As Integer = CInt(Feld(strBits, 274, 4))
            Dim intTag As Integer = CInt(Feld(strBits, 278, 5))
            Dim intStunde As Integer = CInt(Feld(strBits, 283, 5))
            Dim intMinute As Integer = CInt(Feld(strBits, 288, 6))
            ' A zero month or day means no ETA, and strETA_UTC is then left unset; e.g. day 5,
            ' month 7, 14:30 gives "05.07. 14:30", and an hour of 24 or more or a minute of 60 or
            ' more leaves only "05.07.".
            If intMonat > 0 AndAlso intTag > 0 Then
                .strETA_UTC = intTag.ToString("00") & "." & intMonat.ToString("00") & "."
                If intStunde < 24 AndAlso intMinute < 60 Then .strETA_UTC &= " " & intStunde.ToString("00") & ":" & intMinute.ToString("00")
            End If
            ' Tiefgang in 1/10 m.
            .intTiefgang = CInt(Feld(strBits, 294, 8))
            .strBestimmungsort = Text(strBits, 302, 20)
            .Valid = True
            .UpdateTimestamp()
        End With
        Return oDaten
    End Function

    ''' <summary>Statische Daten Klasse B (Nachricht 24, Teil A oder B), je MMSI zusammengeführt.</summary>
    Private Shared Function Statisch24(ByVal strBits As String) As cAIS_StaticData
        Dim lngMMSI As Long = Feld(strBits, 8, 30)
        Dim oDaten As cAIS_StaticData = Nothing
        ' Both parts of one MMSI get the same object, so a name from part A and the fields from
        ' part B end up in one record.
        SyncLock colStatic24
            If Not colStatic24.TryGetValue(lngMMSI, oDaten) Then
                oDaten = New cAIS_StaticData
                colStatic24(lngMMSI) = oDaten
            End If
        End SyncLock
        With oDaten
            .intMessageID = 24
            .intRepeatIndicator = CInt(Feld(strBits, 6, 2))
            .lngMMSIUserID = lngMMSI
            ' The two bits after the MMSI give the part number; 0 is part A with the name, any
            ' other value is read as part B.
            If Feld(strBits, 38, 2) = 0 Then
                .strSchiffsname = Text(strBits, 40, 20)
            Else
                ' The dimensions end at bit 161, so part B needs 162 bits; the record stays in
                ' colStatic24 for a later part.
                If strBits.Length < 162 Then Return Nothing
                .intSchiffstyp = CInt(Feld(strBits, 40, 8))
                .strRufzeichen = Text(strBits, 90, 7)
                .lngAbmessungen = Feld(strBits, 132, 30)
            End If
            .Valid = True
            .UpdateTimestamp()
        End With
        Return oDaten
    End Function
#End Region
End Class
