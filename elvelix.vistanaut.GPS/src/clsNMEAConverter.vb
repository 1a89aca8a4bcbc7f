' Parses a stream of NMEA 0183 text into per-sentence parser objects, merges their latest values
' into navigation and satellite data objects, raises events for decoded AIS messages, and builds
' outgoing navigation sentences with checksums. CheckComplete cuts incoming text into complete
' sentences that end in CR LF. CheckSatz tests each one's checksum, and the sentence then goes to
' the parser in colSatz whose Kennung matches characters 4 to 6. The data-level Convert overload
' first runs the counting overload, then reads each parser's State and checkTimestamp result in a
' fixed precedence order to fill clsNavData and clsSatState. Text after the last complete sentence
' comes back through strRest, so a later call can finish an incomplete sentence. The shared
' NMEARecord_ builders do not touch that state, and each ends with AddCheckSum plus CR LF.
Option Strict On

Imports BelneNix.DKConst
Imports TeamKernel.TeamTools
Imports elvelix.vistanaut.VistaCore

''' <summary>
''' The parser instances are fields, so whatever they hold after one Convert call is still there on
''' the next; the merge step relies on checkTimestamp to decide whether that data is still usable.
''' </summary>
Public Class clsNMEAConverter
    ''' <summary>
    ''' Upper bound on buffered text: CheckComplete throws away everything before the last 5000
    ''' characters, so a rest that is never drained cannot grow without limit.
    ''' </summary>
    Private Const cintMaxStringLength As Integer = 5000
    ''' <summary>
    ''' Start marker of ordinary sentences. CheckComplete also looks for the AIS marker and begins
    ''' at whichever comes first, and AddCheckSum only accepts lines that start with this character.
    ''' </summary>
    Private Const cstrAnfangskennung_GPS As String = "$"
    Private Const cstrAnfangskennung_AIS As String = "!"
    ''' <summary>
    ''' Sentence terminator: CheckComplete cuts on it, and every generated sentence ends with it.
    ''' </summary>
    Private Const cstrEndeKennung As String = ControlChars.CrLf
    ''' <summary>
    ''' Registry of the parsers in lookup order. Convert gives a sentence to the first entry whose
    ''' Kennung matches, and CheckTimestamps walks all of them.
    ''' </summary>
    Private colSatz As New Collection
    ''' <summary>
    ''' One parser per supported type; the merge in the second Convert reads their public values and
    ''' State directly.
    ''' </summary>
    Private oRMC As New clsNMEAString_RMC
    Private oGGA As New clsNMEAString_GGA
    Private oGSA As New clsNMEAString_GSA
    Private oMWV As New clsNMEAString_MWV
    Private oVTG As New clsNMEAString_VTG
    Private oGLL As New clsNMEAString_GLL
    Private oDPT As New clsNMEAString_DPT
    Private oVHW As New clsNMEAString_VHW
    Private oGSV As New clsNMEAString_GSV
    Private oAIS_VDM As New clsNMEAString_AIS_VDM

    ''' <summary>
    ''' Snapshot of every parser's State, refreshed by the data-level Convert overload before it
    ''' merges, so callers can see which sentence types currently parse as valid.
    ''' </summary>
    Public udtGPSMessageState As structGPSMessageState

    ''' <summary>
    ''' Raised from Convert for each complete AIS sentence whose binary payload decodes to a
    ''' cAIS_DynamicData or cAIS_StaticData object respectively.
    ''' </summary>
    Public Event AIS_DynamicData(ByVal oAISData As cAIS_DynamicData)
    Public Event AIS_StaticData(ByVal oAISData As cAIS_StaticData)
    ''' <summary>
    ''' Raised when an AIS sentence leaves the AIS parser in the error or invalid state; it carries
    ''' no data.
    ''' </summary>
    Public Event AISErrorData()

    ''' <summary>
    ''' One field per parser, copied from its State property before the merge calls checkTimestamp,
    ''' so the fields reflect the state left by parsing.
    ''' </summary>
    Public Structure structGPSMessageState
        Public RMC As clsNMEAString.enumState
        Public GGA As clsNMEAString.enumState
        Public GLL As clsNMEAString.enumState
        Public VTG As clsNMEAString.enumState
        Public DPT As clsNMEAString.enumState
        Public VHW As clsNMEAString.enumState
        Public MWV As clsNMEAString.enumState
        Public GSA As clsNMEAString.enumState
        Public GSV As clsNMEAString.enumState
        Public AIS_VDM As clsNMEAString.enumState
    End Structure


    ''' <summary>
    ''' Fills colSatz. The Add order decides which parser wins if two share a Kennung, and only
    ''' parsers added here are consulted by Convert and CheckTimestamps.
    ''' </summary>
    Public Sub New()
        'zusammenstellen der Klassen
        colSatz.Add(oRMC)
        colSatz.Add(oGGA)
        colSatz.Add(oGSA)
        colSatz.Add(oMWV)
        colSatz.Add(oVTG)
        colSatz.Add(oGLL)
        colSatz.Add(oDPT)
        colSatz.Add(oVHW)
        colSatz.Add(oGSV)
        colSatz.Add(oAIS_VDM)
    End Sub

    ''' <summary>
    ''' Ages every parser without feeding new text. An exception from one parser ends the loop at
    ''' that point and is swallowed, so later parsers in colSatz are not checked.
    ''' </summary>
    Public Sub CheckTimestamps()
        Try
            For Each oSatz As clsNMEAString In colSatz
                oSatz.checkTimestamp()
            Next
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' konvertiert den übergebenen String in die Datenobjekte
    ''' </summary>
    ''' <param name="strInput">Input</param>
    ''' <param name="blnAISConvert">True: Konvertierung von AIS Daten</param>
    ''' <param name="nNMEARecords">Anzahl verarbeiteter Sätze</param>
    ''' <param name="strRest">nicht konvertierter Rest</param>
    ''' <returns>True: Konvertierung erfolgreich</returns>
    Public Function Convert(ByVal strInput As String, ByVal blnAISConvert As Boolean, ByRef nNMEARecords As Integer, _
                             ByRef strRest As String) As Boolean
        ' Returns True whenever no exception occurs, even if sentences failed their checksum or
        ' matched no parser. nNMEARecords counts every sentence cut out, valid or not.
        Dim blnConvert_OK As Boolean = False

        Try
            nNMEARecords = 0
            Dim strSatz As String = ""
            Dim blnTempNMEA As Boolean = False
            Dim strKennung As String = ""
            Dim nRecord As Integer = 0
            Dim oTempSatz As clsNMEAString
            Dim blnFlagInvalidSatz As Boolean

            ' Until a sentence is found the rest is the whole input, so a chunk with no complete
            ' sentence comes back unchanged apart from the 5000-character cap.
            strRest = strInput
            ' The 100-sentence cap bounds the work per call, and anything beyond it stays in
            ' strRest. Each pass feeds the previous rest back in as strInput.
            While nRecord < 100 AndAlso CheckComplete(strInput, strSatz, strRest)
                strInput = strRest
                nRecord += 1
                blnTempNMEA = False : strKennung = ""
                If CheckSatz(strSatz) Then
                    ' Characters 4 to 6 are the sentence type after the one-character marker and
                    ' two-character talker, e.g. "$GPRMC,..." gives "RMC" and "!AIVDM,..." gives
                    ' "VDM".
                    strKennung = Mid(strSatz, 4, 3)

                    ' Only the first parser with a matching Kennung analyses the sentence.
                    ' blnTempNMEA records that one did, which the AIS step below requires.
                    For Each oTempSatz In colSatz
                        If strKennung = oTempSatz.Kennung Then
                            oTempSatz.AnalyseInput(strSatz)
                            blnTempNMEA = True
                            Exit For
                        End If
                    Next
                Else
                    blnFlagInvalidSatz = True
                End If

                ' AIS decoding happens here, per sentence, so each complete AIS message raises its
                ' event as soon as it is read. A sentence that failed its checksum leaves
                ' strKennung empty and blnTempNMEA False, so it never gets here.
                If blnAISConvert And blnTempNMEA And strKennung = oAIS_VDM.Kennung Then
                    oAIS_VDM.checkTimestamp()
                    If oAIS_VDM.State = clsNMEAString.enumState.enValid Then
                        If oAIS_VDM.IsComplete Then
                            ' A Nothing result or a payload of any other type raises no event.
                            Dim objAISData As Object = clsBinaerConverter.Convert_Binaerstring(oAIS_VDM.oBinaryData.Value)
                            If objAISData Is Nothing Then
                            ElseIf TypeOf (objAISData) Is cAIS_DynamicData Then
                                Dim oDynData As cAIS_DynamicData = CType(objAISData, cAIS_DynamicData)
                                RaiseEvent AIS_DynamicData(oDynData)
                            ElseIf TypeOf (objAISData) Is cAIS_StaticData Then
                                Dim oStaticData As cAIS_StaticData = CType(objAISData, cAIS_StaticData)
                                RaiseEvent AIS_StaticData(oStaticData)
                            End If
                        End If
                    ElseIf oAIS_VDM.State = clsNMEAString.enumState.enError Or oAIS_VDM.State = clsNMEAString.enumState.enInvalid Then
                        ' States other than valid, error and invalid raise nothing here.
                        RaiseEvent AISErrorData()
                    End If
                End If
        End While
        nNMEARecords = nRecord
        blnConvert_OK = True
        Catch ex As Exception
            ' Any exception is shown in a message box and ends the loop. nNMEARecords then stays
            ' 0, and strRest holds whatever CheckComplete last left in it.
            MsgBox(ex.ToString)
            blnConvert_OK = False
        End Try
        Return blnConvert_OK
    End Function

    ''' <summary>
    ''' konvertiert den übergebenen String in die Datenobjekte
    ''' </summary>
    ''' <param name="strInput">Input</param>
    ''' <param name="blnAISConvert">True: Konvertierung von AIS-Daten aktiv</param>
    ''' <param name="oGPSData">GPS-Daten</param>
    ''' <param name="oSatData">Satelittendaten</param>
    ''' <param name="strRest">nicht konvertierter Rest</param>
    ''' <returns>True: Konvertierung fehlerfrei</returns>
    Public Function Convert(ByVal strInput As String, ByVal blnAISConvert As Boolean, _
                            ByVal oGPSData As clsGPS.clsNavData, ByVal oSatData As clsGPS.clsSatState, ByRef strRest As String) As Boolean
        Dim blnConvert_OK As Boolean = False

        Dim nSatzAnzahl As Integer = 0
        ' Parsing runs first so the parsers hold the newest data. The counting overload's own
        ' result flag and count are not consulted here.
        Convert(strInput, blnAISConvert, nSatzAnzahl, strRest)

        Try
            Dim blnTimestampOK As Boolean
            Dim blnBasisdatenOK_RMC As Boolean
            Dim blnBasisdatenOK_GGA As Boolean
            Dim blnDatum As Boolean
            Dim blnPositionOK As Boolean
            Dim blnHeightOK As Boolean
            Dim blnKuegVueg As Boolean
            Dim blnMagnVar As Boolean
            Dim blnHDoP As Boolean
            Dim blnTiefe As Boolean
            Dim dblWindTrue As Double
            Dim dblWindUnrue As Double
            Dim dblWindV_Unrue As Double
            Dim dblWindV_Rue As Double
            Dim dblvSchiff As Double
            Dim dblWindDirRue As Double
            Dim dblWindDirUnrue As Double
            Dim dblDir_Schiff As Double
            Dim dblWindDirRue_x As Double
            Dim dblWindDirRue_y As Double
            Dim dblWindDirUnrue_x As Double
            Dim dblWindDirUnrue_y As Double

            Try
                udtGPSMessageState.RMC = oRMC.State
                udtGPSMessageState.GGA = oGGA.State
                udtGPSMessageState.GLL = oGLL.State
                udtGPSMessageState.VTG = oVTG.State
                udtGPSMessageState.DPT = oDPT.State
                udtGPSMessageState.VHW = oVHW.State
                udtGPSMessageState.MWV = oMWV.State
                udtGPSMessageState.GSA = oGSA.State
                udtGPSMessageState.GSV = oGSV.State
                udtGPSMessageState.AIS_VDM = oAIS_VDM.State

                blnBasisdatenOK_RMC = False
                blnBasisdatenOK_GGA = False
                blnKuegVueg = False
                blnPositionOK = False
                blnHeightOK = False
                blnMagnVar = False
                blnHDoP = False
                blnDatum = False
                blnTiefe = False

                With oGPSData
                    ' Reset clears the target first, so every field that no fresh valid sentence
                    ' supplies below keeps what Reset leaves instead of data from an earlier call.
                    .Reset()
                    ' Each sentence type is gated by its checkTimestamp result together with
                    ' State, so a stale or invalid sentence contributes nothing. The bln flags
                    ' record what has been filled, and later, lower-priority sentences only fill
                    ' the gaps.
                    blnTimestampOK = oRMC.checkTimestamp()
                    'RC21
                    If blnTimestampOK And oRMC.State = clsNMEAString.enumState.enValid Then
                        .oStatus.Value = oRMC.oStatus.Value
                        .enGPSDatenstatus = oRMC.enGPSDatenstatus

                        'Quellstring aufteilen in die Unterinfos
                        If oRMC.oDatumZeit_UTC.Valid Then
                            .oDatumZeit.Value = oRMC.oDatumZeit_UTC.Value
                            blnDatum = True
                        End If
                        If oRMC.oBreite.Valid And oRMC.oLaenge.Valid Then
                            .oBreite.Value = oRMC.oBreite.Value
                            .oLaenge.Value = oRMC.oLaenge.Value
                            blnPositionOK = True
                        End If
                        If oRMC.oKueg.Valid Then
                            .oKueg.Value = oRMC.oKueg.Value
                        End If
                        If oRMC.oVueg.Valid Then
                            .oVueg.Value = oRMC.oVueg.Value
                        End If
                        ' blnKuegVueg needs both course and speed valid, even though each is
                        ' copied on its own above. It later decides whether the wind calculation
                        ' uses the ship's motion.
                        blnKuegVueg = oRMC.oKueg.Valid And oRMC.oVueg.Valid
                        If oRMC.oMagnVar.Valid Then
                            .oMagnVar.Value = oRMC.oMagnVar.Value
                            blnMagnVar = True
                        End If
                    Else
                        ' Without a fresh valid RMC the fix is marked invalid; a valid GGA or GLL
                        ' below can still mark it active again.
                        .oStatus.Value = "V"
                        .enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enInvalid
                    End If

                    'RC27
                    blnTimestampOK = oGGA.checkTimestamp()
                    If blnTimestampOK And oGGA.State = clsNMEAString.enumState.enValid Then
                        ' GGA changes the fix status only when its own status is positive.
                        If oGGA.enGPSDatenstatus > 0 Then
                            .enGPSDatenstatus = oGGA.enGPSDatenstatus
                            .oStatus.Value = "A"
                        End If

                        'Quellstring aufteilen in die Unterinfos
                        If Not blnDatum Then
                            If oGGA.oDatumZeit_UTC.Valid Then
                                .oDatumZeit.Value = oGGA.oDatumZeit_UTC.Value
                                blnDatum = True
                            End If
                        End If
                        ' Unlike the date, a valid GGA position replaces an RMC position
                        ' unconditionally.
                        If oGGA.oBreite.Valid And oGGA.oLaenge.Valid Then
                            .oBreite.Value = oGGA.oBreite.Value
                            .oLaenge.Value = oGGA.oLaenge.Value
                            blnPositionOK = True
                        End If
                        If oGGA.oHoehe.Valid Then
                            .oHoehe.Value = oGGA.oHoehe.Value
                            blnHeightOK = True
                        End If
                        If oGGA.oHDOP.Valid Then
                            .oHDOP.Value = oGGA.oHDOP.Value
                            blnHDoP = True
                        End If
                    End If

                    'RC16
                    blnTimestampOK = oVTG.checkTimestamp()
                    If blnTimestampOK And oVTG.State = clsNMEAString.enumState.enValid Then
                        ' VTG course and speed overwrite RMC's when both are valid, and set
                        ' blnKuegVueg even if RMC had only one of the two.
                        If oVTG.oKueg.Valid And oVTG.oVueg.Valid Then
                            .oKueg.Value = oVTG.oKueg.Value
                            .oVueg.Value = oVTG.oVueg.Value
                            blnKuegVueg = True
                        End If
                        ' Magnetic variation from VTG is a fallback, used only when RMC gave none.
                        If Not blnMagnVar Then
                            If oVTG.oMagnVar.Valid Then
                                .oMagnVar.Value = oVTG.oMagnVar.Value
                                blnMagnVar = True
                            End If
                        End If
                    End If

                    'RC5
                    blnTimestampOK = oGLL.checkTimestamp()
                    If blnTimestampOK And oGLL.State = clsNMEAString.enumState.enValid Then
                        ' Any fresh valid GLL marks the fix active and raises a status below 1 to
                        ' enValid_GPS. Its position and date are only fallbacks when nothing
                        ' earlier supplied them.
                        .oStatus.Value = "A"
                        If .enGPSDatenstatus < 1 Then
                            .enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enValid_GPS
                        End If
                        If Not blnPositionOK Then
                            If oGLL.oBreite.Valid And oGLL.oLaenge.Valid Then
                                .oBreite.Value = oGLL.oBreite.Value
                                .oLaenge.Value = oGLL.oLaenge.Value
                                blnPositionOK = True
                            End If
                        End If
                        If Not blnDatum Then
                            If oGLL.oDatumZeit_UTC.Valid Then
                                .oDatumZeit.Value = oGLL.oDatumZeit_UTC.Value
                                blnDatum = True
                            End If
                        End If

                    End If

                    ' Plausibility check on whatever position ended up in the target. Latitude
                    ' outside ±90 or longitude outside ±180 sets status "V" without clearing the
                    ' values.
                    If .oBreite.Value < -90 Or .oBreite.Value > 90 Or _
                       .oLaenge.Value < -180 Or .oLaenge.Value > 180 Then
                        .oStatus.Value = "V"
                    End If

                    'PY128
                    blnTimestampOK = oDPT.checkTimestamp()
                    If blnTimestampOK And oDPT.State = clsNMEAString.enumState.enValid Then
                        ' Depth is taken from DPT alone.
                        If oDPT.oTiefe.Valid Then
                            .oTiefe.Value = oDPT.oTiefe.Value
                            blnTiefe = True
                        End If
                    End If

                    'RC12
                    blnTimestampOK = oMWV.checkTimestamp()
                    ' Wind status is blank when MWV is stale; otherwise it is MWV's own status,
                    ' even if State is not valid.
                    If Not blnTimestampOK Then
                        .oWind_Status.Value = ""
                    Else
                        .oWind_Status.Value = oMWV.oStatus.Value
                    End If
                    If blnTimestampOK And oMWV.State = clsNMEAString.enumState.enValid Then
                        .oWind_VUnit.Value = oMWV.oV_Unit.Value
                        ' Defaults for when course and speed are not usable: ship speed 0 and
                        ' course 0, so the vector sums below reduce to the measured wind alone.
                        dblvSchiff = 0
                        dblDir_Schiff = 90 * RadPerGrad
                        dblWindDirRue = 0

                        If blnKuegVueg Then
                            ' Speed over ground in knots becomes metres per second (1852 m per
                            ' mile over 3600 s), e.g. 6 kn gives about 3.087. The course is kept
                            ' in degrees for the final rotation and converted with Winkel_von_RWK
                            ' and RadPerGrad for the vector.
                            dblvSchiff = .oVueg.Value * 1852 / 3600
                            dblWindDirRue = .oKueg.Value
                            dblDir_Schiff = Winkel_von_RWK(.oKueg.Value) * RadPerGrad
                        End If
                        ' Reference "R" means the measured wind is relative: its values are stored
                        ' as-is, and the true wind is derived by adding the ship's velocity
                        ' vector. Any other reference letter takes the true-wind branch.
                        If oMWV.oReference.Value = "R" Then
                            .oWind_V_Relativ.Value = oMWV.oV.Value
                            .oWind_Dir_Relativ.Value = oMWV.oDir.Value
                            dblWindDirUnrue = (oMWV.oDir.Value - dblWindDirRue) Mod 360
                            dblWindDirUnrue = Winkel_von_RWK(dblWindDirUnrue) * RadPerGrad
                            ' Each component is the wind vector plus the ship vector. Their length
                            ' is the true speed, and rwk of them, rotated back by the course,
                            ' gives the true direction.
                            dblWindV_Unrue = oMWV.oV.Value
                            'Berechnung x,y Koordinaten
                            dblWindDirUnrue_x = dblWindV_Unrue * Math.Cos(dblWindDirUnrue) + _
                                                dblvSchiff * Math.Cos(dblDir_Schiff)
                            dblWindDirUnrue_y = dblWindV_Unrue * Math.Sin(dblWindDirUnrue) + _
                                                dblvSchiff * Math.Sin(dblDir_Schiff)
                            'Berechnung Wind absolut und rel Richtung
                            .oWind_V_Wahrer.Value = Math.Sqrt(dblWindDirUnrue_x * dblWindDirUnrue_x + _
                                                             dblWindDirUnrue_y * dblWindDirUnrue_y)
                            .oWind_Dir_Wahrer.Value = rwk(dblWindDirUnrue_x, dblWindDirUnrue_y)
                            ' Adds the course back and wraps into 0 to 360, e.g. an rwk result of
                            ' 300 plus course 90 gives 390 Mod 360 = 30. A negative remainder gets
                            ' 360 added.
                            .oWind_Dir_Wahrer.Value = (.oWind_Dir_Wahrer.Value + dblWindDirRue) Mod 360
                            If .oWind_Dir_Wahrer.Value < 0 Then
                                .oWind_Dir_Wahrer.Value += 360
                            End If
                        Else
                            ' The measured wind is true: it is stored as-is, and the relative wind
                            ' is derived by subtracting the ship's velocity vector.
                            .oWind_V_Wahrer.Value = oMWV.oV.Value
                            .oWind_Dir_Wahrer.Value = oMWV.oDir.Value

                            'Berechnung relative Richtung
                            dblWindDirUnrue = (oMWV.oDir.Value - dblWindDirRue) Mod 360
                            'nur hier nötig
                            If dblWindDirUnrue < 0 Then
                                ' VB Mod keeps the sign of the dividend, so true wind 30° with
                                ' course 90° gives (30 - 90) Mod 360 = -60, which is lifted to
                                ' 300.
                                dblWindDirUnrue += 360
                            End If
                            dblWindDirUnrue = Winkel_von_RWK(dblWindDirUnrue) * RadPerGrad
                            dblWindV_Rue = oMWV.oV.Value

                            'Berechnung x,y relativ
                            dblWindDirRue_x = dblWindV_Rue * Math.Cos(dblWindDirUnrue) - _
                                                dblvSchiff * Math.Cos(dblDir_Schiff)
                            ' Subtracting the ship vector yields the wind as felt aboard. With no
                            ' usable course/speed the ship term is 0, so relative speed equals
                            ' true speed.
                            dblWindDirRue_y = dblWindV_Rue * Math.Sin(dblWindDirUnrue) - _
                                                dblvSchiff * Math.Sin(dblDir_Schiff)
                            'Berechnung Wind relativ absolut und relativ Richtung
                            .oWind_V_Relativ.Value = Math.Sqrt(dblWindDirRue_x * dblWindDirRue_x + _
                                                     dblWindDirRue_y * dblWindDirRue_y)
                            ' Same wrap as the true-wind branch: rwk result plus course, Mod 360,
                            ' with negatives lifted by 360.
                            .oWind_Dir_Relativ.Value = rwk(dblWindDirRue_x, dblWindDirRue_y)
                            .oWind_Dir_Relativ.Value = (.oWind_Dir_Relativ.Value + dblWindDirRue) Mod 360
                            If .oWind_Dir_Relativ.Value < 0 Then
                                .oWind_Dir_Relativ.Value += 360
                            End If

                        End If

                    End If

                    'RC13
                    blnTimestampOK = oVHW.checkTimestamp()
                    ' Water status is "A" only for a fresh valid VHW and blank otherwise. The
                    ' values below are copied under the same condition, with no fallback source.
                    If Not blnTimestampOK Then
                        .oWasser_Status.Value = ""
                    ElseIf oVHW.State = clsNMEAString.enumState.enValid Then
                        .oWasser_Status.Value = "A"
                    Else
                        .oWasser_Status.Value = ""
                    End If

                    If blnTimestampOK And oVHW.State = clsNMEAString.enumState.enValid Then

                        'Quellstring aufteilen in die Unterinfos
                        .oWassser_V.Value = oVHW.oV_Kn.Value
                        .oWassser_Dir_True.Value = oVHW.oDir_True.Value
                        .oWassser_Dir_Magn.Value = oVHW.oDir_Magn.Value

                    End If
                End With

                With oSatData
                    ' The parser objects themselves are handed over as references, so the
                    ' satellite object sees whatever later Convert calls write into them.
                    .oSatz_GSA = oGSA
                    .oSatz_GSV = oGSV

                    'Anzahl der Sattelitten und Modus 3D übernehmen
                    oGSV.checkTimestamp()
                    oGSA.checkTimestamp()
                    If oGSV.State = clsNMEAString.enumState.enValid And oGSA.State = clsNMEAString.enumState.enValid Then
                        .blnValid = False
                        If oGSV.oSatAnz.Valid Then
                            .intSatelittenAnzahl = oGSV.oSatAnz.Value
                            .blnValid = True
                        End If
                        .intModus3D = oGSA.oMode_3D.Value
                    Else
                        .blnValid = False
                    End If
                End With

                'AIS verarbeiten
                oAIS_VDM.checkTimestamp()

                ' Returns True when the merge completes. An exception anywhere in it returns
                ' False, possibly after oGPSData has been partly filled.
                Return True

            Catch ex As Exception

                Return False

            End Try
        Finally

        End Try
        Return blnConvert_OK

    End Function

    ''' <summary>
    ''' Cuts the first complete sentence out of strIn. On True, strSatz holds the text from marker
    ''' through CR LF and strRest the text after it. On False, strSatz is empty because no marker or
    ''' no CR LF was found, and strRest keeps the possibly shortened input.
    ''' </summary>
    Private Function CheckComplete(ByVal strIn As String, ByRef strSatz As String, ByRef strRest As String) As Boolean
        Dim blnReturn As Boolean = False
        strSatz = ""
        strRest = strIn

        Try
            ' Keeps only the newest 5000 characters, e.g. an input of 5200 characters loses its
            ' first 200.
            If strIn.Length > cintMaxStringLength Then
                strIn = strIn.Substring(strIn.Length - cintMaxStringLength, cintMaxStringLength)
                strRest = strIn
            End If

            Dim nPos As Integer
            Dim nPosBegin_GPS As Integer
            Dim nPosBegin_AIS As Integer

            ' The sentence starts at the earlier of the two markers. InStr is 1-based and returns
            ' 0 when the marker is absent.
            nPosBegin_GPS = InStr(strIn, cstrAnfangskennung_GPS, CompareMethod.Text)
            nPosBegin_AIS = InStr(strIn, cstrAnfangskennung_AIS, CompareMethod.Text)
            nPos = nPosBegin_GPS
            If nPosBegin_GPS > 0 Then
                If nPosBegin_AIS > 0 And nPosBegin_AIS < nPosBegin_GPS Then
                    nPos = nPosBegin_AIS
                End If
            ElseIf (nPosBegin_AIS > 0) Then
                nPos = nPosBegin_AIS

            End If
            If nPos <= 0 Then
                Return False
            Else

                ' Drops any leading text before the marker, keeping everything from position nPos
                ' to the end.
                strSatz = Right(strIn, strIn.Length - nPos + 1)                 'Nur noch Teilstring weiterverarbeiten
                strIn = strSatz

                nPos = InStr(1, strSatz, cstrEndeKennung, CompareMethod.Text)
                ' nPos is 0 when the terminator has not arrived yet, so the incomplete sentence
                ' stays in strRest.
                If nPos <= 1 Then
                    strSatz = ""
                    Return False
                End If

                ' nPos points at the CR, so nPos + 1 characters take in both CR and LF. Worked
                ' example: "$AB" CR LF "X" has CR at 4, giving the five-character sentence "$AB"
                ' CR LF.
                strSatz = Mid(strSatz, 1, nPos + 1)

                'Rest ermitteln
                strRest = Right(strIn, strIn.Length - nPos)
                ' In that example, Right leaves LF "X" (6 - 4 characters), and Mid from position 2
                ' drops the LF, leaving "X".
                strRest = Mid(strRest, cstrEndeKennung.Length)

                Return True
            End If

        Catch ex As Exception
            strSatz = ""
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A sentence is valid when clsConverterBase.InspectCheckSum accepts it; any exception counts
    ''' as invalid.
    ''' </summary>
    Private Function CheckSatz(ByVal strSatz As String) As Boolean

        Try
            If clsConverterBase.InspectCheckSum(strSatz) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "NMEARecord"
    ''' <param name="strStatus">V: ungültig, A: gültig</param>
    ''' <param name="strModeIndicator">A: Autonomous, D: Differential, E: Estimated, 
    ''' M: Manual Input, S: simulate, N: not valid</param>
    ''' <param name="dblAblage">in Meilen</param>
    Public Shared Function NMEARecord_XTE(ByVal strStatus As String, ByVal strModeIndicator As String, ByVal dblAblage As Double) As String
        ' Builds a cross-track error sentence. Any status other than "A" becomes "V" and fills
        ' both status fields. A positive offset is written as L and zero or negative as R, e.g.
        ' -0.25 gives "0.250,R", followed by unit N.
        Dim strReturn As String = ""

        Dim strKennung As String = cstrAnfangskennung_GPS & "ECXTE" & ","
        Dim strAblage As String
        Dim strAblage_L_R As String

        If strStatus <> "A" Then
            strStatus = "V"
        End If

        If dblAblage > 0 Then
            strAblage_L_R = "L"
        Else
            strAblage_L_R = "R"
        End If

        dblAblage = Math.Abs(dblAblage)
        strAblage = FormatNMEADouble(dblAblage, "0.000")

        strReturn = cstrAnfangskennung_GPS & "ECXTE,"
        strReturn &= strStatus & "," & strStatus & "," & strAblage & "," & strAblage_L_R & ",N"
        ' An empty mode indicator leaves the field off entirely, giving the shorter sentence form.
        If strModeIndicator.Length > 0 Then
            strReturn = strReturn & "," & strModeIndicator
        End If
        ' The checksum is computed before the terminator is added, over the text after "$".
        strReturn = AddCheckSum(strReturn)
        strReturn = strReturn & cstrEndeKennung
        Return strReturn

    End Function

    Public Shared Function NMEARecord_BWC(ByVal strModeIndicator As String, ByVal datDatumZeit_UTC As Date, _
                          ByVal dblBreite_WP As Double, ByVal dblLaenge_WP As Double, ByVal dblMagnVar As Double, _
                          ByVal dblBearing As Double, ByVal dblDistanz_WP As Double, ByVal intWPId As Integer) As String
        ' Builds a bearing-and-distance-to-waypoint sentence: UTC time, waypoint position, true
        ' bearing, magnetic bearing, distance in N and the waypoint id.
        Dim strReturn As String = ""
        Dim strZeit As String
        Dim strBreite As String
        Dim strLaenge As String
        Dim strMagnVar As String
        Dim strBearing As String
        Dim strDistanz As String

        strZeit = datDatumZeit_UTC.ToString("HHmmss")
        strBreite = DoubleToNMEABreite(dblBreite_WP)
        strLaenge = DoubleToNMEALaenge(dblLaenge_WP)
        ' The last two characters of the DoubleToNMEABreite/Laenge text are cut off. The first
        ' remaining character is later emitted as the hemisphere field and the rest as the value
        ' field.
        strBreite = strBreite.Substring(0, strBreite.Length - 2)
        strLaenge = strLaenge.Substring(0, strLaenge.Length - 2)
        strBearing = FormatNMEADouble(dblBearing, "0.0")
        ' Magnetic bearing is true bearing minus variation, e.g. 100 with variation -3 gives
        ' "103.0".
        strMagnVar = FormatNMEADouble(dblBearing - dblMagnVar, "0.0")
        strDistanz = FormatNMEADouble(dblDistanz_WP, "0.00")

        ' intWPId.ToString("00") pads to at least two digits: 7 gives "07", while 123 stays "123".
        strReturn = cstrAnfangskennung_GPS & "ECBWC" & "," & _
                    strZeit & "," & _
                    strBreite.Substring(1) & "," & strBreite.Substring(0, 1) & "," & _
                    strLaenge.Substring(1) & "," & strLaenge.Substring(0, 1) & "," & _
                    strBearing & ",T," & strMagnVar & ",M," & strDistanz & ",N," & _
                    intWPId.ToString("00")
        If strModeIndicator.Length > 0 Then
            strReturn = strReturn & "," & strModeIndicator
        End If
        strReturn = AddCheckSum(strReturn)
        strReturn = strReturn & cstrEndeKennung
        Return strReturn

    End Function

    ''' <summary>
    ''' Distanzen in Nautischen Meilen, Geschwindigkeiten in Knoten
    ''' </summary>
    ''' <param name="strStatus">A gültig, V: ungültig</param>
    ''' <param name="strModeIndicator">A: Autonomous, D: Differential, E: Estimated, M: Manual Input, S: simulate, N: not valid</param>
    ''' <remarks>letzte vier Datenfelder sind WP Informationen</remarks>
    Public Shared Function NMEARecord_RMB(ByVal strStatus As String, ByVal strModeIndicator As String, ByVal dblAblage As Double, _
                          ByVal dblBreite_WP As Double, ByVal dblLaenge_WP As Double, ByVal dblDistanz_WP As Double, _
                          ByVal dblBearing As Double, ByVal dblVMG As Double, ByVal blnWPerreicht As Boolean, _
                          ByVal intWPId As Integer) As String
        ' Builds a navigation-to-waypoint sentence: offset and side, origin id fixed at "00",
        ' destination id, waypoint position, distance, bearing, closing velocity and arrival flag.
        Dim strReturn As String = ""
        Dim strAblage As String
        Dim strAblage_L_R As String
        Dim strBreite As String
        Dim strLaenge As String
        Dim strDistanz As String = "00"
        Dim strBearing As String
        Dim strStatus_WP As String
        Dim strVMG As String

        If strStatus <> "A" Then
            strStatus = "V"
        End If

        If dblAblage > 0 Then
            strAblage_L_R = "L"
        Else
            strAblage_L_R = "R"
        End If

        dblAblage = Math.Abs(dblAblage)
        ' The offset is clamped to 9.99 after taking its magnitude, so 12.3 to the left is sent as
        ' "9.99,L".
        If dblAblage > 9.99 Then
            dblAblage = 9.99
        End If
        strAblage = FormatNMEADouble(dblAblage, "0.00")

        strBreite = DoubleToNMEABreite(dblBreite_WP)
        strLaenge = DoubleToNMEALaenge(dblLaenge_WP)
        strBreite = strBreite.Substring(0, strBreite.Length - 2)
        strLaenge = strLaenge.Substring(0, strLaenge.Length - 2)

        ' Distance is capped at 999.9 and then formatted with two decimals, giving "999.90".
        If dblDistanz_WP > 999.9 Then
            dblDistanz_WP = 999.9
        End If
        strDistanz = FormatNMEADouble(dblDistanz_WP, "0.00")
        strBearing = FormatNMEADouble(dblBearing, "0.0")
        strVMG = FormatNMEADouble(dblVMG, "0.0")
        strStatus_WP = "V"
        If blnWPerreicht Then
            strStatus_WP = "A"
        End If

        strReturn = cstrAnfangskennung_GPS & "ECRMB" & "," & _
                    strStatus & "," & strAblage & "," & strAblage_L_R & ",00," & _
                    intWPId.ToString("00") & "," & _
                    strBreite.Substring(1) & "," & strBreite.Substring(0, 1) & "," & _
                    strLaenge.Substring(1) & "," & strLaenge.Substring(0, 1) & "," & _
                    strDistanz & "," & strBearing & "," & strVMG & "," & strStatus_WP
        If strModeIndicator.Length > 0 Then
            strReturn = strReturn & "," & strModeIndicator
        End If
        strReturn = AddCheckSum(strReturn)
        strReturn = strReturn & cstrEndeKennung
        Return strReturn

    End Function

    ''' <summary>
    ''' NMEARecord
    ''' </summary>
    ''' <param name="strStatus">A: gültig, V: ungültig</param>
    ''' <param name="strModeIndicator">'A' = Autonomous  'D' = Differential  'E' = Estimated
    ''' 'M' = Manual Input 'S' = Simulator 'N' = Data Not Valid</param>
    Public Shared Function NMEARecord_RMC(ByVal strStatus As String, ByVal strModeIndicator As String, ByVal datDatumZeit_UTC As Date, _
                          ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal dblVueG As Double, _
                          ByVal dblKueG As Double, _
                          ByVal dblMagnVar As Double) As String
        ' Builds $GPRMC with the GP talker, unlike the EC talker of the other builders. Time and
        ' date come from the same UTC value as HHmmss and ddMMyy.
        Dim strReturn As String = ""
        Dim strZeit As String
        Dim strDatum As String
        Dim strBreite As String
        Dim strLaenge As String
        Dim strVueG As String
        Dim strKueG As String
        Dim strMagnVar As String
        Dim strMagnVar_OW As String

        If strStatus <> "A" Then
            strStatus = "V"
        End If

        strZeit = datDatumZeit_UTC.ToString("HHmmss")
        strDatum = datDatumZeit_UTC.ToString("ddMMyy")

        strBreite = DoubleToNMEABreite(dblBreite)
        strLaenge = DoubleToNMEALaenge(dblLaenge)
        strBreite = strBreite.Substring(0, strBreite.Length - 2)
        strLaenge = strLaenge.Substring(0, strLaenge.Length - 2)

        strVueG = FormatNMEADouble(dblVueG, "0.0")
        strKueG = FormatNMEADouble(dblKueG, "0.0")
        ' The sign of the variation picks the letter: -2.5 becomes "2.5,W", and zero or positive
        ' values get E.
        If dblMagnVar < 0 Then strMagnVar_OW = "W" Else strMagnVar_OW = "E"
        dblMagnVar = Math.Abs(dblMagnVar)
        strMagnVar = FormatNMEADouble(dblMagnVar, "0.0")

        strReturn = "$GPRMC" & "," & strZeit & "," & strStatus & "," & _
                    strBreite.Substring(1) & "," & strBreite.Substring(0, 1) & "," & _
                    strLaenge.Substring(1) & "," & strLaenge.Substring(0, 1) & "," & _
                    strVueG & "," & strKueG & "," & strDatum & "," & strMagnVar & "," & strMagnVar_OW
        If strModeIndicator.Length > 0 Then
            strReturn = strReturn & "," & strModeIndicator
        End If
        strReturn = AddCheckSum(strReturn)
        strReturn = strReturn & cstrEndeKennung
        Return strReturn

    End Function

    ''' <param name="strWindRef">T wahr; R relativ</param>
    ''' <param name="strWindV_Unit">K: km/h; N: Knoten; M: m/sec</param>
    ''' <param name="strWind_Status">A: gültig, V: ungültig</param>
    Public Shared Function NMEARecord_MWV(ByVal dblWindDir As Double, ByVal strWindRef As String, _
                                          ByVal dblWindV As Double, ByVal strWindV_Unit As String, _
                                          ByVal strWind_Status As String) As String
        ' Direction and speed are formatted to one decimal. Reference and unit letters are
        ' inserted unchecked, and only the status is normalised to A or V.
        Dim strReturn As String = ""

        If strWind_Status <> "A" Then
            strWind_Status = "V"
        End If

        Dim strWindDir As String = FormatNMEADouble(dblWindDir, "0.0")
        Dim strWindV As String = FormatNMEADouble(dblWindV, "0.0")

        strReturn = "$ECMWV" & "," & strWindDir & "," & strWindRef & "," & strWindV & "," & _
                    strWindV_Unit & "," & strWind_Status
        strReturn = AddCheckSum(strReturn)
        strReturn = strReturn & cstrEndeKennung
        Return strReturn

    End Function

    ''' <param name="strStatus">A: gültig, V: ungültig</param>
    ''' <param name="strModeIndicator">'A' = Autonomous  'D' = Differential  'E' = Estimated
    ''' 'M' = Manual Input 'S' = Simulator 'N' = Data Not Valid</param>
    Public Shared Function NMEARecord_APB(ByVal strStatus As String, ByVal strModeIndicator As String, _
                                          ByVal dblAblage As Double, ByVal dblMagnVar As Double, _
                                          ByVal dblDTK As Double, ByVal dblBRG As Double, ByVal dblSKK As Double, _
                                          ByVal blnWPkreis As Boolean, ByVal blnWPpassiert As Boolean, _
                                          ByVal intWPId As Integer) As String
        ' Builds an autopilot sentence. Desired track and bearing are made magnetic by subtracting
        ' the variation and tagged M, e.g. DTK 90 with variation 5 gives "85.0,M". The
        ' arrival-circle and passed flags are A or V.
        Dim strReturn As String

        If strStatus <> "A" Then
            strStatus = "V"
        End If

        Dim strAblage As String
        Dim strAblage_L_R As String
        Dim strWPkreis As String = "V"
        Dim strWPpassiert As String = "V"
        Dim strDTK As String
        Dim strBRG As String
        Dim strSKK As String
        Dim strSKK_Mode As String

        If dblAblage > 0 Then
            strAblage_L_R = "L"
        Else
            strAblage_L_R = "R"
        End If

        dblAblage = Math.Abs(dblAblage)
        strAblage = FormatNMEADouble(dblAblage, "0.000")

        If blnWPkreis Then strWPkreis = "A"
        If blnWPpassiert Then strWPpassiert = "A"

        strDTK = FormatNMEADouble(dblDTK - dblMagnVar, "0.0")
        strBRG = FormatNMEADouble(dblBRG - dblMagnVar, "0.0")
        ' SKK is written as given, without the variation adjustment, and is also tagged M.
        strSKK = FormatNMEADouble(dblSKK, "0.0")
        strSKK_Mode = ""

        strReturn = "$ECAPB" & "," & strStatus & "," & strStatus & "," & strAblage & "," & strAblage_L_R & ",N," & _
                    strWPkreis & "," & strWPpassiert & "," & strDTK & "," & "M" & "," & _
                    intWPId.ToString("00") & "," & strBRG & ",M," & strSKK & ",M"
        If strModeIndicator.Length > 0 Then
            strReturn = strReturn & "," & strModeIndicator
        End If
        strReturn = AddCheckSum(strReturn)
        strReturn = strReturn & cstrEndeKennung
        Return strReturn

    End Function

    ''' <param name="strStatus">A: gültig, V: ungültig</param>
    Public Shared Function NMEARecord_APA(ByVal strStatus As String, ByVal dblAblage As Double, ByVal dblMagnVar As Double, _
                                          ByVal dblDTK As Double, ByVal blnWPkreis As Boolean, ByVal blnWPpassiert As Boolean, _
                                          ByVal intWPId As Integer) As String
        ' Same fields as APB up to the waypoint id, but false arrival flags are written as empty
        ' fields instead of V, and no mode indicator is appended.
        Dim strReturn As String

        If strStatus <> "A" Then
            strStatus = "V"
        End If

        Dim strAblage As String
        Dim strAblage_L_R As String
        Dim strWPkreis As String = ""
        Dim strWPpassiert As String = ""
        Dim strDTK As String

        If dblAblage > 0 Then
            strAblage_L_R = "L"
        Else
            strAblage_L_R = "R"
        End If

        dblAblage = Math.Abs(dblAblage)
        strAblage = FormatNMEADouble(dblAblage, "0.000")

        If blnWPkreis Then strWPkreis = "A"
        If blnWPpassiert Then strWPpassiert = "A"

        strDTK = FormatNMEADouble(dblDTK - dblMagnVar, "0.0")

        strReturn = "$ECAPA" & "," & strStatus & "," & strStatus & "," & strAblage & "," & strAblage_L_R & ",N," & _
                    strWPkreis & "," & strWPpassiert & "," & strDTK & "," & "M" & "," & _
                    intWPId.ToString("00")
        strReturn = AddCheckSum(strReturn)
        strReturn = strReturn & cstrEndeKennung
        Return strReturn

    End Function

    ''' <summary>
    ''' Returns the line plus "*" and a two-digit uppercase hex XOR checksum. A line that does not
    ''' start with "$" after trimming, an empty line (Substring throws) or any other exception
    ''' yields "".
    ''' </summary>
    Private Shared Function AddCheckSum(ByVal strZeile As String) As String
        Dim strChecksum As String
        Dim Checksum As Byte
        Dim n As Integer

        Try
            strZeile = strZeile.Trim
            If strZeile.Substring(0, 1) <> "$" Then Return ""

            'Prüfsumme bilden
            Checksum = 0
            ' Substring is 0-based, so starting n at 1 skips the "$" and XORs every remaining
            ' character. CByte throws when Asc returns a code above 255, and the catch turns that
            ' into "".
            For n = 1 To strZeile.Length - 1
                Checksum = CByte(Checksum Xor Asc(strZeile.Substring(n, 1)))
            Next
            ' Hex drops leading zeros, so values below 16 get a "0" prefix: 10 becomes "0A".
            If Checksum < 16 Then
                strChecksum = "0"
            Else
                strChecksum = ""
            End If
            strChecksum = strChecksum & Hex(Checksum)

            Return (strZeile & "*" & strChecksum)

        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Formats through DoubleToString with "." as the third argument, the decimal point NMEA fields
    ''' use. An exception gives an empty field instead of failing the whole sentence.
    ''' </summary>
    Private Shared Function FormatNMEADouble(ByVal dblValue As Double, ByVal strFormat As String) As String
        Dim strReturn As String
        Try
            strReturn = DoubleToString(dblValue, strFormat, ".")
            Return strReturn
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

End Class
