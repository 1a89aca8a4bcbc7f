' Records a vessel's track and logbook remarks into the logbook database, and reads one day's
' track back as statistics and recording intervals. Position fixes arrive through SetNavData,
' which stores them in the shared oNavData and, while Speichern is on, passes them to TurnEintrag.
' TurnEintrag writes a GPRMC row once the boat has moved at least 50 m from the last written
' point, and NautikEintrag writes a Nautik row with a remark from the same oNavData. Switching
' Speichern on writes a start remark and a Start track row; switching it off writes an end remark
' and a closing Inaktiv row. ToernStatistik and Aufzeichnung_Zeiten read a day's rows through the
' V_GPRMC query and depend on the TrackKennung values and the Art text layout that TurnEintrag
' writes.
Imports TeamKernel
Imports TeamKernel.clsDatabase
Imports TeamKernel.TeamTools
Imports BelneNix
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config

Public Class clsLogBuch

    ''' <summary>
    ''' Last navigation values received through SetNavData. TurnEintrag and NautikEintrag both build
    ''' their rows from this one instance, and TurnEintrag overwrites it with the last point and
    ''' zeroed motion values when it builds a pause row.
    ''' </summary>
    Public Class clsNavData
        Public datDatumZeit_UTC As Date
        Public dblBreite As Double
        Public dblLaenge As Double
        Public strStatus As String
        Public dblKueg As Double
        Public dblVueg As Double
        Public dblMagnVar As Double
        Public dblHDOP As Double
        Public dblHoehe As Double
        Public dblWindstaerke As Double
        Public dblWindrichtung As Double
        Public dblTiefe As Double
    End Class

    ''' <summary>
    ''' Navigation source. Only enGPS and enKoppelNav let TurnEintrag write track rows. While the
    ''' status is enLogNachfahren, SetNavData discards incoming fixes. Each alias shares the value
    ''' of the member it is assigned, so comparing against either name gives the same result.
    ''' </summary>
    Public Enum enumNavStaus
        enGPS
        enGPSNoSignal
        enKoppelNav
        enLogNachfahren
        enNo
        ' Namen, unter denen das Hauptprogramm (frmMain.SetLogbuchNavStatus) den Status setzt. Ausser GPS,
        ' Standby und Koppelnavigation liefert clsGPS dort nur die Filmwiedergabe.
        enGPSstandby = enGPSNoSignal
        enStandby = enNo
        enKoppelnavigation = enKoppelNav
        enUnknown = enLogNachfahren
    End Enum

    ''' <summary>
    ''' Stored as an integer in the GPRMC column TrackKennung: -1 closes a recording interval, 0 is
    ''' an ordinary track point and 1 opens an interval. ToernStatistik and Aufzeichnung_Zeiten
    ''' compare the integers they read against these values, so the numbers must stay as they are.
    ''' </summary>
    Public Enum enumToernStatus
        Inaktiv = -1
        Fahrtaufzeichnung
        Start
    End Enum

    Public Enum enumLogbuchTyp
        enFirstStart
        enNautik
        enWetter
        enEreignis
        enTechnik
    End Enum

    ''' <summary>
    ''' One recording interval in local time, as returned by Aufzeichnung_Zeiten.
    ''' </summary>
    Public Structure structToern
        Public datStartLokal As Date
        Public datEndeLokal As Date
    End Structure

    ''' <summary>
    ''' Day totals built by ToernStatistik. Distances are in sea miles from cGeoPos.Distanz_Sm and
    ''' durations are in seconds. blnExist becomes True as soon as one row has been read.
    ''' </summary>
    Public Class clsLogStatistik
        Public datStatistikDatum As Date
        Public blnExist As Boolean = False
        Public datStartLokal As Date
        Public datStartUTC As Date
        Public datEndeLokal As Date
        Public datEndeUTC As Date
        Public oPosStart As New cGeoPos(0, 0)
        Public oPosEnde As New cGeoPos(0, 0)
        Public sngDistanz_Gesamt As Single = 0
        Public sngDistanz_Segel As Single = 0
        Public sngDistanz_Motor As Single = 0
        Public sngDauerSek_Gesamt As Single = 0
        Public sngDauerSek_Segel As Single = 0
        Public sngDauerSek_Motor As Single = 0

        ''' <summary>
        ''' All start and end times begin as the requested day, so a day without rows reports a
        ''' start equal to its end.
        ''' </summary>
        Public Sub New(datDatum As Date)
            datStatistikDatum = datDatum
            datStartLokal = datDatum
            datStartUTC = datDatum
            datEndeLokal = datDatum
            datEndeUTC = datDatum
        End Sub

        ''' <summary>
        ''' Formats a second count as hours:minutes and drops leftover seconds. For 5430 s, h = 1
        ''' leaves 1830 s, and m = 30, giving "01:30". Hours above 99 print with more digits.
        ''' </summary>
        Private Function SekundenToZeit(ByVal sngX As Single) As String
            Dim h As Single, m As Single
            h = Math.Floor(sngX / 60 / 60)
            sngX -= h * 3600
            m = Math.Floor(sngX / 60)
            Return h.ToString("00") & ":" & m.ToString("00")
        End Function

        Public ReadOnly Property Fahrzeit_Gesamt As String
            Get
                Return SekundenToZeit(sngDauerSek_Gesamt)
            End Get
        End Property

        Public ReadOnly Property Fahrzeit_Segel As String
            Get
                Return SekundenToZeit(sngDauerSek_Segel)
            End Get
        End Property

        Public ReadOnly Property Fahrzeit_Motor As String
            Get
                Return SekundenToZeit(sngDauerSek_Motor)
            End Get
        End Property

        ''' <summary>
        ''' Average speed as distance per hour: 12 sm over 10800 s gives 12 / 3 = 4. A zero duration
        ''' returns 0 instead of dividing by zero; the sail and motor variants below work the same
        ''' way.
        ''' </summary>
        Public ReadOnly Property Geschwindigkeit_Gesamt As Single
            Get
                If sngDauerSek_Gesamt > 0 Then
                    Return sngDistanz_Gesamt / (sngDauerSek_Gesamt / 3600)
                Else
                    Return 0
                End If
            End Get
        End Property

        Public ReadOnly Property Geschwindigkeit_Segel As Single
            Get
                If sngDauerSek_Segel > 0 Then
                    Return sngDistanz_Segel / (sngDauerSek_Segel / 3600)
                Else
                    Return 0
                End If
            End Get
        End Property

        Public ReadOnly Property Geschwindigkeit_Motor As Single
            Get
                If sngDauerSek_Motor > 0 Then
                    Return sngDistanz_Motor / (sngDauerSek_Motor / 3600)
                Else
                    Return 0
                End If
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Builds a two-digit day, two-digit month and four-digit year text. This is the value of the
    ''' Datumauswahl parameter for V_GPRMC, and it matches the Datum layout that TurnEintrag and
    ''' NautikEintrag write.
    ''' </summary>
    Public Shared Function DatumAuswahl(ByVal datDatum As Date) As String
        Return datDatum.Day.ToString("00") & datDatum.Month.ToString("00") & datDatum.Year.ToString("0000")
    End Function

    Public Const cstrLogBuch_Vorlage As String = "LogVorlage.mdb"
    Public Const cstrLogBuch_Kennung As String = "Log_"
