' Manages the vessel's navigation data source: a serial NMEA receiver, dead reckoning, or replay
' of a logged track from the logbook database, plus an optional AIS feed. Serial port events only
' append text to buffers and stamp the receive time. TimerPortSignal later hands those buffers to
' clsNMEAConverter, which fills oGPSData and oSatData and raises AIS events that are passed on
' outward. TimerKoppelNav advances oKNData from course and speed, and TimerTrack steps through
' V_GPRMC rows into oTrackData. NavDatasource chooses which of the three clsNavData objects
' NavDaten returns and which timer runs, and the Send_ methods build NMEA sentences from NavDaten
' and pass them to clsSend.
Imports System.Threading
Imports TeamKernel

Public Class clsGPS
    ' *****************
    ' *** Constants ***
    ' *****************
    Private Const clngTimeoutGPS As Int64 = 4000 'Millisekunden, nach welcher Zeitspanne das vom GPS eingehende 0183-Datenformat als fehlerhaft angesehen wird.
    ''' <summary>
    ''' Same second-grained check for AIS: 20 seconds gives 20000, which is not greater, so
    ''' DataStatus_AIS(False) is first raised 21 seconds after the last AIS receipt.
    ''' </summary>
    Private Const clngTimeoutAIS As Int64 = 20000 'Millisekunden, nach welcher Zeitspanne das vom AIS eingehende Datenformat als fehlerhaft angesehen wird.
    ''' <summary>
    ''' Used in TimerKoppelNav_Tick: an elapsed interval longer than this forces a NewData event
    ''' even when the position did not change.
    ''' </summary>
    Private Const cintUpdateTime_Default As Integer = 1000 'UpdateTime default: 1000 ms
    Private Const cintInputGPS_MaxLength As Integer = 7000 ' InputGPS: Max Länge 7000
    ''' <summary>
    ''' Interval of TimerTrack; with Track_Speed 1 one logbook record is played per tick, and slower
    ''' speeds skip ticks.
    ''' </summary>
    Private Const cintTrackTime_Default As Integer = 500 'TrackTime default: 500 ms

    ' **************************************************
    ' *** Private und öffentliche Member-Deklarationen ***
    ' **************************************************
    Private blnDisposed As Boolean

    ' Navigationdaten
    Public Enum enumGPSDatasource As Byte
        ''' <summary>
        ''' enNo stops the GPS port and both timers, enGPS reads the serial receiver, enKoppelNav
        ''' computes dead reckoning and enTrack replays logbook records. Each alias below is
        ''' assigned one of these four values, so a value set through any alias equals its base
        ''' member and the Select Case blocks only need these four.
        ''' </summary>
        enNo = 0
        enGPS = 1
        enKoppelNav = 2
        enTrack = 3
        ' Namen, unter denen das Hauptprogramm dieselben vier Quellen setzt und liest
        Keine = enNo : enNone = enNo : Keine_Navigation = enNo : enStandby = enNo : enOffline = enNo : enKeinSignal = enNo : gpsIntern = enNo : Original_Datensatz = enNo
        gpsExtern = enGPS : Standalone_GPS = enGPS : SerieICom = enGPS : Shared_Memory = enGPS : GeraeteGuid = enGPS
        Koppelnavigation = enKoppelNav : gpsKoppelnavigation = enKoppelNav : enKoppelnavigtation = enKoppelNav
        Film = enTrack : Filmwiedergabe = enTrack : enuTrack = enTrack : Toern_nachfahren = enTrack : Simulation = enTrack
    End Enum
    ''' <summary>
    ''' Changed only through the NavDatasource setter, which also starts the matching timer or port;
    ''' NavDaten falls back to oGPSData while it is enNo.
    ''' </summary>
    Private enDatasource As enumGPSDatasource  'welche Daten sind momentan aktiv
    Private blnAIS_Active As Boolean 'Daten vom AIS-Empfänger grundsätzlich in die Datenbank schreiben?
    ''' <summary>
    ''' Three separate holders, so switching the source does not overwrite another source's last
    ''' values; all three are created in New and never replaced.
    ''' </summary>
    Private oGPSData, oKNData, oTrackData As clsNavData  'Daten von GPS-Receiver bzw. Koppelnavigation bzw Track
    ''' <summary>
    ''' intTrack_ID is the database ID of the next record to play, and -1 means nothing is left to
    ''' play; intTrack_Record is the zero-based number of the record being shown.
    ''' </summary>
    Private intTrack_NoRecords, intTrack_Record, intTrack_ID As Integer 'Track: Anzahl der Datensätze
    ''' <summary>
    ''' Local time of the current record; Read_TrackData also builds its day filter from it, which
    ''' keeps playback within one day.
    ''' </summary>
    Private datTrack_TimestampLokal As DateTime 'Track: Timestamp des aktuellen Records
    ''' <summary>
    ''' Tick counter kept in the range 0..99; with Track_Speed below 1 a record is read only on
    ''' ticks where it is a multiple of the skip factor.
    ''' </summary>
    Private intTrackTimerCount As Integer 'Track: Zählvariable für Timer
    Private sngTrack_Speed As Single
    ''' <summary>
    ''' Playback rate; TimerTrack_Tick caps it at 1 and pauses playback while it is 0 or negative.
    ''' </summary>
    Public Property Track_Speed() As Single
        Get
            Return sngTrack_Speed
        End Get
        Set(ByVal value As Single)
            sngTrack_Speed = value
        End Set
    End Property
    Public ReadOnly Property Track_Date() As DateTime
        Get
            Return datTrack_TimestampLokal
        End Get
    End Property
    ''' <summary>
    ''' Jumps to record number value within the day of the current track timestamp.
    ''' </summary>
    Public WriteOnly Property Track_Position() As Integer
        Set(ByVal value As Integer)
            Track_Position(datTrack_TimestampLokal) = value
        End Set
    End Property
    ''' <summary>
    ''' Moves playback to the zero-based record value of the given day. On success the status is
    ''' reported, the skip counter is reset so the next read is not delayed, and the tick handler is
    ''' called directly to show the record at once. On failure only the date is kept, so the status
    ''' event shows the requested day with zero records.
    ''' </summary>
    Public WriteOnly Property Track_Position(ByVal datDatum As DateTime) As Integer
        Set(ByVal value As Integer)
            If Start_TrackRead(datDatum, value) Then
                RaiseEvent TrackStatus(intTrack_NoRecords, intTrack_Record, datTrack_TimestampLokal)
                intTrackTimerCount = 0
                TimerTrack_Tick(Nothing, Nothing)
            Else
                datTrack_TimestampLokal = datDatum
                RaiseEvent TrackStatus(intTrack_NoRecords, intTrack_Record, datTrack_TimestampLokal)
            End If
        End Set
    End Property

    'Satelittendaten
    Public Class clsSatState
        ''' <summary>
        ''' Clears only validity and satellite count; the 3D mode and the stored GSV/GSA sentences
        ''' keep their previous values.
        ''' </summary>
        Public Sub Reset()
            blnValid = False
            intSatelittenAnzahl = 0
        End Sub
        Public blnValid As Boolean
        Public intSatelittenAnzahl As Integer
        Public intModus3D As Integer
        Public oSatz_GSV As clsNMEAString_GSV = Nothing
        Public oSatz_GSA As clsNMEAString_GSA = Nothing
    End Class
    ''' <summary>
    ''' Filled by clsNMEAConverter.Convert in the port timer together with oGPSData.
    ''' </summary>
    Private oSatData As clsSatState

    ' GPS-Parser
    Private blnUpdateKN As Boolean '= [Koppelnavigation aktuliseren]  rechnerseitigen Updateinterval der Koppelnavigation ab sofort neu starten.
    ''' <summary>
    ''' -1 makes the next tick restart the interval with a span of 0 instead of measuring from an
    ''' old tick count.
    ''' </summary>
    Private intKN_LetzterTick As Integer = 0  'Zeitmessung für Interval der Koppelnavigation
    Private WithEvents oNMEAConverter As clsNMEAConverter
    ''' <summary>
    ''' Both times are UTC. The port data handlers refresh them, and the AIS time is also refreshed
    ''' by each AIS event from the converter.
    ''' </summary>
    Private datLetzterGPSEmpfang As DateTime
    Private datLetzterAISEmpfang As DateTime
    ''' <summary>
    ''' Holds text the converter has not yet consumed; after each Convert call it is replaced by the
    ''' returned remainder, so a sentence split across reads is completed on a later tick.
    ''' </summary>
    Private strInputGPSConverter As String = ""  'für Aufruf von oNMEAConvert
    Private strInputAISConverter As String = ""  'für Aufruf von oNMEAConvert
    ''' <summary>
    ''' Filled by the port events between ticks and moved into the converter buffer after the raw
    ''' text has been echoed by GPSString or AISString.
    ''' </summary>
    Private strInputGPSPort As String        'für oPortGPS.InputBuffer
    Private strInputAISPort As String        'für oPortAIS.InputBuffer
    ''' <summary>
    ''' Set by the port data events and cleared by the port timer once it has taken over the text.
    ''' </summary>
    Private blnNewGPSInput As Boolean
    Private blnNewAISInput As Boolean
    ''' <summary>
    ''' Cycles 0..29 while AIS is active and is reset whenever Active_AIS changes.
    ''' </summary>
    Private intAIS_CheckValidCounter As Integer

    ' Port
    Private WithEvents oPortGPS As clsPort
    Private WithEvents oPortAIS As clsPort
    ''' <summary>
    ''' gpsNMEA_3 makes the Send_ methods add the mode indicator from NavDaten to the outgoing
    ''' sentences.
    ''' </summary>
    Private enGPSTyp As clsGPSTyp.enumGPSTyp
    '---------------------------------------------------------------------------------------
    ' Structure    : NMEASettings
    ' Description  : NMEA-Sender Einstellungen
    '---------------------------------------------------------------------------------------
    Private Structure NMEASettings
        ''' <summary>
        ''' Copied from configuration by ReadSettings; in this class the flags are only stored.
        ''' </summary>
        Dim blnGPSSenden_Immer As Boolean
        Dim blnGPSSenden_XTE As Boolean
        Dim blnGPSSenden_MWV As Boolean
        Dim blnGPSSenden_BWC As Boolean
        Dim blnGPSSenden_RMB As Boolean
        Dim blnGPSSenden_RMC As Boolean
    End Structure
    Private udtNMEASettings As NMEASettings

    'Modul-Öffentliche Methoden, Eigenschaften, Ereignisse
    Public ReadOnly Property PortGPS() As clsPort
        Get
            Return oPortGPS
        End Get
    End Property
    Public ReadOnly Property canOpenPortGPS() As Boolean
        Get
            ' An empty name or "-1" means no port has been chosen, so the port is not probed at
            ' all.
            Select Case oPortGPS.PortName
                Case "", "-1" : Return False
                Case Else : Return (oPortGPS.canOpen())
            End Select
        End Get
    End Property
    Public ReadOnly Property PortAIS() As clsPort
        Get
            Return oPortAIS
        End Get
    End Property
    Public ReadOnly Property canOpenPortAIS() As Boolean
        Get
            Select Case oPortAIS.PortName
                Case "", "-1" : Return False
                Case Else : Return (oPortAIS.canOpen())
            End Select
        End Get
    End Property
    ''' <summary>
    ''' GPSString and AISString carry raw text as received, before decoding; GPSNewData fires after
    ''' every decoding pass, whatever the source.
    ''' </summary>
    Public Event GPSString(ByVal strString As String)
    Public Event GPSNewData()
    Public Event GPSPortChanged()
    Public Event GPSBaudrateChanged()
    ''' <summary>
    ''' Returns the holder of the active source, and still oGPSData for enNo, so callers never get
    ''' Nothing. The Send_ methods read all outgoing values through this property, so in those modes
    ''' replayed or dead-reckoned data is what gets sent.
    ''' </summary>
    Public ReadOnly Property NavDaten() As clsNavData
        Get
            Select Case enDatasource
                Case enumGPSDatasource.enGPS : Return oGPSData
                Case enumGPSDatasource.enKoppelNav : Return oKNData
                Case enumGPSDatasource.enTrack : Return oTrackData
                Case Else : Return oGPSData
            End Select
        End Get
    End Property
    Public ReadOnly Property SatData() As clsSatState
        Get
            Return oSatData
        End Get
    End Property
    Public ReadOnly Property GPSDaten() As clsNavData
        Get
            Return oGPSData
        End Get
    End Property
    Public ReadOnly Property KNDaten() As clsNavData
        Get
            Return oKNData
        End Get
    End Property
    Public ReadOnly Property TrackDaten() As clsNavData
        Get
            Return oTrackData
        End Get
    End Property

    ''' <summary>
    ''' Dead-reckoning course in degrees, since the tick converts it with PI/180; setting it flags
    ''' blnUpdateKN so the next tick reports the change even if the position barely moved.
    ''' </summary>
    Public Property KN_KueG() As Double
        Get
            Return oKNData.oKueg.Value
        End Get
        Set(ByVal value As Double)
            oKNData.oKueg.Value = value
            blnUpdateKN = True
        End Set
    End Property
    ''' <summary>
    ''' Dead-reckoning speed; the tick formula treats it as distance per hour in units of one minute
    ''' of latitude, i.e. nautical miles per hour.
    ''' </summary>
    Public Property KN_VueG() As Double
        Get
            Return oKNData.oVueg.Value
        End Get
        Set(ByVal value As Double)
            oKNData.oVueg.Value = value
            blnUpdateKN = True
        End Set
    End Property


    ''' <summary>
    ''' The optional datTrackDate only matters for enTrack and defaults to today.
    ''' </summary>
    Public Property NavDatasource(Optional ByVal datTrackDate As DateTime = Nothing) As enumGPSDatasource
        Get
            Return enDatasource
        End Get
        Set(ByVal enStatus As enumGPSDatasource)
            ' Setting the same source again is ignored, except GPS with a closed port, which
            ' retries opening it.
            If enDatasource = enStatus AndAlso (enStatus <> enumGPSDatasource.enGPS Or (oPortGPS.IsOpen)) Then Return 'no change
            Dim bisherigeDatasource As enumGPSDatasource = enDatasource
            ' A failed GPS start restores the previous source. A previous track source is mapped
            ' to enNo because StartGPSBetrieb has already stopped TimerTrack, so enTrack would
            ' otherwise stay selected with no running timer.
            If bisherigeDatasource = enumGPSDatasource.enTrack Then bisherigeDatasource = enumGPSDatasource.enNo 'Track-Position-Check for Change
            enDatasource = enStatus
            Select Case enDatasource
                Case enumGPSDatasource.enGPS
                    If StartGPSBetrieb() = False Then enDatasource = bisherigeDatasource
                Case enumGPSDatasource.enKoppelNav : StartKoppelNavigationBetrieb()
                Case enumGPSDatasource.enTrack
                    ' An omitted date arrives as the default DateTime value and is replaced by
                    ' today.
                    If datTrackDate = Nothing Then datTrackDate = Date.Today
                    StartTrackBetrieb(datTrackDate)
                Case enumGPSDatasource.enNo : StartKeinBetrieb()
            End Select
            ' Raised after every attempted change, also when the GPS start failed and the old
            ' source was restored, so listeners receive the resulting value.
            RaiseEvent DatasourceChange(enDatasource) '-> gpsmanager
        End Set
    End Property
    Public Event DatasourceChange(ByVal enStatus As enumGPSDatasource)

    ''' <summary>
    ''' Raised by the port timer only while GPS is the source.
    ''' </summary>
    Public Event DataStatus(ByVal blnDatenVorhanden As Boolean, ByVal enGPSDatenstatus As enumGPSDatenstatus)
    ''' <summary>
    ''' enValid_GPS and enValid_DGPS become "A" and "D" in ModeIndicator; the two aliases share the
    ''' values of enInvalid and enError.
    ''' </summary>
    Public Enum enumGPSDatenstatus As Integer
        enError = -1
        enInvalid = 0
        enValid_GPS = 1
        enValid_DGPS = 2
        Unguelitg = enInvalid : Undefiniert = enError
    End Enum
    Public Event NewData(ByVal oDaten As clsNavData)

    Public Event AISString(ByVal strString As String)
    Public Event AISPortChanged()
    Public Event AISBaudrateChanged()
    Public Event AISActiveChange(ByVal blnActive As Boolean)
    Public Event DataStatus_AIS(ByVal blnDatenVorhanden As Boolean, ByVal enAISDatenstatus As enumAISDatenstatus)
    Public Event NewData_AISDynamic(ByVal oAISData As VistaCore.cAIS_DynamicData)
    Public Event NewData_AISStatic(ByVal oAISData As VistaCore.cAIS_StaticData)
    Public Event CheckTimeOut_AIS()

    ''' <summary>
    ''' Raised by Start_TrackRead with the number of records of the loaded day.
    ''' </summary>
    Public Event FilmStart(ByVal intAnzahlRecords As Integer)
    Public Event FahrtStatusChange()
    ''' <summary>
    ''' Switching on takes effect only when StartAISBetrieb finds a usable port; switching off lets
    ''' PortAIS_SetState close a dedicated AIS port.
    ''' </summary>
    Public Property Active_AIS() As Boolean
        Get
            Return blnAIS_Active
        End Get
        Set(ByVal blnStatus As Boolean)
            ' Computed before the change so the event and counter reset happen whenever the
            ' request differs; the event then reports the actual state, which stays False if the
            ' start failed.
            Dim changing As Boolean = (blnStatus <> blnAIS_Active)
            If blnStatus Then
                If StartAISBetrieb() = True Then blnAIS_Active = True
            Else
                blnAIS_Active = False
                PortAIS_SetState()
            End If

            If changing Then
                RaiseEvent AISActiveChange(blnAIS_Active)
                intAIS_CheckValidCounter = 0
            End If

        End Set
    End Property

    ''' <summary>
    ''' The result is a structure, so callers get a copy and changing it does not affect the
    ''' converter.
    ''' </summary>
    Public ReadOnly Property GPSMessageState() As clsNMEAConverter.structGPSMessageState
        Get
            Return oNMEAConverter.udtGPSMessageState
        End Get
    End Property

    Public Event TrackStatus(ByVal intNoRecords As Integer, ByVal intRecord As Integer, ByVal datTimestamp As DateTime)

    Public Property GPSTyp() As clsGPSTyp.enumGPSTyp
        Get
            Return Me.enGPSTyp
        End Get
        Set(ByVal value As clsGPSTyp.enumGPSTyp)
            Me.enGPSTyp = value
        End Set
    End Property


    ' **********************************************************
    ' *** Private und öffentliche Methoden und Eigenschaften ***
    ' **********************************************************
    'Timer:
    Private WithEvents TimerPortSignal As System.Windows.Forms.Timer  'GPS Port-States bearbeiten
    Private WithEvents TimerKoppelNav As System.Windows.Forms.Timer
    Private WithEvents TimerTrack As System.Windows.Forms.Timer

    ''' <summary>
    ''' Stops the other two sources' timers, then makes sure the GPS port is open: an unset or
    ''' unopenable port brings up the port dialog, and an already open port is reopened. Returns
    ''' False only when the port name is still "-1" afterwards. On success the receive time is reset
    ''' and the port timer is started.
    ''' </summary>
    Private Function StartGPSBetrieb() As Boolean
        TimerKoppelNav.Enabled = False
        TimerTrack.Enabled = False

        If oPortGPS.IsOpen = False Then
            If oPortGPS.PortName <> "-1" Then
                ' The comparison binds as (Open = ok) = False, so the dialog appears whenever Open
                ' returns anything other than ok.
                If oPortGPS.Open = enumPortOpen_Result.ok = False Then SelectPort_GPS()
            Else : SelectPort_GPS()
            End If
        Else
            If oPortGPS.ReOpen = False Then SelectPort_GPS()
        End If

        If oPortGPS.PortName = "-1" Then Return False

        ' Without this the first tick would compare against an old receipt time and go straight
        ' into the timeout branch.
        datLetzterGPSEmpfang = Date.UtcNow
        PortGPS_SetState()
        If TimerPortSignal.Enabled = False Then TimerPortSignal.Enabled = True
        Return True
    End Function
    ''' <summary>
    ''' Port name "1000" is treated by PortAIS_SetState as the internal GPS port, so no separate AIS
    ''' port is opened or selected for it.
    ''' </summary>
    Private Function StartAISBetrieb() As Boolean
        If oPortAIS.PortName <> "1000" Then
            If oPortAIS.IsOpen = False Then
                If oPortAIS.PortName <> "-1" Then
                    If oPortAIS.Open = enumPortOpen_Result.ok = False Then SelectPort_AIS()
                Else : SelectPort_AIS()
                End If
            Else
                If oPortAIS.ReOpen = False Then SelectPort_AIS()
            End If
        End If

        If oPortAIS.PortName = "-1" Then Return False

        datLetzterAISEmpfang = Date.UtcNow
        ' Set here as well as in the Active_AIS setter, so that PortAIS_SetState on the next line
        ' opens the port.
        blnAIS_Active = True
        PortAIS_SetState()
        If TimerPortSignal.Enabled = False Then TimerPortSignal.Enabled = True
        Return True
    End Function
    ''' <summary>
    ''' Closes the GPS port, arms both an interval restart and a forced first report, and leaves
    ''' only TimerKoppelNav running.
    ''' </summary>
    Private Sub StartKoppelNavigationBetrieb()
        oPortGPS.Close()
        intKN_LetzterTick = -1
        blnUpdateKN = True
        TimerTrack.Enabled = False
        TimerKoppelNav.Enabled = True
    End Sub
    ''' <summary>
    ''' Playback starts at record 0 of the given day; if the day has no records, intTrack_ID stays
    ''' -1 and the enabled timer does nothing.
    ''' </summary>
    Private Sub StartTrackBetrieb(ByVal datDatum As DateTime)
        oPortGPS.Close()
        TimerKoppelNav.Enabled = False
        TimerTrack.Enabled = True
        Start_TrackRead(datDatum)
    End Sub
    Public Property FilmRecordPosition() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property
    ''' <summary>
    ''' Loads the given day starting at its first record; returns False when the day has no rows.
    ''' </summary>
    Public Function FilmChangeDay(ByVal datDatum As DateTime) As Boolean
        Return Start_TrackRead(datDatum)
    End Function

    ''' <summary>
    ''' Runs the V_GPRMC query for one day and walks every row, counting them and remembering the ID
    ''' and timestamp of the zero-based row intRecordNo. Example: with 120 rows and intRecordNo 10,
    ''' the eleventh row's ID becomes the next to play and 120 the total. A record number at or
    ''' beyond the count clears the track state and returns False; a database error is reported and
    ''' returns False without clearing it.
    ''' </summary>
    Private Function Start_TrackRead(ByVal datDatum As DateTime, Optional ByVal intRecordNo As Integer = 0) As Boolean
        Dim db As TeamKernel.clsDatabase = VistaCore.Databases.dbLogbuch
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        db.OpenConnection()

        Try
            'Anz records ermitteln
            Dim strSQL As String = "SELECT ID, TimeStamp_T FROM V_GPRMC"
            Dim strVa() As String = {"Datumauswahl"}
            ' Day filter as DDMMYYYY: day 5 of month 3 becomes "0503" followed by the four-digit
            ' year.
            Dim vntVa() As Object = {datDatum.Day.ToString("00") & datDatum.Month.ToString("00") & datDatum.Year.ToString("0000")}

            rd = db.GetOleDatareader(strSQL, strVa, vntVa, "", "")
            Dim intRecordCount As Integer = 0
            Dim intID As Integer = -1 '<0 -> kein nächster Satz gefunden
            While rd.Read
                If intRecordCount = intRecordNo Then
                    intID = CInt(rd("ID"))
                    datTrack_TimestampLokal = TeamTools.DBTimestampToDate(rd("TimeStamp_T").ToString)
                End If
                intRecordCount += 1
            End While
            rd.Close()
            ' Restarting the skip counter makes TimerTrack_Tick read on its next tick, since 0 Mod
            ' any factor is 0.
            intTrackTimerCount = 0

            If intID >= 0 Then
                intTrack_NoRecords = intRecordCount
                intTrack_Record = intRecordNo
                intTrack_ID = intID
                RaiseEvent FilmStart(intTrack_NoRecords)
                Return True
            Else
                intTrack_NoRecords = 0
                intTrack_Record = 0
                intTrack_ID = -1
                Return False
            End If

        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        Finally
            ' Runs on every path, including the Returns inside Try, so the connection is always
            ' closed again.
            db.CloseConnection()
        End Try
    End Function
    ''' <summary>
    ''' Reads the row with ID intID or higher together with the row after it. The first row fills
    ''' oTrackData; the second only supplies the next ID to play, or -1 when there is none, which
    ''' stops TimerTrack_Tick. blnStatusChanged reports whether the sail/motor flag or voyage status
    ''' differ from the global configuration, which is then overwritten with the record's values.
    ''' </summary>
    Private Function Read_TrackData(ByVal intID As Integer, ByRef blnStatusChanged As Boolean) As Boolean
        Dim db As TeamKernel.clsDatabase = VistaCore.Databases.dbLogbuch
        Dim rd As System.Data.OleDb.OleDbDataReader
        db.OpenConnection()

        Try
            'Datensatz und Folgedatensatz lesen
            Dim strSQL As String = "SELECT TOP 2 * FROM V_GPRMC Where ID >= " & intID.ToString
            Dim strVa() As String = {"Datumauswahl"}
            Dim vntVa() As Object = {datTrack_TimestampLokal.Day.ToString("00") & datTrack_TimestampLokal.Month.ToString("00") & datTrack_TimestampLokal.Year.ToString("0000")}
            rd = db.GetOleDatareader(strSQL, strVa, vntVa, "", "")

            If rd.Read Then
                With oTrackData
                    .Reset()
                    'Datum
                    datTrack_TimestampLokal = TeamTools.DBTimestampToDate(rd("Timestamp_T").ToString)
                    ' Stored as UTC like receiver data, converted from the local log time with the
                    ' configured time zone.
                    .oDatumZeit.Value = TeamTools.DatesettingToUTC(datTrack_TimestampLokal, Config.clsDaten.ZeitzoneKennung)
                    'Breite
                    Dim strBG As String = rd("breite").ToString
                    ' Latitude text is ddmm.mm: "5230.50" gives 52 + 30.50/60 = 52.5083 degrees,
                    ' negated for south.
                    .oBreite.Value = Val(strBG.Substring(0, 2))
                    .oBreite.Value += (Val(strBG.Substring(2)) / 60)
                    If rd("BreiteDir").ToString = "S" Then .oBreite.Value = .oBreite.Value * -1 'N  
                    'Länge
                    Dim strLG As String = rd("laenge").ToString
                    ' Longitude has three degree digits: "01322.40" gives 13 + 22.40/60 = 13.3733
                    ' degrees, negated for west.
                    .oLaenge.Value = Val(strLG.Substring(0, 3))
                    .oLaenge.Value += (Val(strLG.Substring(3)) / 60)
                    If rd("LaengeDir").ToString = "W" Then .oLaenge.Value = .oLaenge.Value * -1 'E   
                    'Geschwindigkeit über Grund
                    .oVueg.ValueFromString = rd("Speed").ToString
                    'Cog
                    .oKueg.ValueFromString = rd("Heading").ToString
                    'Status: GPS-Onlinestatus
                    .oStatus.Value = rd("Status").ToString
                    'NautikStatus: Segel/Motor /Geschlgeschw. /Fahrtstatus
                    Dim strNaut As String = rd("Art").ToString
                    ' Art holds sail/motor as its first character and the voyage status as its
                    ' third; shorter texts fall back to "S" and status 0.
                    Dim strSegelMotor As String = "S"
                    If strNaut.Length > 0 Then strSegelMotor = strNaut.Substring(0, 1)
                    Dim intFahrtstaus As Integer = 0
                    If strNaut.Length > 2 Then intFahrtstaus = CInt(VistaCore.Tools.ConvertNautikStatus_Text2Num(strNaut.Substring(2, 1)))
                    ' Compared before the configuration is overwritten, so the caller raises
                    ' FahrtStatusChange only when playback crosses a status change.
                    blnStatusChanged = (Config.clsDaten.NautikSegelMotor <> strSegelMotor) Or (Config.clsDaten.NautikFahrtstatus <> intFahrtstaus)
                    Config.clsDaten.NautikSegelMotor = strSegelMotor
                    Config.clsDaten.NautikFahrtstatus = intFahrtstaus
                    'Missweisung
                    .oMagnVar.ValueFromString = rd("MagVar").ToString
                    If rd("MagRef").ToString = "W" Then .oMagnVar.Value = .oMagnVar.Value * -1
                    'restliche werte nicht in DB
                    .oHDOP.Value = 0
                    .oHoehe.Value = 0
                    .oTiefe.Value = 0
                    .oWind_Dir_Relativ.Value = 0
                    .oWind_V_Relativ.Value = 0
                    .oWind_Dir_Wahrer.Value = 0
                    .oWind_V_Wahrer.Value = 0
                    'Datenstatus
                    .enGPSDatenstatus = enumGPSDatenstatus.enValid_GPS
                End With

                If rd.Read Then
                    intTrack_ID = CInt(rd("ID"))
                Else
                    intTrack_ID = -1
                End If
                rd.Close()

                Return True
            Else
                intTrack_ID = -1
                rd.Close()
                Return False
            End If

        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        Finally
            db.CloseConnection()
        End Try
    End Function
    ''' <summary>
    ''' Stops both source timers and the GPS port; the port timer keeps running, so AIS input is
    ''' still processed.
    ''' </summary>
    Private Sub StartKeinBetrieb()
        TimerKoppelNav.Enabled = False
        TimerTrack.Enabled = False
        oPortGPS.Close()
    End Sub

    ''' <summary>
    ''' Blocks the calling thread; AnalysePort uses it to wait for data during port detection.
    ''' </summary>
    Private Shared Sub Delay(ByVal intTimeMs As Integer)
        Thread.Sleep(intTimeMs)
    End Sub

    ''' <summary>
    ''' Creates the data holders and timers before the converter and ports, reads port names, baud
    ''' rates and GPS type from configuration, and starts with no data source, so no port is opened
    ''' until NavDatasource or Active_AIS is set. Registers itself as clsInterfaces.GPS.
    ''' </summary>
    Public Sub New()
        ' Navigationsdaten erstellen
        oGPSData = New clsNavData
        oKNData = New clsNavData
        oTrackData = New clsNavData
        oSatData = New clsSatState

        ' Timer
        TimerPortSignal = New System.Windows.Forms.Timer()
        TimerKoppelNav = New System.Windows.Forms.Timer()
        TimerTrack = New System.Windows.Forms.Timer()

        ' Konvertereinstellungen
        oNMEAConverter = New clsNMEAConverter
        ReadSettings()

        ' Port instanziieren
        oPortGPS = New clsPort(Config.clsDaten.GPSPortName, Config.clsDaten.GPSBaudrate)
        oPortAIS = New clsPort(Config.clsDaten.AISPortName, Config.clsDaten.AISBaudrate)
        enGPSTyp = DirectCast(Config.clsDaten.GPSTyp, clsGPSTyp.enumGPSTyp)

        ' Datasource
        intTrack_ID = -1
        enDatasource = enumGPSDatasource.enNo

        ' AIS counts as wanted when either AIS class is configured, but its port is opened only
        ' later, through Active_AIS or PortAIS_SetState.
        blnAIS_Active = Config.clsDaten.AISKlasse_A = True OrElse Config.clsDaten.AISKlasse_B = True
        intAIS_CheckValidCounter = 0
        TimerTrack.Interval = cintTrackTime_Default
        clsInterfaces.GPS = Me
    End Sub
    ''' <summary>
    ''' Overrides the configured ports after the default construction; the stored configuration is
    ''' left unchanged.
    ''' </summary>
    Public Sub New(ByVal strGPSPortName As String, ByVal intGPSBaudrate As Integer, ByVal strAISPortName As String, ByVal intAISBaudrate As Integer)
        Me.New()
        oPortGPS.PortName = strGPSPortName : oPortGPS.BaudRate = intGPSBaudrate
        oPortAIS.PortName = strAISPortName : oPortAIS.BaudRate = intAISBaudrate
    End Sub
    Public Sub ReadSettings()
        ' GPSSenden_Immer is forced off in the configuration before being copied, so the copied
        ' flag is always False.
        Config.clsDaten.GPSSenden_Immer = False
        udtNMEASettings.blnGPSSenden_Immer = Config.clsDaten.GPSSenden_Immer
        udtNMEASettings.blnGPSSenden_XTE = Config.clsDaten.GPSSenden_XTE
        udtNMEASettings.blnGPSSenden_MWV = Config.clsDaten.GPSSenden_MWV
        udtNMEASettings.blnGPSSenden_BWC = Config.clsDaten.GPSSenden_BWC
        udtNMEASettings.blnGPSSenden_RMB = Config.clsDaten.GPSSenden_RMB
        udtNMEASettings.blnGPSSenden_RMC = Config.clsDaten.GPSSenden_RMC
    End Sub
    Public Sub Activate_PortTimer()
        If TimerPortSignal.Enabled = False Then TimerPortSignal.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the GPS port only while GPS is the source and a port is named. Otherwise it closes the
    ''' port only while AIS is inactive, because PortAIS_SetState can route AIS input through the
    ''' GPS port.
    ''' </summary>
    Public Sub PortGPS_SetState()
        If enDatasource = enumGPSDatasource.enGPS Then
            If Not oPortGPS.IsOpen Then
                If oPortGPS.PortName <> "-1" And oPortGPS.PortName <> "" Then oPortGPS.Open()
            End If
        Else
            If oPortGPS.IsOpen AndAlso blnAIS_Active = False Then oPortGPS.Close()
        End If
    End Sub
    ''' <summary>
    ''' For port name "1000" the AIS input comes through the GPS port, which is opened here but
    ''' never closed; a dedicated AIS port is opened or closed to follow blnAIS_Active.
    ''' </summary>
    Public Sub PortAIS_SetState()
        If oPortAIS.PortName = "1000" Then ' interner GPS-Port
            If blnAIS_Active Then
                If Not oPortGPS.IsOpen Then oPortGPS.Open()  'immer öffnen
            End If

        Else  'echter AIS-Port
            If blnAIS_Active Then
                If Not oPortAIS.IsOpen Then
                    If oPortAIS.PortName <> "-1" And oPortAIS.PortName <> "" Then oPortAIS.Open()
                End If
            Else
                If oPortAIS.IsOpen Then oPortAIS.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the port dialog on PortGPS itself, so the choices change the live port. OK saves name
    ''' and baud rate to the configuration, Retry opens the general port configuration, and anything
    ''' else keeps what the dialog left. Afterwards the open state is adjusted to the current
    ''' source.
    ''' </summary>
    Public Sub SelectPort_GPS()
        Dim dlgPort As New frmPort(PortGPS, True)
        Dim Antwort As System.Windows.Forms.DialogResult = dlgPort.ShowDialog()

        If Antwort = DialogResult.OK = True Then
            Config.clsDaten.GPSPortName = PortGPS.PortName
            Config.clsDaten.GPSBaudrate = PortGPS.BaudRate
            Config.clsDaten.Save()
            dlgPort.Dispose()
        ElseIf Antwort = DialogResult.Retry Then
            dlgPort.Dispose()
            clsInterfaces.ConfigPorts()
        Else
            dlgPort.Dispose()
        End If
        PortGPS_SetState()
    End Sub
    ''' <summary>
    ''' Same dialog flow for the AIS port, but without adjusting the port state afterwards;
    ''' StartAISBetrieb does that itself through PortAIS_SetState.
    ''' </summary>
    Public Sub SelectPort_AIS()
        Dim dlgPort As New frmPort(PortAIS, True)
        Dim Antwort As System.Windows.Forms.DialogResult = dlgPort.ShowDialog()

        If Antwort = DialogResult.OK = True Then
            Config.clsDaten.AISPortName = PortAIS.PortName
            Config.clsDaten.AISBaudrate = PortAIS.BaudRate
            Config.clsDaten.Save()
            dlgPort.Dispose()
        ElseIf Antwort = DialogResult.Retry Then
            dlgPort.Dispose()
            clsInterfaces.ConfigPorts()
        Else
            dlgPort.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Sets the dead-reckoning start position; resetting the tick makes the next tick start from
    ''' this point with zero elapsed time instead of adding the movement since the last tick.
    ''' </summary>
    Public Sub setKN_Position(ByVal dblLaenge As Double, ByVal dblBreite As Double)  'delegiert von GPS-Manager
        oKNData.oLaenge.Value = dblLaenge
        oKNData.oBreite.Value = dblBreite
        intKN_LetzterTick = -1 'Zwang zum Neu-Starten des Intervals.
        blnUpdateKN = True
    End Sub
    Public Sub Protokoll()
        Dim dlgProtokoll As New frmProtokoll(Me)
        dlgProtokoll.ShowDialog()
        dlgProtokoll.Dispose()
    End Sub

    ''' <summary>
    ''' Delegates to a new clsSend for each call; the route arrays are passed by reference on to
    ''' Send_WPLRoute.
    ''' </summary>
    Public Function Send_Route(ByVal intRoutenNr As Integer, ByVal intAbPktNr As Integer, ByRef asngBg As Single(), ByRef asngLg As Single()) As Boolean
        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_WPLRoute(intRoutenNr, intAbPktNr, asngBg, asngLg)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    Public Function Send_Wegpunkt(ByRef sngBg As Single, ByRef sngLg As Single, ByVal intNr As Integer) As Boolean
        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_WPL(sngBg, sngLg, intNr)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    ''' <summary>
    ''' Status and, only for NMEA 3 receivers, the mode indicator come from the active source, so in
    ''' dead reckoning or track replay those values are the computed or replayed ones.
    ''' </summary>
    Public Function Send_XTE(ByVal dblAblage As Double) As Boolean
        Dim NMEAString As String = ""
        Dim strGPSIndikator As String = ""
        If GPSTyp = clsGPSTyp.enumGPSTyp.gpsNMEA_3 Then strGPSIndikator = NavDaten.ModeIndicator
        NMEAString = clsNMEAConverter.NMEARecord_XTE(NavDaten.oStatus.Value, strGPSIndikator, dblAblage)

        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_Satz(NMEAString)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    Public Function Send_BWC(ByVal dblBg_WP As Double, ByVal dblLg_WP As Double, ByVal dblRWk As Double, ByVal dblDist_WP As Double, ByVal intWPNummer As Integer) As Boolean
        ' Negative waypoint numbers fail; larger ones keep their last two digits, so 123 becomes
        ' 23 and 100 becomes 0.
        If intWPNummer < 0 Then Return False
        If intWPNummer > 99 Then intWPNummer = intWPNummer Mod 100

        Dim NMEAString As String = ""
        Dim strGPSIndikator As String = ""
        If GPSTyp = clsGPSTyp.enumGPSTyp.gpsNMEA_3 Then strGPSIndikator = NavDaten.ModeIndicator
        NMEAString = clsNMEAConverter.NMEARecord_BWC(strGPSIndikator, NavDaten.oDatumZeit.Value, dblBg_WP, dblLg_WP, NavDaten.oMagnVar.Value, dblRWk, dblDist_WP, intWPNummer)

        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_Satz(NMEAString)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    Public Function Send_RMB(ByVal dblAblage As Double, ByVal dblBg_WP As Double, ByVal dblLg_WP As Double, ByVal dblRWk As Double, ByVal dblDist_WP As Double, ByVal dblVmg As Double, ByVal intWPNummer As Integer, ByVal blnWPerreicht As Boolean) As Boolean
        If intWPNummer < 0 Then Return False
        If intWPNummer > 99 Then intWPNummer = intWPNummer Mod 100

        Dim NMEAString As String = ""
        Dim strGPSIndikator As String = ""
        If GPSTyp = clsGPSTyp.enumGPSTyp.gpsNMEA_3 Then strGPSIndikator = NavDaten.ModeIndicator
        NMEAString = clsNMEAConverter.NMEARecord_RMB(NavDaten.oStatus.Value, strGPSIndikator, dblAblage, dblBg_WP, dblLg_WP, dblDist_WP, dblRWk, dblVmg, blnWPerreicht, intWPNummer)

        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_Satz(NMEAString)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    ''' <summary>
    ''' Builds RMC entirely from NavDaten: time, position, speed, course and variation of whichever
    ''' source is active.
    ''' </summary>
    Public Function Send_RMC() As Boolean
        Dim NMEAString As String = ""
        Dim strGPSIndikator As String = ""
        'zusätzlicher Satz, aktuelles Format
        If GPSTyp = clsGPSTyp.enumGPSTyp.gpsNMEA_3 Then strGPSIndikator = NavDaten.ModeIndicator
        NMEAString = clsNMEAConverter.NMEARecord_RMC(NavDaten.oStatus.Value, strGPSIndikator, NavDaten.oDatumZeit.Value, NavDaten.oBreite.Value, NavDaten.oLaenge.Value, NavDaten.oVueg.Value, NavDaten.oKueg.Value, NavDaten.oMagnVar.Value)

        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_Satz(NMEAString)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    ''' <summary>
    ''' Wind angle is marked relative ("R") with speed unit "M"; no mode indicator is added.
    ''' </summary>
    Public Function Send_MWV() As Boolean
        Dim NMEAString As String = ""
        NMEAString = clsNMEAConverter.NMEARecord_MWV(NavDaten.oWind_Dir_Relativ.Value, "R", NavDaten.oWind_V_Relativ.Value, "M", NavDaten.oWind_Status.Value)

        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_Satz(NMEAString)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    ''' <summary>
    ''' Same 0..99 waypoint rule as Send_BWC; the magnetic variation comes from the active source.
    ''' </summary>
    Public Function Send_APB(ByVal dblAblage As Double, ByVal dblDTK As Double, ByVal dblBRG As Double, ByVal dblSKK As Double, ByVal blnWPkreis As Boolean, ByVal blnWPpassiert As Boolean, ByVal intWPNummer As Integer) As Boolean
        If intWPNummer < 0 Then Return False
        If intWPNummer > 99 Then intWPNummer = intWPNummer Mod 100

        Dim NMEAString As String = ""
        Dim strGPSIndikator As String = ""
        If GPSTyp = clsGPSTyp.enumGPSTyp.gpsNMEA_3 Then strGPSIndikator = NavDaten.ModeIndicator
        NMEAString = clsNMEAConverter.NMEARecord_APB(NavDaten.oStatus.Value, strGPSIndikator, dblAblage, NavDaten.oMagnVar.Value, dblDTK, dblBRG, dblSKK, blnWPkreis, blnWPpassiert, intWPNummer)

        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_Satz(NMEAString)
        datSender = Nothing
        Return (blnSuccess)
    End Function
    ''' <summary>
    ''' Unlike APB, APA gets no mode indicator.
    ''' </summary>
    Public Function Send_APA(ByVal dblAblage As Double, ByVal dblDTK As Double, ByVal blnWPkreis As Boolean, ByVal blnWPpassiert As Boolean, ByVal intWPNummer As Integer) As Boolean
        If intWPNummer < 0 Then Return False
        If intWPNummer > 99 Then intWPNummer = intWPNummer Mod 100

        Dim NMEAString As String = ""
        NMEAString = clsNMEAConverter.NMEARecord_APA(NavDaten.oStatus.Value, dblAblage, NavDaten.oMagnVar.Value, dblDTK, blnWPkreis, blnWPpassiert, intWPNummer)

        Dim datSender As New clsSend(Me)
        Dim blnSuccess As Boolean = datSender.Send_Satz(NMEAString)
        datSender = Nothing
        Return (blnSuccess)
    End Function

    '**************************************
    '* Navigationsdaten an Autopilot senden
    '**************************************
    Public Function SendenNMEA_AutoPilot(ByVal dblAblage As Double, ByVal blnGrossKreis As Boolean, ByVal blnWPerreicht As Boolean, ByVal dblDTK As Double, ByVal dblBearing As Double, ByVal dblBg_WP As Double, ByVal dblLg_WP As Double, ByVal dblDist As Double, ByVal dblVmg As Double, ByVal intWPNummer As Integer, ByVal dblSKK As Double) As Boolean
        Try
            If oPortGPS.IsOpen = False Then Return False
            If intWPNummer > 99 Then intWPNummer = intWPNummer Mod 100
            If intWPNummer < 0 Then intWPNummer = 0
            Return True
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Timers are stopped first, so no tick can run against the fields set to Nothing below; the
    ''' Finally part runs even if closing the GPS port throws. The instance cannot be used
    ''' afterwards.
    ''' </summary>
    Public Sub Dispose()
        Try
            TimerPortSignal.Enabled = False
            TimerKoppelNav.Enabled = False
            TimerTrack.Enabled = False
            oPortGPS.Close()
        Catch ex As Exception
        Finally
            oPortGPS.Dispose()
            oPortGPS = Nothing
            oPortAIS.Close()
            oPortAIS = Nothing
            TimerPortSignal.Dispose()
            TimerPortSignal = Nothing
            TimerKoppelNav.Dispose()
            TimerKoppelNav = Nothing
            TimerTrack.Dispose()
            TimerTrack = Nothing
            blnDisposed = True
        End Try
    End Sub

    ''' <summary>
    ''' Probes each port whose name starts with COM at six rates from 4800 to 115200 baud and
    ''' returns the first combination on which NMEA positions decode. A port that cannot be opened
    ''' is skipped at once, while no data or non-GPS data moves on to the next rate. Each probe
    ''' waits at least 3 seconds, so a silent port costs about 18 seconds.
    ''' </summary>
    Public Shared Function AutofindPort(ByRef strPortnameFound As String, ByRef intBaudrateFound As Integer) As Boolean
        Dim strPorts As String() = clsPort.GetPortNames
        For Each strPortname As String In strPorts
            If strPortname.ToUpper.Substring(0, 3) = "COM" Then 'auf allen Seriellen Ports testen.
                Dim intBaudrate As Integer
                For intI As Integer = 0 To 5
                    Select Case intI
                        Case 0 : intBaudrate = 4800
                        Case 1 : intBaudrate = 9600
                        Case 2 : intBaudrate = 19200
                        Case 3 : intBaudrate = 38400
                        Case 4 : intBaudrate = 57600
                        Case 5 : intBaudrate = 115200
                    End Select

                    Select Case AnalysePort(strPortname, intBaudrate)
                        Case enumPortAnalyseResult.enCannotOpen : Exit For
                        Case enumPortAnalyseResult.enGPS
                            strPortnameFound = strPortname
                            intBaudrateFound = intBaudrate
                            Return True
                    End Select
                Next intI
            End If
        Next strPortname
        Return False 'nix gefunden
    End Function
    ''' <summary>
    ''' Opens a temporary port, lets pending UI messages run, waits 3 seconds for data, then feeds
    ''' the buffer to a new converter and counts the decoded positions. The result is cannot open,
    ''' no data, data without positions, or GPS. The port is closed and disposed on each path that
    ''' does not throw.
    ''' </summary>
    Private Shared Function AnalysePort(ByVal strPortname As String, ByVal intBaudrate As Integer) As enumPortAnalyseResult
        Dim oPort As New clsPort(strPortname, intBaudrate)
        AnalysePort = enumPortAnalyseResult.enNoData
        Dim oNMEAConverter As New clsNMEAConverter

        oPort.PortName = strPortname
        oPort.BaudRate = intBaudrate

        If oPort.Open = enumPortOpen_Result.ok Then 'off, wenn usb ammer nicht angesteckt
            Application.DoEvents()
            Delay(3000) '=3 Sekunden -> ** MINDEST VERZÖGERUNG FÜR MB! **
            oPort.canOpen()

            If Not oPort.DatenEmpfangen Then
                AnalysePort = enumPortAnalyseResult.enNoData
            Else
                Dim strInputBuffer As String = oPort.InputBuffer
                Dim strInputConverter As String = ""
                Dim intAnzahlPositionen As Integer = 0
                AnalysePort = enumPortAnalyseResult.enNoGPSData
                oNMEAConverter.Convert(strInputBuffer, False, intAnzahlPositionen, strInputConverter)
                If intAnzahlPositionen > 0 Then AnalysePort = enumPortAnalyseResult.enGPS
            End If
        Else
            AnalysePort = enumPortAnalyseResult.enCannotOpen
        End If

        oPort.Close()
        oPort.Dispose()
        oPort = Nothing
    End Function
    Private Enum enumPortAnalyseResult As Byte
        enCannotOpen
        enNoData
        enNoGPSData
        enGPS
    End Enum

    ''' <summary>
    ''' A Windows Forms timer runs on the UI thread, so the buffers filled by the port events are
    ''' taken over and decoded here.
    ''' </summary>
    Private Sub TimerPortSignal_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerPortSignal.Tick
        Dim strOutput As String
        Dim blnSuccess As Boolean  'True, wenn dekodierter Satz vorhanden (für neue Linie in Protokoll)

        'GPS-Port auf Inputdaten prüfen + an Converter senden
        If DateDiff("s", datLetzterGPSEmpfang, Date.UtcNow, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) * 1000 > clngTimeoutGPS Then
            'GPS nach timeout nicht mehr antwortend? 
            oNMEAConverter.CheckTimestamps()     'NMEAConverter-Testaufruf: für LastSignal Check auf Timeout
            strOutput = ""
            blnSuccess = oNMEAConverter.Convert("", blnAIS_Active, oGPSData, oSatData, strOutput)
            If enDatasource = enumGPSDatasource.enGPS Then RaiseEvent DataStatus(False, oGPSData.enGPSDatenstatus)
            oGPSData.oStatus.Value = ""
            If enDatasource = enumGPSDatasource.enGPS Then RaiseEvent NewData(oGPSData)
            RaiseEvent GPSNewData()

        Else
            ' Raw text is echoed through GPSString before decoding, then appended to the converter
            ' buffer.
            If blnNewGPSInput Then
                'neue daten vorhanden:
                RaiseEvent GPSString(strInputGPSPort)
                blnNewGPSInput = False
                strInputGPSConverter &= strInputGPSPort
                strInputGPSPort = ""
            End If

            If strInputGPSConverter.Length > 0 Then
                strOutput = ""
                blnSuccess = oNMEAConverter.Convert(strInputGPSConverter, blnAIS_Active, oGPSData, oSatData, strOutput)
                ' Convert returns the unparsed tail in strOutput; keeping it lets the next read
                ' complete an incomplete sentence.
                strInputGPSConverter = strOutput
                If enDatasource = enumGPSDatasource.enGPS Then
                    If blnSuccess Then
                        RaiseEvent DataStatus(True, oGPSData.enGPSDatenstatus)
                        RaiseEvent NewData(oGPSData)
                    End If
                End If
                ' Raised for every processed input, whatever the source and whether or not a
                ' sentence decoded.
                RaiseEvent GPSNewData()
            End If
        End If

        'AIS-Port auf Inputdaten prüfen + an Converter senden
        If blnNewAISInput Then
            RaiseEvent AISString(strInputAISPort)
            blnNewAISInput = False
            strInputAISConverter &= strInputAISPort
            strInputAISPort = ""
        End If

        If blnAIS_Active Then  'nicht mehr Converten, wenn nicht mehr von Vista aufgezeichnet 
            If strInputAISConverter.Length > 0 Then
                strOutput = ""
                Dim intAnzahlPositionen As Integer = 0
                ' Decoded AIS messages come back as the converter's AIS events handled below,
                ' which refresh datLetzterAISEmpfang and forward the data.
                blnSuccess = oNMEAConverter.Convert(strInputAISConverter, True, intAnzahlPositionen, strOutput)
                strInputAISConverter = strOutput
            End If

            If DateDiff("s", datLetzterAISEmpfang, Date.UtcNow, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) * 1000 > clngTimeoutAIS Then
                RaiseEvent DataStatus_AIS(False, enumAISDatenstatus.enNoData)
            End If

            'nur bei jedem 30. Tick
            intAIS_CheckValidCounter = (intAIS_CheckValidCounter + 1) Mod 30
            ' The counter runs 1..29 and then 0, so CheckTimeOut_AIS fires on every 30th tick
            ' while AIS is active.
            If intAIS_CheckValidCounter = 0 Then RaiseEvent CheckTimeOut_AIS()
        End If
    End Sub
    ''' <summary>
    ''' Advances the dead-reckoning position by the distance covered since the previous tick.
    ''' Example: speed 6, course 0 and 1000 ms give 6/3600 = 0.00167 miles, i.e. 0.00167/60 =
    ''' 0.0000278 degrees north. At latitude 60 an easterly component is divided by cos 60 = 0.5,
    ''' doubling it in longitude degrees. Exceptions are swallowed.
    ''' </summary>
    Private Sub TimerKoppelNav_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerKoppelNav.Tick
        Try
            With oKNData
                '*******************************************
                '*** Koppelnavigation updaten alle xxx ms
                '*******************************************
                Dim blnNewData As Boolean = False  'Ereignis auslösen wenn formatierter Wert neu
                ' Environment.TickCount counts milliseconds, so the difference to the stored tick
                ' is the elapsed time between ticks.
                Dim intTickNow As Integer = Environment.TickCount
                Dim intTimeSpan As Integer
                If intKN_LetzterTick < 0 Then
                    blnNewData = True
                    intTimeSpan = 0
                Else
                    intTimeSpan = intTickNow - intKN_LetzterTick 'in Millisekunden
                End If
                intKN_LetzterTick = intTickNow
                '----------------------------------------
                'Positionsberechnung: 1 Minute / Millisekunden / Sekunden pro Stunde
                Dim neuBG As Double = 1 / 60 * .oVueg.Value * intTimeSpan / 1000 / 3600 * Math.Cos(.oKueg.Value * Math.PI / 180)
                Dim neuLG As Double = 1 / 60 * .oVueg.Value * intTimeSpan / 1000 / 3600 * Math.Sin(.oKueg.Value * Math.PI / 180)
                neuBG = .oBreite.Value + neuBG
                ' A degree of longitude shrinks with the cosine of latitude, so the east-west
                ' distance is divided by it; the division is skipped where the cosine is zero.
                If TeamTools.DoubleGleich(Math.Cos(.oBreite.Value * Math.PI / 180), 0) = False Then
                    neuLG = neuLG / Math.Cos(neuBG * Math.PI / 180)
                End If
                neuLG = .oLaenge.Value + neuLG
                ' A report goes out when the position moved, after an outside change
                ' (blnUpdateKN), on a restarted interval, or when more than 1000 ms have elapsed.
                blnNewData = blnNewData Or (.oLaenge.Value <> neuLG) Or (.oBreite.Value <> neuBG) Or blnUpdateKN Or (intTimeSpan > cintUpdateTime_Default)
                '-- 
                .oBreite.Value = neuBG
                .oLaenge.Value = neuLG
                ' Computed positions are marked as valid fixes stamped with the current UTC time,
                ' so consumers treat them like receiver data.
                .oStatus.Value = "A"
                .oDatumZeit.Value = Date.UtcNow
                .enGPSDatenstatus = enumGPSDatenstatus.enValid_GPS
                If blnNewData Then RaiseEvent NewData(oKNData)
                blnUpdateKN = False
            End With
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Plays one logbook record per qualifying tick. The static flag blocks reentry, which matters
    ''' because Track_Position also calls this handler directly. Example: speed 0.25 gives factor 4,
    ''' so records are read on counts 0, 4, 8 and so on; speed 1 or more reads on every tick. Once
    ''' past the reentry and end checks, Finally advances the counter, also when the speed is 0.
    ''' </summary>
    Private Sub TimerTrack_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerTrack.Tick
        Static Reentrance As Boolean
        If Reentrance Then Exit Sub
        ' -1 means no record is left or no day is loaded, so playback stays paused without
        ' touching the database.
        If intTrack_ID < 0 Then Exit Sub
        Reentrance = True
        Try
            'keine negativen und 0-Speeds
            sngTrack_Speed = Math.Min(sngTrack_Speed, 1)
            If sngTrack_Speed <= 0 Then Exit Sub

            'Records bei Speed <1 nicht bei jedem Tick lesen:
            Dim intFactor As Integer = CInt(1 / sngTrack_Speed)
            If intTrackTimerCount Mod intFactor <> 0 Then Exit Sub

            Dim blnStatusChanged As Boolean = False
            If Read_TrackData(intTrack_ID, blnStatusChanged) Then
                ' TrackStatus reports the record just shown with its zero-based number before the
                ' counter moves on.
                RaiseEvent TrackStatus(intTrack_NoRecords, intTrack_Record, datTrack_TimestampLokal)
                intTrack_Record += 1
                If blnStatusChanged Then RaiseEvent FahrtStatusChange()
                RaiseEvent NewData(oTrackData)
            End If

        Finally
            Reentrance = False
            intTrackTimerCount += 1
            intTrackTimerCount = intTrackTimerCount Mod 100
        End Try
    End Sub

    '******************
    '** PortGPS-Event **
    '******************
    Private Sub oPortGPS_OnStateChange(ByVal sender As clsPort) Handles oPortGPS.OnStateChange
        ' Any port state change discards both pending buffers, so text from before a close or
        ' reopen is not joined to new input.
        strInputGPSPort = ""
        strInputGPSConverter = ""
    End Sub
    Private Sub oPortGPS_OnNewData() Handles oPortGPS.OnNewData
        ' Only appends and flags; decoding waits for the next TimerPortSignal tick. The receipt
        ' time set here is what the GPS timeout measures against.
        Dim strNewData As String = oPortGPS.InputBuffer
        strInputGPSPort &= strNewData
        datLetzterGPSEmpfang = DateTime.UtcNow
        blnNewGPSInput = True
    End Sub
    Private Sub oPortGPS_OnInputBufferOverrun(ByVal sender As clsPort, ByVal intBuffreSize As Integer) Handles oPortGPS.OnInputBufferOverrun
    End Sub
    Private Sub oPortGPS_OnErrorReceived(ByVal sender As clsPort, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles oPortGPS.OnErrorReceived
        Dim strMeldung As String = ""
        Select Case e.EventType()
            Case IO.Ports.SerialError.Frame : strMeldung = "Framing"
            Case IO.Ports.SerialError.Overrun : strMeldung = "Overrun"
            Case IO.Ports.SerialError.RXOver : strMeldung = "RXOver"
            Case IO.Ports.SerialError.RXParity : strMeldung = "RXParity"
            Case IO.Ports.SerialError.TXFull : strMeldung = "TXFull"
        End Select
    End Sub
    Private Sub oPortGPS_OnPortChanged(ByVal sender As clsPort) Handles oPortGPS.OnPortChanged
        RaiseEvent GPSPortChanged()
    End Sub
    Private Sub oPortGPS_OnBaudrateChanged(ByVal sender As clsPort) Handles oPortGPS.OnBaudrateChanged
        RaiseEvent GPSBaudrateChanged()
    End Sub
    '******************
    '** PortAIS-Event **
    '******************
    Private Sub oPortAIS_OnStateChange(ByVal sender As clsPort) Handles oPortAIS.OnStateChange
        ' Discards pending AIS text on any port state change for the same reason as on the GPS
        ' port.
        strInputAISPort = ""
        strInputAISConverter = ""
    End Sub
    Private Sub oPortAIS_OnNewData() Handles oPortAIS.OnNewData
        ' Only appends and flags; the port timer does the decoding on its next tick.
        Dim strNewData As String = oPortAIS.InputBuffer
        strInputAISPort &= strNewData
        datLetzterAISEmpfang = DateTime.UtcNow
        blnNewAISInput = True
    End Sub
    Private Sub oPortAIS_OnInputBufferOverrun(ByVal sender As clsPort, ByVal intBuffreSize As Integer) Handles oPortAIS.OnInputBufferOverrun
    End Sub
    Private Sub oPortAIS_OnErrorReceived(ByVal sender As clsPort, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles oPortAIS.OnErrorReceived
        Dim strMeldung As String = ""
        Select Case e.EventType()
            Case IO.Ports.SerialError.Frame : strMeldung = "Framing"
            Case IO.Ports.SerialError.Overrun : strMeldung = "Overrun"
            Case IO.Ports.SerialError.RXOver : strMeldung = "RXOver"
            Case IO.Ports.SerialError.RXParity : strMeldung = "RXParity"
            Case IO.Ports.SerialError.TXFull : strMeldung = "TXFull"
        End Select
    End Sub
    Private Sub oPortAIS_OnPortChanged(ByVal sender As clsPort) Handles oPortAIS.OnPortChanged
        RaiseEvent AISPortChanged()
    End Sub
    Private Sub oPortAIS_OnBaudrateChanged(ByVal sender As clsPort) Handles oPortAIS.OnBaudrateChanged
        RaiseEvent AISBaudrateChanged()
    End Sub

    Private Sub oNMEAConverter_AIS_DynamicData(ByVal oAISData As VistaCore.cAIS_DynamicData) Handles oNMEAConverter.AIS_DynamicData
        ' Each decoded AIS message refreshes the receipt time even while AIS is inactive, but the
        ' data is forwarded only while AIS is active.
        datLetzterAISEmpfang = DateTime.UtcNow
        If blnAIS_Active = False Then Return
        RaiseEvent DataStatus_AIS(True, enumAISDatenstatus.enValid_AIS)
        RaiseEvent NewData_AISDynamic(oAISData)
    End Sub
    Private Sub oNMEAConverter_AIS_StaticData(ByVal oAISData As VistaCore.cAIS_StaticData) Handles oNMEAConverter.AIS_StaticData
        datLetzterAISEmpfang = DateTime.UtcNow
        If blnAIS_Active = False Then Return
        RaiseEvent DataStatus_AIS(True, enumAISDatenstatus.enValid_AIS)
        RaiseEvent NewData_AISStatic(oAISData)
    End Sub
    Private Sub oNMEAConverter_AISErrorData() Handles oNMEAConverter.AISErrorData
        ' An undecodable AIS message still counts as received, so the timeout does not fire, but
        ' it is reported as invalid data.
        datLetzterAISEmpfang = DateTime.UtcNow
        If blnAIS_Active = False Then Return
        RaiseEvent DataStatus_AIS(True, enumAISDatenstatus.enInvalidData)
    End Sub

    ' *************************************************
    ' *** Private und öffentliche Klassen-Deklarationen ***
    ' *************************************************
    Public Class clsNavData
        ''' <summary>
        ''' Creates every field object up front, so Reset and readers never see Nothing. Reset
        ''' resets each field in place, so references held elsewhere keep pointing at the live
        ''' fields.
        ''' </summary>
        Public Sub New()
            oDatumZeit = New clsNavDataField_Date
            oBreite = New clsNavDataField_Double
            oLaenge = New clsNavDataField_Double
            oStatus = New clsNavDataField_String
            oKueg = New clsNavDataField_Double
            oVueg = New clsNavDataField_Double
            oMagnVar = New clsNavDataField_Double
            oHDOP = New clsNavDataField_Double
            oHoehe = New clsNavDataField_Double
            oTiefe = New clsNavDataField_Double
            oWind_Status = New clsNavDataField_String
            oWind_VUnit = New clsNavDataField_String
            oWind_V_Relativ = New clsNavDataField_Double
            oWind_Dir_Relativ = New clsNavDataField_Double
            oWind_V_Wahrer = New clsNavDataField_Double
            oWind_Dir_Wahrer = New clsNavDataField_Double
            oWasser_Status = New clsNavDataField_String
            oWassser_V = New clsNavDataField_Double
            oWassser_Dir_Magn = New clsNavDataField_Double
            oWassser_Dir_True = New clsNavDataField_Double
        End Sub
        Public Sub Reset()
            oDatumZeit.Reset()
            oBreite.Reset()
            oLaenge.Reset()
            oStatus.Reset()
            oKueg.Reset()
            oVueg.Reset()
            oMagnVar.Reset()
            oHDOP.Reset()
            oHoehe.Reset()
            oWind_Status.Reset()
            oWind_VUnit.Reset()
            oWind_V_Relativ.Reset()
            oWind_Dir_Relativ.Reset()
            oWind_V_Wahrer.Reset()
            oWind_Dir_Wahrer.Reset()
            oTiefe.Reset()
            oWasser_Status.Reset()
            oWassser_V.Reset()
            oWassser_Dir_Magn.Reset()
            oWassser_Dir_True.Reset()
        End Sub

        'Positionsformat
        Public oDatumZeit As clsNavDataField_Date
        Public oBreite As clsNavDataField_Double
        Public oLaenge As clsNavDataField_Double

        'Datenstatus: Start A= Valid; V= Navigation receiver warning
        Public oStatus As clsNavDataField_String

        'Coursevektor, Magnetische Abweichung
        Public oKueg As clsNavDataField_Double
        Public oVueg As clsNavDataField_Double   'Speedvektor
        Public oMagnVar As clsNavDataField_Double

        'erweiterte Daten
        Public oHDOP As clsNavDataField_Double
        Public oHoehe As clsNavDataField_Double
        Public oTiefe As clsNavDataField_Double
        'Wind
        Public oWind_Status As clsNavDataField_String
        Public oWind_VUnit As clsNavDataField_String
        Public oWind_V_Relativ As clsNavDataField_Double
        Public oWind_Dir_Relativ As clsNavDataField_Double
        Public oWind_V_Wahrer As clsNavDataField_Double 'NMEAString_ZWR
        Public oWind_Dir_Wahrer As clsNavDataField_Double 'NMEAString_ZWR
        'Wasserversatz
        Public oWasser_Status As clsNavDataField_String
        Public oWassser_V As clsNavDataField_Double
        Public oWassser_Dir_Magn As clsNavDataField_Double
        Public oWassser_Dir_True As clsNavDataField_Double


        ' Datenstatus GPS
        Public enGPSDatenstatus As enumGPSDatenstatus

        ''' <summary>
        ''' Derives the NMEA mode indicator: "A" for a GPS fix, "D" for differential, "S" otherwise,
        ''' and "S" whenever oStatus is not "A", whatever the fix type. Example: enValid_DGPS with
        ''' oStatus "V" gives "S".
        ''' </summary>
        Public ReadOnly Property ModeIndicator As String
            Get
                Dim ReaktionGPSDatenFormat As String = ""
                If enGPSDatenstatus = enumGPSDatenstatus.enValid_GPS Then
                    ReaktionGPSDatenFormat = "A"
                ElseIf enGPSDatenstatus = enumGPSDatenstatus.enValid_DGPS Then
                    ReaktionGPSDatenFormat = "D"
                Else
                    ReaktionGPSDatenFormat = "S"
                End If

                If oStatus.Value <> "A" Then ReaktionGPSDatenFormat = "S"
                Return ReaktionGPSDatenFormat
            End Get
        End Property

    End Class

End Class