#Region "Publics"
    Public oNavData As New clsNavData
#End Region
#Region "Private"
    Private udtLogbuchTyp As enumLogbuchTyp = enumLogbuchTyp.enNautik
    ''' <summary>
    ''' Starts as enNo, so no track rows are written until NavStatus is set to GPS or dead
    ''' reckoning.
    ''' </summary>
    Private udtNavStatus As enumNavStaus = enumNavStaus.enNo
    ''' <summary>
    ''' Sail text written into the Segel column of every Nautik row.
    ''' </summary>
    Private strFahrtSegel As String = ""

    ''' <summary>
    ''' Last written track point. Its start value of 1000/1000 lies outside any valid latitude and
    ''' longitude, so the first fix is measured against a position no real fix can have. It is
    ''' replaced only after TurnEintrag has inserted a row.
    ''' </summary>
    Private oLastPkt As New cGeoPos(1000, 1000)
    ''' <summary>
    ''' Once TurnEintrag has shown its travel-status warning, this is cleared, so the warning does
    ''' not appear again until the property sets it back to True.
    ''' </summary>
    Private blnZeigeFahrtwarnmeldung As Boolean = True
    ''' <summary>
    ''' Counts GPRMC rows written since recording was switched on; TurnEintrag closes the connection
    ''' when the count passes cintGPRMCReopen.
    ''' </summary>
    Private intGPRMCCount As Integer = 0
    ''' <summary>
    ''' Track status of the last row TurnEintrag actually inserted. Speichern writes a closing
    ''' Inaktiv row only when this is not already Inaktiv.
    ''' </summary>
    Private udtToernStatus As enumToernStatus = enumToernStatus.Inaktiv

    Private oDB As clsDatabase
    Private oRowNautik As clsRow
#End Region

#Region "Movement"
    ''' <summary>
    ''' Minimum movement, in metres, before another track point is written during normal recording.
    ''' </summary>
    Private Const csngAufzeichnungMindestdistanzMeter As Single = 50
    ''' <summary>
    ''' Number of written track rows after which the connection is closed and opened again. The same
    ''' value also sets the size of the Bemerkung and Segel parameters.
    ''' </summary>
    Private Const cintGPRMCReopen As Integer = 1000
    Public blnSpeichern As Boolean = False
#End Region

#Region "SQL-Strings"
    ''' <summary>
    ''' The OLE DB provider binds parameters by position, not by name, so the placeholder order in
    ''' both insert strings must match the order of Parameters.Add in New.
    ''' </summary>
    Const cstrSql_InsertGPRMC As String = "INSERT INTO GPRMC ([TimeStamp_T], [TimeStampUTC_T], [Datum], [Uhrzeit], [Status], [Breite], [BreiteDir], [Laenge], [LaengeDir], [Speed], [Heading], [MagVar], [MagRef], [Art], [GPS], [TrackKennung]) VALUES (@TimeStamp_T, @TimeStampUTC_T, @Datum, @Uhrzeit, @Status, @Breite, @BreiteDir, @Laenge, @LaengeDir, @Speed, @Heading, @MagVar, @MagRef, @Art, @GPS, @TrackKennung) "

    Const cstrSql_InsertNautik As String = "INSERT INTO Nautik ([Datum], [TimeStampUTC_T], [Timestamp_T], [Lat], [LatDir], [Long], [LongDir], [KueG], [VueG], [Bemerkung], [Segel], [Art]) VALUES (@Datum, @TimeStampUTC_T, @Timestamp_T, @Lat, @LatDir, @Long, @LongDir, @KueG, @VueG, @Bemerkung, @Segel, @Art) "

    Private cmdInsertGPRMC As New OleDb.OleDbCommand
    Private cmdInsertNautik As New OleDb.OleDbCommand
#End Region

    ''' <summary>
    ''' Prepares both insert commands once. The connection is attached just before each execution,
    ''' because it can be closed and reopened between rows. Every value is passed as text sized to
    ''' its column, except GPS (Boolean) and TrackKennung (Integer).
    ''' </summary>
    Public Sub New()
        With cmdInsertGPRMC
            .CommandText = cstrSql_InsertGPRMC
            .CommandType = CommandType.Text
            .Parameters.Add("@TimeStamp_T", Data.OleDb.OleDbType.Char, 14)
            .Parameters.Add("@TimeStampUTC_T", Data.OleDb.OleDbType.Char, 14)
            .Parameters.Add("@Datum", Data.OleDb.OleDbType.Char, 8)
            .Parameters.Add("@Uhrzeit", Data.OleDb.OleDbType.Char, 10)
            .Parameters.Add("@Status", Data.OleDb.OleDbType.Char, 1)
            .Parameters.Add("@Breite", Data.OleDb.OleDbType.Char, 9)
            .Parameters.Add("@BreiteDir", Data.OleDb.OleDbType.Char, 1)
            .Parameters.Add("@Laenge", Data.OleDb.OleDbType.Char, 10)
            .Parameters.Add("@LaengeDir", Data.OleDb.OleDbType.Char, 1)
            .Parameters.Add("@Speed", Data.OleDb.OleDbType.Char, 7)
            .Parameters.Add("@Heading", Data.OleDb.OleDbType.Char, 7)
            .Parameters.Add("@MagVar", Data.OleDb.OleDbType.Char, 5)
            .Parameters.Add("@MagRef", Data.OleDb.OleDbType.Char, 1)
            .Parameters.Add("@Art", Data.OleDb.OleDbType.Char, 3)
            .Parameters.Add("@GPS", Data.OleDb.OleDbType.Boolean, 0)
            .Parameters.Add("@TrackKennung", Data.OleDb.OleDbType.Integer, 0)
        End With
        With cmdInsertNautik
            .CommandText = cstrSql_InsertNautik
            .CommandType = CommandType.Text
            .Parameters.Add("@Datum", Data.OleDb.OleDbType.Char, 8)
            .Parameters.Add("@TimeStampUTC_T", Data.OleDb.OleDbType.Char, 14)
            .Parameters.Add("@TimeStamp_T", Data.OleDb.OleDbType.Char, 14)
            .Parameters.Add("@Lat", Data.OleDb.OleDbType.Char, 9)
            .Parameters.Add("@LatDir", Data.OleDb.OleDbType.Char, 1)
            .Parameters.Add("@Long", Data.OleDb.OleDbType.Char, 10)
            .Parameters.Add("@LongDir", Data.OleDb.OleDbType.Char, 1)
            .Parameters.Add("@Kueg", Data.OleDb.OleDbType.Char, 10)
            .Parameters.Add("@VueG", Data.OleDb.OleDbType.Char, 10)
            .Parameters.Add("@Bemerkung", Data.OleDb.OleDbType.Char, cintGPRMCReopen)
            .Parameters.Add("@Segel", Data.OleDb.OleDbType.Char, cintGPRMCReopen)
            .Parameters.Add("@Art", Data.OleDb.OleDbType.Char, 5)
        End With
    End Sub

    ''' <summary>
    ''' If recording was running, switching Speichern off writes the end remark and the closing row
    ''' and then closes the connection; otherwise nothing happens.
    ''' </summary>
    Public Sub Dispose()
        Speichern = False
    End Sub
#Region "Public Functions and Subs"
    Public Sub Form()
        ' Shows the logbook form modally for this instance and releases it afterwards.
        Dim ofrm As New frmLogBuch(Me)
        ofrm.ShowDialog()
        ofrm.Dispose()
    End Sub
#End Region


#Region "Properties"

    Public Property LogbuchTyp() As enumLogbuchTyp
        Get
            Return udtLogbuchTyp
        End Get
        Set(ByVal Value As enumLogbuchTyp)
            udtLogbuchTyp = Value
        End Set
    End Property

    ''' <summary>
    ''' Sail/motor text and travel status saved when log replay starts and written back when it
    ''' ends, so replay leaves no values of its own in clsDaten.
    ''' </summary>
    Private strMerke_NautikSegelMotor As String = "S"
    Private intMerke_NautikFahrtstatus As Integer = 0

    Public Event OnFilmStart(ByVal datFilmdatum As Date)
    Public Event OnFilmEnde()
    ''' <summary>
    ''' Raises only the end event; unlike setting NavStatus, it neither leaves replay nor restores
    ''' the saved values.
    ''' </summary>
    Public Sub FilmEnde()
        RaiseEvent OnFilmEnde()
    End Sub

    Public Property NavStatus(Optional ByVal datFilmstart As Date = Nothing) As enumNavStaus
        Get
            Return udtNavStatus
        End Get
        Set(ByVal Value As enumNavStaus)

            ' Both checks look at the old status before it is overwritten. Setting replay while
            ' already in replay therefore raises no second OnFilmStart, and leaving replay
            ' restores clsDaten and raises OnFilmEnde once.
            If Value = enumNavStaus.enLogNachfahren And udtNavStatus <> enumNavStaus.enLogNachfahren Then

                strMerke_NautikSegelMotor = clsDaten.NautikSegelMotor
                intMerke_NautikFahrtstatus = clsDaten.NautikFahrtstatus

                ' Comparing a Date with Nothing tests for its default value, so an omitted start
                ' date becomes today.
                If datFilmstart = Nothing Then datFilmstart = Today
                RaiseEvent OnFilmStart(datFilmstart)
            End If

            If udtNavStatus = enumNavStaus.enLogNachfahren And Value <> enumNavStaus.enLogNachfahren Then
                clsDaten.NautikSegelMotor = strMerke_NautikSegelMotor
                clsDaten.NautikFahrtstatus = intMerke_NautikFahrtstatus
                RaiseEvent OnFilmEnde()
            End If

            udtNavStatus = Value

        End Set
    End Property

    ''' <summary>
    ''' Default indexer keyed by the replay start date. It forwards to NavStatus, so assigning
    ''' enLogNachfahren through it starts replay for that date.
    ''' </summary>
    Default Public Property Item(ByVal datFilmstart As Date) As enumNavStaus
        Get
            Return NavStatus(datFilmstart)
        End Get
        Set(ByVal Value As enumNavStaus)
            NavStatus(datFilmstart) = Value
        End Set
    End Property

    Public Property FahrtSegel() As String
        Get
            Return strFahrtSegel
        End Get
        Set(ByVal value As String)
            strFahrtSegel = value
        End Set
    End Property

    Public Property Speichern() As Boolean
        Get
            Return blnSpeichern
        End Get
        Set(ByVal Value As Boolean)
            ' Acts only when the value actually changes, so setting the same value twice writes
            ' nothing extra.
            If blnSpeichern <> Value Then
                blnSpeichern = Value
                If blnSpeichern Then
                    intGPRMCCount = 0
                    oDB = Databases.dbLogbuch
                    oDB.OpenConnection()
                    ' The Start row is written without a distance check, but TurnEintrag still
                    ' skips it unless the fix is valid and comes from GPS or dead reckoning.
                    NautikEintrag(My.Resources.AuszeichnungStart)
                    TurnEintrag(False, enumToernStatus.Start)
                Else
                    ' The end remark is written first, while oNavData still holds the last fix;
                    ' the pause row that follows may overwrite oNavData.
                    NautikEintrag(My.Resources.AuszeichnungEnde)
                    If udtToernStatus <> enumToernStatus.Inaktiv Then TurnEintrag(False, enumToernStatus.Inaktiv)
                    oDB.CloseConnection()
                End If
            End If
        End Set
    End Property
    Public Event NewData()

    Public Property ZeigeFahrtwarnmeldung() As Boolean
        Get
            Return blnZeigeFahrtwarnmeldung
        End Get
        Set(ByVal value As Boolean)
            blnZeigeFahrtwarnmeldung = value
        End Set
    End Property
#End Region

#Region "SetNavData"
    ''' <summary>
    ''' During replay the values are discarded and the result is False. Otherwise oNavData is
    ''' overwritten completely and, while recording, TurnEintrag decides whether to write a track
    ''' row. The result is True only when TurnEintrag returned True.
    ''' </summary>
    Public Function SetNavData(ByVal datDatumZeit_UTC As Date, ByVal dblBreite As Double,
        ByVal dblLaenge As Double, ByVal strStatus As String, ByVal dblKueg As Double,
        ByVal dblVueg As Double, ByVal dblMagnVar As Double, ByVal dblHDOP As Double,
        ByVal dblHoehe As Double, ByVal dblWindstaerke As Double, ByVal dblWindrichtung As Double,
        ByVal dblTiefe As Double) As Boolean

        Dim blnTurnEinschreiben As Boolean = False

        If udtNavStatus <> enumNavStaus.enLogNachfahren Then

            With oNavData
                .datDatumZeit_UTC = datDatumZeit_UTC
                .dblBreite = dblBreite
                .dblLaenge = dblLaenge
                .strStatus = strStatus
                .dblKueg = dblKueg
                .dblVueg = dblVueg
                .dblMagnVar = dblMagnVar
                .dblHDOP = dblHDOP
                .dblHoehe = dblHoehe
                .dblWindstaerke = dblWindstaerke
                .dblWindrichtung = dblWindrichtung
                .dblTiefe = dblTiefe
            End With


            If blnSpeichern Then blnTurnEinschreiben = TurnEintrag(True, enumToernStatus.Fahrtaufzeichnung)
        End If

        Return blnTurnEinschreiben

    End Function
#End Region

    ''' <summary>
    ''' Writes one GPRMC track row from oNavData. With blnCheckDistanz, a row is written only after
    ''' moving at least 50 m from the last written point; without it (Start and pause rows), the
    ''' distance is ignored. Returns True when a row was written. On an exception, the error is
    ''' reported and the function ends with the Boolean default, False.
    ''' </summary>
    Public Function TurnEintrag(ByVal blnCheckDistanz As Boolean, ByVal udtSetToernStatus As enumToernStatus) As Boolean
        Dim oPkt As New cGeoPos
        Dim dblDistanzMeter As Double
        Dim oRow As New clsDatabase.clsRow
        Dim datDB As Date, datUTC As Date
        Dim strBreite As String, strLaenge As String, strSegelMotor As String

        Try

            If udtSetToernStatus <> enumToernStatus.Inaktiv Then
                ' Start and track rows need an RMC status "A" fix and a GPS or dead-reckoning
                ' source; otherwise nothing is written and oLastPkt stays unchanged.
                If oNavData.strStatus <> "A" Then Return False
                If udtNavStatus <> enumNavStaus.enGPS And _
                    udtNavStatus <> enumNavStaus.enKoppelNav Then Return False
            Else    ' Pause-Eintrag
                ' Without GPS or dead reckoning, or without a valid fix, the pause row is built
                ' from the last recorded point, with the current UTC time and zeroed motion values.
                If (udtNavStatus <> enumNavStaus.enGPS And _
                   udtNavStatus <> enumNavStaus.enKoppelNav) Or _
                   oNavData.strStatus <> "A" Then

                    ' Pausendaten nehmen vom letzten Punkt
                    With oNavData
                        .datDatumZeit_UTC = Now.ToUniversalTime
                        .dblBreite = oLastPkt.y
                        .dblLaenge = oLastPkt.x
                        .dblKueg = 0
                        .dblVueg = 0
                        .dblHDOP = 0
                        .dblHoehe = 0
                        .dblMagnVar = 0
                        .dblTiefe = 0
                    End With
                End If
            End If

            ' The point is rounded to six decimal places before measuring; metres are sea miles
            ' times TeamConst.cintMeter_Per_sm.
            oPkt.x = Math.Round(oNavData.dblLaenge, 6)
            oPkt.y = Math.Round(oNavData.dblBreite, 6)
            dblDistanzMeter = oPkt.Distanz_Sm(oLastPkt) * TeamConst.cintMeter_Per_sm

            ' Warns once when the boat has moved at least 50 m while a non-zero travel status is
            ' still set. In the resource text, #p becomes a line break and %1 the long status
            ' name.
            If blnZeigeFahrtwarnmeldung And dblDistanzMeter >= csngAufzeichnungMindestdistanzMeter And clsDaten.NautikFahrtstatus <> 0 Then
                blnZeigeFahrtwarnmeldung = False
                Dim strMsg As String = My.Resources.MeldungFahrstatus.Replace("#p", vbCrLf)
                strMsg = strMsg.Replace("%1", clsTools.ConvertNautikStatus_Num2TextLang(clsDaten.NautikFahrtstatus))
                Msg_DK.Message(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End If
            ' And binds tighter than Or, so this reads (distance >= 50 And check) Or Not check.
            ' With the check on, a move of 30 m writes nothing and returns False, while 60 m
            ' writes a row.
            If dblDistanzMeter >= csngAufzeichnungMindestdistanzMeter And blnCheckDistanz Or Not blnCheckDistanz Then
                intGPRMCCount += 1
                ' Every 1001st row closes the connection; the OpenConnection call below reopens it
                ' for this row.
                If intGPRMCCount > cintGPRMCReopen Then
                    intGPRMCCount = 0
                    oDB.CloseConnection()
                End If
                ' The NMEA text starts with the hemisphere letter, which is split off into the
                ' separate direction column below.
                strBreite = DoubleToNMEABreite(oNavData.dblBreite)
                strLaenge = DoubleToNMEALaenge(oNavData.dblLaenge)
                strSegelMotor = clsDaten.NautikSegelMotor
                ' Art becomes the sail/motor text, followed by "/" and the short status text when
                ' a travel status is set. ToernStatistik reads its first character as sail or
                ' motor and its third character as the status.
                If clsDaten.NautikFahrtstatus <> 0 Then strSegelMotor &= "/" & Tools.ConvertNautikStatus_Num2TextKurz(clsDaten.NautikFahrtstatus)
                datUTC = oNavData.datDatumZeit_UTC
                ' Each row stores its time twice, in UTC and in the configured time zone; Datum
                ' and Uhrzeit come from the converted time.
                datDB = UTCToDatesetting(datUTC, clsDaten.ZeitzoneKennung)
                oDB.OpenConnection()

                With cmdInsertGPRMC

                    .Connection = oDB.Connection

                    .Parameters("@TimeStamp_T").Value = DateToDBTimestamp(datDB)
                    .Parameters("@TimeStampUTC_T").Value = DateToDBTimestamp(datUTC)
                    .Parameters("@Datum").Value = datDB.ToString("ddMMyyyy")
                    .Parameters("@Uhrzeit").Value = datDB.ToString("HH:mm:ss")
                    If oNavData.strStatus Is Nothing Then
                        .Parameters("@Status").Value = ""
                    Else
                        .Parameters("@Status").Value = oNavData.strStatus
                    End If
                    .Parameters("@Breite").Value = strBreite.Substring(1, strBreite.Length - 1)
                    .Parameters("@BreiteDir").Value = strBreite.Substring(0, 1)
                    .Parameters("@Laenge").Value = strLaenge.Substring(1, strLaenge.Length - 1)
                    .Parameters("@LaengeDir").Value = strLaenge.Substring(0, 1)
                    .Parameters("@Speed").Value = clsDatabase.ReplaceNumericalSeperators(oNavData.dblVueg.ToString("0.0"))
                    .Parameters("@Heading").Value = clsDatabase.ReplaceNumericalSeperators(oNavData.dblKueg.ToString("0.0"))
                    .Parameters("@MagVar").Value = clsDatabase.ReplaceNumericalSeperators(oNavData.dblMagnVar.ToString("0.0"))
                    ' MagVar keeps its sign in the text, and MagRef adds W for negative values and
                    ' E for zero or positive ones.
                    If oNavData.dblMagnVar < 0 Then
                        .Parameters("@MagRef").Value = "W"
                    Else
                        .Parameters("@MagRef").Value = "E"
                    End If
                    .Parameters("@Art").Value = strSegelMotor
                    ' True only with GPS, so dead-reckoning rows store False.
                    .Parameters("@GPS").Value = (NavStatus() = enumNavStaus.enGPS)
                    ' The enum's integer value (-1, 0 or 1) becomes the TrackKennung that the
                    ' read-back methods evaluate.
                    .Parameters("@TrackKennung").Value = udtSetToernStatus
                    .ExecuteNonQuery()
                End With

                ' Status and last point change only after the insert has succeeded, so after a
                ' failed insert the next distance is still measured from the previous written
                ' point.
                udtToernStatus = udtSetToernStatus
                Me.oLastPkt = oPkt

                Return True
            ElseIf dblDistanzMeter >= 80 Then
                Me.oLastPkt = oPkt
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Writes one Nautik row with the given remark, the sail text, and the position, course and
    ''' speed from oNavData, with no check of fix or source. It sets oDB and opens its connection
    ''' itself. Returns False after reporting an error.
    ''' </summary>
    Public Function NautikEintrag(ByVal strBemerkung As String) As Boolean
        Dim strBreite As String, strLaenge As String, strSegelMotor As String
        Dim datDB As Date, datUTC As Date
        Try
            strBreite = DoubleToNMEABreite(oNavData.dblBreite)
            strLaenge = DoubleToNMEALaenge(oNavData.dblLaenge)
            strSegelMotor = clsDaten.NautikSegelMotor
            If clsDaten.NautikFahrtstatus <> 0 Then strSegelMotor &= "/" & Tools.ConvertNautikStatus_Num2TextKurz(clsDaten.NautikFahrtstatus)

            oDB = Databases.dbLogbuch
            oDB.OpenConnection()

            With cmdInsertNautik

                .Connection = oDB.Connection

                datUTC = oNavData.datDatumZeit_UTC
                datDB = UTCToDatesetting(datUTC, clsDaten.ZeitzoneKennung)
                ' Same day-month-year layout as DatumAuswahl.
                .Parameters("@Datum").Value = datDB.Day.ToString("00") & datDB.Month.ToString("00") & datDB.Year.ToString("0000")
                .Parameters("@TimeStampUTC_T").Value = DateToDBTimestamp(datUTC)
                .Parameters("@TimeStamp_T").Value = DateToDBTimestamp(datDB)
                .Parameters("@Lat").Value = strBreite.Substring(1, strBreite.Length - 1)
                .Parameters("@LatDir").Value = strBreite.Substring(0, 1)
                .Parameters("@Long").Value = strLaenge.Substring(1, strLaenge.Length - 1)
                .Parameters("@LongDir").Value = strLaenge.Substring(0, 1)
                .Parameters("@Kueg").Value = clsDatabase.ReplaceNumericalSeperators(oNavData.dblKueg.ToString("0.0"))
                .Parameters("@VueG").Value = clsDatabase.ReplaceNumericalSeperators(oNavData.dblVueg.ToString("0.0"))
                .Parameters("@Bemerkung").Value = strBemerkung
                .Parameters("@Segel").Value = strFahrtSegel
                .Parameters("@Art").Value = strSegelMotor
                .ExecuteNonQuery()
            End With

            Return True
        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        End Try
    End Function

    Public Sub FormPolardiagramm(Optional ByVal strDB As String = "")
        Dim blnCheckok As Boolean
        ' Loads the diagram whose ID is configured in clsDaten. When LoadDB leaves intID at -1,
        ' the user first picks a diagram from the list; cancelling there, or picking none, skips
        ' the diagram form.
        Dim oPD As New clsPolarDiagramm(clsDaten.PolardiagrammID, strDB)
        blnCheckok = False

        oPD.LoadDB()

        If oPD.intID = -1 Then
            Dim ofrm As New frmPD_Liste(Nothing, strDB)
            If ofrm.ShowDialog() = DialogResult.OK Then
                oPD = ofrm.oPolardiagramm
                blnCheckok = Not (oPD Is Nothing)
            End If
            ofrm.Dispose()
            ofrm = Nothing
        Else
            blnCheckok = True
        End If

        If blnCheckok Then
            Dim ofrm As New frmPolardiagramm(oPD)
            If ofrm.ShowDialog() = DialogResult.OK Then
                oPD = ofrm.oPolardiagramm
            End If
            ofrm.Dispose()
            ofrm = Nothing
        End If
    End Sub

    Public Function YachtDaten() As Boolean
        Dim blnOK As Boolean = False
        ' Shows the service form for this instance and reports whether it was closed with OK.
        Dim ofrm As New frmService(Me)
        blnOK = (ofrm.ShowDialog() = DialogResult.OK)
        ofrm.Dispose()
        ofrm = Nothing
        Return blnOK
    End Function

    ''' <summary>
    ''' Sums the distance and time of one day's recorded track from the V_GPRMC rows, in the order
    ''' the reader returns them. Returns Nothing after a reported error; the connection is closed in
    ''' every case.
    ''' </summary>
    Public Function ToernStatistik(ByVal datDatum As Date) As clsLogStatistik
        Dim oRet As New clsLogStatistik(datDatum)
        Dim datLokal As Date, datUTC As Date
        Dim sngBreite As Single, sngLaenge As Single
        Dim datLokalMax As Date, datUTCMax As Date, datUTCAlt As Date
        Dim blnToern As Boolean
        Dim blnMotor As Boolean
        Dim oPos As cGeoPos, oPosAlt As cGeoPos
        Dim strSQL As String
        Dim sngSpeed As Double, sngHeading As Double, strKoordinate As String
        Dim strSegelMotor As String
        Dim dbFahrtaufzeichnung As clsDatabase

        dbFahrtaufzeichnung = Databases.dbLogbuch

        dbFahrtaufzeichnung.OpenConnection()
        Try
            oRet.blnExist = False
            strSQL = "SELECT * FROM V_GPRMC"

            Dim strParamName(0) As String
            strParamName(0) = "Datumauswahl"

            Dim objParamVal(0) As Object
            objParamVal(0) = clsLogBuch.DatumAuswahl(datDatum)

            oPos = New cGeoPos(0, 0)
            Dim blnToernAlt As Boolean = False
            Dim strSignalAlt As String = ""
            oPosAlt = Nothing
            ' blnToern tells whether the current row belongs to a running recording. The variables
            ' ending in Alt describe the previous row and decide whether the leg up to the current
            ' row is counted.
            blnToern = True

            Dim intTrack As Integer
            Dim odrFahrtaufzeichnung As Data.OleDb.OleDbDataReader
            odrFahrtaufzeichnung = dbFahrtaufzeichnung.GetOleDatareader(strSQL, strParamName, objParamVal, "", "")
            Dim intCount As Integer = 0
            Dim intIntervalle As Integer = 0
            Dim blnToernEnde As Boolean = False
            Dim intFahrstatus As Integer

            Dim blnToernAktiv As Boolean = False

            Do While odrFahrtaufzeichnung.Read
                intTrack = odrFahrtaufzeichnung("TrackKennung")
                datLokal = DBTimestampToDate(odrFahrtaufzeichnung("Timestamp_T").ToString)
                datUTC = DBTimestampToDate(odrFahrtaufzeichnung("TimestampUTC_T").ToString)
                ' Tracks the largest local and UTC time over all rows; these become the end time
                ' when the day ends without a closing Inaktiv row.
                If intCount = 0 Then
                    datLokalMax = datLokal : datUTCMax = datUTC
                Else
                    If datLokal >= datLokalMax Then datLokalMax = datLokal
                    If datUTC >= datUTCMax Then datUTCMax = datUTC
                End If

                ' Coordinates are NMEA degrees-and-minutes text: "5412.3456" gives 54 + 12.3456 /
                ' 60 = 54.20576, and longitude uses three degree digits. Val always reads '.' as
                ' the decimal point.
                strKoordinate = odrFahrtaufzeichnung("breite").ToString()
                sngBreite = CSng(Val(strKoordinate.Substring(0, 2)))
                sngBreite += CSng(Val(strKoordinate.Substring(2)) / 60)
                If odrFahrtaufzeichnung("BreiteDir").ToString = "S" Then
                    sngBreite *= -1
                End If

                strKoordinate = odrFahrtaufzeichnung("laenge").ToString()
                sngLaenge = CSng(Val(strKoordinate.Substring(0, 3)))
                sngLaenge += CSng(Val(strKoordinate.Substring(3)) / 60)
                If odrFahrtaufzeichnung("LaengeDir").ToString = "W" Then
                    sngLaenge *= -1
                End If

                oPos.x = sngLaenge
                oPos.y = sngBreite

                ' The first Start or track row of the day fixes the start time and position.
                ' blnToernAktiv is never reset, so later intervals leave the start unchanged. Each
                ' Inaktiv row sets the end again, so the last one wins.
                If intTrack = enumToernStatus.Start Or intTrack = enumToernStatus.Fahrtaufzeichnung Then
                    blnToern = True
                    If Not blnToernAktiv Then   ' Start-Position ermitteln
                        oRet.datStartLokal = datLokal : oRet.datStartUTC = datUTC
                        oRet.oPosStart.x = sngLaenge
                        oRet.oPosStart.y = sngBreite
                        blnToernAktiv = True
                    End If

                ElseIf intTrack = enumToernStatus.Inaktiv Then
                    ' Endposition ermitteln
                    blnToern = False
                    oRet.datEndeLokal = datLokal : oRet.datEndeUTC = datUTC
                    oRet.oPosEnde.x = sngLaenge
                    oRet.oPosEnde.y = sngBreite

                    intIntervalle += 1
                    blnToernEnde = True

                End If


                sngSpeed = Val(DBValueToText_Numeric(odrFahrtaufzeichnung("Speed"), "", ""))
                sngHeading = Val(DBValueToText_Numeric(odrFahrtaufzeichnung("Heading"), "", ""))
                strSegelMotor = odrFahrtaufzeichnung("Status").ToString

                Dim strArt As String, strSignal As String
                strArt = odrFahrtaufzeichnung("Art").ToString

                ' Art's first character gives sail or motor, with an empty Art counting as sail.
                ' Its third character is the travel status code that TurnEintrag wrote.
                strSignal = "S" : If strArt.Length > 0 Then strSignal = strArt.Substring(0, 1)
                blnMotor = (strSignal = "M")
                intFahrstatus = 0
                If strArt.Length > 2 Then
                    intFahrstatus = Tools.ConvertNautikStatus_Text2Num(strArt.Substring(2, 1))
                End If
                ' A leg counts when the previous row was part of a recording, even if the current
                ' row is the closing Inaktiv row. Example: a Start row, a point 2 sm on after 30
                ' minutes, then an Inaktiv row 1 sm further after another 30 minutes adds 3 sm and
                ' 3600 s, an average of 3.
                If blnToernAlt Then

                    Dim sngDistanzSeit As Single
                    Dim sngDauerSeit As Single

                    sngDistanzSeit = oPos.Distanz_Sm(oPosAlt)
                    sngDauerSeit = CSng((datUTC - datUTCAlt).TotalSeconds)
                    oRet.sngDistanz_Gesamt += sngDistanzSeit
                    oRet.sngDauerSek_Gesamt += sngDauerSeit
                    ' The leg is booked to sail or motor by the previous row's signal. A leg whose
                    ' previous row had a travel status set adds only to the totals.
                    If strSignalAlt = "S" Then
                        oRet.sngDistanz_Segel += sngDistanzSeit
                        oRet.sngDauerSek_Segel += sngDauerSeit
                    ElseIf strSignalAlt = "M" Then
                        oRet.sngDistanz_Motor += sngDistanzSeit
                        oRet.sngDauerSek_Motor += sngDauerSeit
                    End If

                End If

                ' An Inaktiv row breaks the chain, so the pause up to the next Start row adds
                ' neither distance nor time.
                If blnToern Then
                    If intFahrstatus = 0 Then
                        strSignalAlt = If(blnMotor, "M", "S")
                    Else
                        strSignalAlt = ""
                    End If
                    oPosAlt = New cGeoPos(sngLaenge, sngBreite)
                    datUTCAlt = datUTC
                    blnToernAlt = True
                Else
                    oPosAlt = Nothing
                    strSignalAlt = ""
                    blnToernAlt = False
                End If
                intCount += 1
                oRet.blnExist = True
            Loop
            ' If the last row still belonged to a recording, the end becomes the latest time seen
            ' and the last row's position.
            If blnToern And oRet.blnExist Then
                oRet.datEndeLokal = datLokalMax : oRet.datEndeUTC = datUTCMax
                oRet.oPosEnde.x = sngLaenge : oRet.oPosEnde.y = sngBreite
            End If
            odrFahrtaufzeichnung.Close()
            Return oRet
        Catch ex As Exception
            AppError.Message(ex, True)
            Return Nothing
        Finally
            dbFahrtaufzeichnung.CloseConnection()
        End Try

    End Function

    ''' <summary>
    ''' Lists the day's recording intervals in local time from the V_GPRMC rows. Returns Nothing
    ''' when there are none, or after a reported error.
    ''' </summary>
    Public Function Aufzeichnung_Zeiten(ByVal datDatum As Date) As structToern()

        Dim oAufzeichnungszeiten(0) As structToern
        Dim intAnzahl As Integer = 0

        Dim datLokal As Date, datUTC As Date

        Dim datLokalAblauf As Date

        Dim dbFahrtaufzeichnung As clsDatabase
        dbFahrtaufzeichnung = Databases.dbLogbuch

        dbFahrtaufzeichnung.OpenConnection()
        Try
            Dim strSQL As String

            Dim strParamName(0) As String
            strParamName(0) = "Datumauswahl"

            Dim objParamVal(0) As Object
            objParamVal(0) = clsLogBuch.DatumAuswahl(datDatum)

            strSQL = "SELECT * FROM V_GPRMC"

            Dim blnToern As Boolean, blnToernEnde As Boolean

            Dim intTrack As Integer
            Dim odrFahrtaufzeichnung As Data.OleDb.OleDbDataReader
            odrFahrtaufzeichnung = dbFahrtaufzeichnung.GetOleDatareader(strSQL, strParamName, objParamVal, "", "")

            Dim blnToernAktiv As Boolean = True
            blnToernEnde = False
            blnToern = True
            Do While odrFahrtaufzeichnung.Read
                intTrack = odrFahrtaufzeichnung("TrackKennung")
                datLokal = DBTimestampToDate(odrFahrtaufzeichnung("Timestamp_T").ToString)
                datUTC = DBTimestampToDate(odrFahrtaufzeichnung("TimestampUTC_T").ToString)
                ' datLokalAblauf holds the latest local time seen, starting from the first row.
                If blnToern Then
                    datLokalAblauf = datLokal
                ElseIf datLokal >= datLokalAblauf Then
                    datLokalAblauf = datLokal
                End If
                ' And binds tighter than Or. Every Start row opens a new interval, and a plain
                ' track row opens one only when it is the day's first row, because blnToern is
                ' True only then; this covers a recording carried over from the previous day.
                ' Example: track rows from just after midnight, then an Inaktiv row, then a Start
                ' row give two intervals.
                If intTrack = enumToernStatus.Start Or intTrack = enumToernStatus.Fahrtaufzeichnung And blnToern Then
                    ReDim Preserve oAufzeichnungszeiten(intAnzahl)
                    blnToernEnde = False
                    oAufzeichnungszeiten(intAnzahl).datStartLokal = datLokal
                    intAnzahl += 1
                ElseIf intTrack = enumToernStatus.Inaktiv And intAnzahl > 0 Then
                    oAufzeichnungszeiten(intAnzahl - 1).datEndeLokal = datLokal
                    blnToernEnde = True
                End If
                blnToern = False
            Loop
            ' When the last interval has no end row, it ends at the latest local time seen.
            If blnToernEnde = False And intAnzahl > 0 Then
                oAufzeichnungszeiten(intAnzahl - 1).datEndeLokal = datLokalAblauf
            End If

            odrFahrtaufzeichnung.Close()

            If intAnzahl > 0 Then
                Return oAufzeichnungszeiten
            Else
                Return Nothing
            End If
        Catch ex As Exception
            AppError.Message(ex, True)
            Return Nothing
        Finally
            dbFahrtaufzeichnung.CloseConnection()
        End Try

    End Function

    ''' <summary>
    ''' Opens a logbook database file by name from the logbook root folder, or returns Nothing when
    ''' that file does not exist.
    ''' </summary>
    Public Shared Function GetLogbuchDB(ByVal strLogbuch As String) As clsDatabase
        If Not IO.File.Exists(Path.LogbuchRoot & "\" & strLogbuch) Then
            Return Nothing
        Else
            Return New clsDatabase(Path.LogbuchRoot & "\" & strLogbuch, "", "", "", False, False)
        End If
    End Function

End Class
