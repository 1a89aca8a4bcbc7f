' Computes course-keeping data from each GPS fix and passes it to several display controls and out
' through the GPS port. Update chooses what to steer to: a man-overboard waypoint, a route, a
' single waypoint or a bearing. It computes bearing, distance, VMG, desired track, cross-track
' offset, steering value and ETAs, stores them in udtPlandaten, and sends each value to two
' controls through paired setter helpers. A one-second timer reads the same udtPlandaten and sends
' the configured sentences through oGPS, so it always sends whatever the last Update left there. A
' second timer refreshes the clock display while the data source is GPS.
Imports System.Math
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.Logbuch
Imports TeamKernel.TeamTools
Imports elvelix.vistanaut.ChartImport

Public Class clsKurspilot
	Private ucKPUnten As ucKurspilot
	Private ucKPNavData As ucKurspilot_NavData
	Private ucKPAnsteurung As ucKurspilot_Ansteuerung
	Private ucKPObjekt As ucKurspilot_Objekt
	Private UcAutobahnViewControl As ucAutobahnView
	Private WithEvents oGPS As clsGPS
	Private oEngine As cEngine
	Private oLog As clsLogBuch

	''' <summary>
	''' Shared, so the autopilot flag is the same for every instance; the send timer clears it when
	''' the configuration switches the autopilot off.
	''' </summary>
	Private Shared blnAutopilot_Aktiv As Boolean = False
	''' <summary>
	''' When true, each new target waypoint is also sent to the GPS device.
	''' </summary>
	Private blnSend2GPS_WPAktiv As Boolean

	Public Delegate Sub ChangeVisibleWegpunktEventHandler()
	Public Delegate Sub ChangeVisibleRouteEventHandler()
	Public Delegate Sub ChangeVisibleSollDatenEventHandler()

	Public Enum enumTypPlanung As Byte
		enNone = 0
		enPeilung = 1
		enWegpunkt = 2
		enRoute = 3
	End Enum

	''' <summary>
	''' Result of the last Update. The send timer reads it later, so every field must stay
	''' consistent between calls.
	''' </summary>
	Private Structure structKursPlandaten
		Dim blnValid_Daten As Boolean
		Dim dblBg_WP As Double
		Dim dblLg_WP As Double
		''' <summary>
		''' Update resets this to -1 first; -1 means there is no waypoint target, and the timer then
		''' skips every waypoint-related sentence.
		''' </summary>
		Dim intWPNr As Integer
		Dim blnWPErreicht As Boolean
		Dim blnWPImKreis As Boolean
		Dim dblBRG As Double
		Dim dblDistanz As Double
		Dim dblDTK As Double
		Dim dblAblage As Double
		Dim dblVMG As Double
		Dim dblSKK As Double
		Dim blnValidETA_WP As Boolean
		Dim tsDauer_WP As System.TimeSpan
		Dim datETA_WP As System.DateTime
		Dim blnValidETA_Route As Boolean
		Dim tsDauer_Route As System.TimeSpan
		Dim datETA_Route As System.DateTime
		Dim dblDistanz_Route As Double
	End Structure

	''' <summary>
	''' Chosen again on each Update with valid data; it is left unchanged when the data is invalid.
	''' </summary>
	Private enTypPlanung As enumTypPlanung = enumTypPlanung.enNone
	Private udtPlandaten As New structKursPlandaten

	''' <summary>
	''' The controls and engine objects are kept as given, and every setter helper below writes to
	''' exactly two of these controls.
	''' </summary>
	Public Sub New(ByVal ucKPUntenInit As ucKurspilot, ByVal ucKPNavDataInit As ucKurspilot_NavData, ByVal ucKPAnsteurungInit As ucKurspilot_Ansteuerung _
		, ByVal ucKPObjektInit As ucKurspilot_Objekt, ByVal UcAutobahnViewControlInit As ucAutobahnView _
		, ByVal oGPSInit As clsGPS, ByVal oEngineInit As cEngine, ByVal oLogInit As clsLogBuch)

		'  Initialisierung der Objekte
		ucKPUnten = ucKPUntenInit
		ucKPNavData = ucKPNavDataInit
		ucKPAnsteurung = ucKPAnsteurungInit
		ucKPObjekt = ucKPObjektInit
		UcAutobahnViewControl = UcAutobahnViewControlInit
		oGPS = oGPSInit
		oEngine = oEngineInit
		oLog = oLogInit

		'  Timer zur Initialisierung starten
		timerUpdate.Interval = 1000
		' The clock timer runs only while positions come from the GPS; oGPS_DatasourceChange keeps
		' it in step later.
		timerUpdate.Enabled = (oGPS.NavDatasource = clsGPS.enumGPSDatasource.enGPS)
		timerSendGPS.Interval = 1000
		' The send timer always runs; timerSendGPS_Tick itself decides whether anything is sent.
		timerSendGPS.Enabled = True

		'  Status initialisieren
		GPS_Status(clsGPS.enumGPSDatasource.enOffline) = frmMain.enumGPSStatus.enKeinSignal

	End Sub

	Public Shared Property AutopilotAktiv() As Boolean
		Get
			Return blnAutopilot_Aktiv
		End Get
		Set(ByVal value As Boolean)
			blnAutopilot_Aktiv = value
		End Set
	End Property

	''' <summary>
	''' Switching this on sends the current route target immediately instead of waiting for the next
	''' waypoint change.
	''' </summary>
	Public Property Send2GPS_WPAktiv() As Boolean
		Get
			Return blnSend2GPS_WPAktiv
		End Get
		Set(ByVal value As Boolean)
			blnSend2GPS_WPAktiv = value
			If blnSend2GPS_WPAktiv Then
				With oEngine.Route
					' The index must lie in 0..AnzahlWegpunkte-1 before Wegpunkt is read with it.
					If .Aktiv AndAlso .AnsteuernWegpunkt < .AnzahlWegpunkte And .AnsteuernWegpunkt >= 0 Then
						oGPS.Send_Wegpunkt(.Wegpunkt(.AnsteuernWegpunkt).Position.y, .Wegpunkt(.AnsteuernWegpunkt).Position.x, .AnsteuernWegpunkt)
					End If
				End With
			End If
		End Set
	End Property

	Public ReadOnly Property TypPlanung() As enumTypPlanung
		Get
			TypPlanung = enTypPlanung
		End Get
	End Property

	''' <summary>
	''' Called with blnValidDaten = False when there is no usable fix; only the clock, the cleared
	''' fields, the Autobahn view and the planning position are then updated.
	''' </summary>
	Public Sub Update(ByVal blnValidDaten As Boolean)
		Dim datZeit As DateTime
		Dim blnValid_ETA_Routendaten As Boolean
		Dim blnValid_Soll As Boolean
		Dim blnValid_Wegpunkt As Boolean
		Dim oGeoPosPlandaten As cGeoPos
		Dim strName As String
		Dim intNr As Integer

		udtPlandaten.blnValid_Daten = blnValidDaten
		' Reset before anything else, so an invalid or targetless cycle never leaves an old
		' waypoint number for the send timer.
		udtPlandaten.intWPNr = -1
		If blnValidDaten Then
			'  Daten aktualisieren
			datZeit = UTCToDatesetting(oGPS.NavDaten.oDatumZeit.Value, Config.clsDaten.ZeitzoneKennung)
			setDatumUhrzeit(datZeit)
			setGPSDaten(New cGeoPos(oGPS.NavDaten.oLaenge.Value, oGPS.NavDaten.oBreite.Value), oGPS.NavDaten.oVueg.Value, oGPS.NavDaten.oKueg.Value)

			' Priority order: an active MOB waypoint beats a route, a route with a valid target
			' index beats a plain waypoint, and a waypoint beats a bearing. A route whose index is
			' out of range gives enNone rather than falling through to the waypoint.
			If ((oEngine.Wegpunkt.Aktiv) And (oEngine.Wegpunkt.MOB = True)) Then
				enTypPlanung = enumTypPlanung.enWegpunkt
			Else
				If oEngine.Route.Aktiv Then
					If oEngine.Route.AnsteuernWegpunkt >= 0 And oEngine.Route.AnsteuernWegpunkt < oEngine.Route.AnzahlWegpunkte Then
						enTypPlanung = enumTypPlanung.enRoute
					Else : enTypPlanung = enumTypPlanung.enNone
					End If
				Else
					If (oEngine.Wegpunkt.Aktiv) Then
						enTypPlanung = enumTypPlanung.enWegpunkt
					Else
						If oEngine.Peilung.Aktiv Then
							enTypPlanung = enumTypPlanung.enPeilung
						Else : enTypPlanung = enumTypPlanung.enNone
						End If
					End If
				End If
			End If
			' These flags decide, further down, which display groups are filled and shown.
			blnValid_ETA_Routendaten = False
			blnValid_Wegpunkt = False
			blnValid_Soll = False
			udtPlandaten.blnWPErreicht = False
			udtPlandaten.blnWPImKreis = False

			oGeoPosPlandaten = Nothing

			Select Case enTypPlanung
				Case enumTypPlanung.enRoute
					With oEngine.Route
						' The position is read before CheckPoint may advance the index, so this
						' cycle's distance and bearing still refer to the waypoint being checked.
						oGeoPosPlandaten = .Wegpunkt(.AnsteuernWegpunkt).Position
						udtPlandaten.intWPNr = .Wegpunkt(.AnsteuernWegpunkt).WPNummer

						blnValid_Wegpunkt = True
						blnValid_ETA_Routendaten = True
						'  WP Nummer im Umkreis abholen
						udtPlandaten.blnWPImKreis = .CheckPoint_Umkreis(oEngine.NavDaten.Position)
						If .CheckPoint(oEngine.NavDaten.Position, False) Then

							udtPlandaten.blnWPErreicht = True

							strName = .Wegpunkt(.AnsteuernWegpunkt).Name

							' Unnamed waypoints are logged by their number instead.
							If strName = "" Then
								strName = .Wegpunkt(.AnsteuernWegpunkt).WPNummer.ToString
							End If
							oLog.NautikEintrag(My.Resources.WP_Passiert.Replace("%1", strName))
							If .AnsteuernWegpunkt < .AnzahlWegpunkte Then
								' The route's index setter also takes the current position.
								.AnsteuernWegpunkt(oEngine.NavDaten.Position) = .AnsteuernWegpunkt + 1
								If blnSend2GPS_WPAktiv Then
									oGPS.Send_Wegpunkt(.Wegpunkt(.AnsteuernWegpunkt).Position.y, .Wegpunkt(.AnsteuernWegpunkt).Position.x, .AnsteuernWegpunkt)
								End If
							End If
							Beep()
						End If
					End With
				' A single waypoint has no separate passing test: being inside the configured
				' reach distance counts as reached.
				Case enumTypPlanung.enWegpunkt
					oGeoPosPlandaten = oEngine.Wegpunkt.Position
					udtPlandaten.intWPNr = oEngine.Wegpunkt.WPNummer

					blnValid_Wegpunkt = True
					'  WP Nummer im Umkreis abholen
					udtPlandaten.blnWPImKreis = oEngine.Wegpunkt.CheckPoint(oEngine.NavDaten.Position, Config.clsDaten.WPErreichtDistanz_sm)

					' Every Update that finds the position inside the circle writes a log entry
					' and beeps.
					If udtPlandaten.blnWPImKreis Then
						udtPlandaten.blnWPErreicht = True

						strName = oEngine.Wegpunkt.Name
						If strName = "" Then
							strName = oEngine.Wegpunkt.WPNummer.ToString
						End If
						oLog.NautikEintrag(My.Resources.WP_Passiert.Replace("%1", strName))
						Beep()
					End If
			End Select
			' Only route and waypoint targets have a position; a bearing target is handled by the
			' ElseIf branch below.
			If oGeoPosPlandaten IsNot Nothing Then
				udtPlandaten.dblBg_WP = oGeoPosPlandaten.y
				udtPlandaten.dblLg_WP = oGeoPosPlandaten.x


				' Distance in nautical miles and bearing (Rwk) from the engine's own position to
				' the target.
				udtPlandaten.dblDistanz = oEngine.NavDaten.Position.Distanz_Sm(oGeoPosPlandaten)
				udtPlandaten.dblBRG = oEngine.NavDaten.Position.Rwk(oGeoPosPlandaten)

				' Berechung der projizierten Geschwindigkeit
				udtPlandaten.dblVMG = Cos((udtPlandaten.dblBRG - oGPS.NavDaten.oKueg.Value) / 180 * PI) * oGPS.NavDaten.oVueg.Value

				' Desired track on a route is the course of the leg leading to the current
				' waypoint. Example: with target index 2, RWK(1) is used. On the first waypoint,
				' or on a one-point route, the direct bearing is used instead.
				If enTypPlanung = enumTypPlanung.enRoute Then
					With oEngine.Route
						If .AnzahlWegpunkte > 1 And Not .AnsteuernWegpunkt = 0 Then
							udtPlandaten.dblDTK = .RWK(.AnsteuernWegpunkt - 1)
						Else
							udtPlandaten.dblDTK = udtPlandaten.dblBRG
						End If
					End With
				Else
					udtPlandaten.dblDTK = udtPlandaten.dblBRG
				End If
				' Cross-track offset in nautical miles. Example: DTK 90°, BRG 80°, distance 2 sm
				' gives sin(10°)·2 ≈ 0.35 sm. It is zero whenever DTK equals BRG.
				udtPlandaten.dblAblage = Sin((udtPlandaten.dblDTK - udtPlandaten.dblBRG) * PI / 180) * udtPlandaten.dblDistanz
				' VMG above is cos(BRG − COG)·SOG; for example BRG 90°, COG 60°, SOG 6 kn gives
				' about 5.2 kn.
				udtPlandaten.dblSKK = GetSKK(udtPlandaten.dblDTK, oGPS.NavDaten.oKueg.Value, udtPlandaten.dblBRG)
				blnValid_Soll = True

				' On success GetTime_ETA returns the ETA in GPS (UTC) time, so it is converted to
				' the configured time zone here, just as the clock is at the start of Update.
				udtPlandaten.blnValidETA_WP = GetTime_ETA(udtPlandaten.dblVMG, udtPlandaten.dblDistanz, udtPlandaten.tsDauer_WP, udtPlandaten.datETA_WP)

				If udtPlandaten.blnValidETA_WP Then
					udtPlandaten.datETA_WP = TeamKernel.TeamTools.UTCToDatesetting(udtPlandaten.datETA_WP, Config.clsDaten.ZeitzoneKennung)
				End If

				If blnValid_ETA_Routendaten Then

					' Route distance is the distance to the current target plus the remaining
					' route distance counted from that target's index.
					udtPlandaten.dblDistanz_Route = udtPlandaten.dblDistanz + oEngine.Route.DistanzToEnde(oEngine.Route.AnsteuernWegpunkt)
					udtPlandaten.blnValidETA_Route = GetTime_ETA(udtPlandaten.dblVMG, udtPlandaten.dblDistanz_Route, udtPlandaten.tsDauer_Route, udtPlandaten.datETA_Route)
					If udtPlandaten.blnValidETA_Route Then
						udtPlandaten.datETA_Route = TeamKernel.TeamTools.UTCToDatesetting(udtPlandaten.datETA_Route, Config.clsDaten.ZeitzoneKennung)
					End If
				End If
			ElseIf enTypPlanung = enumTypPlanung.enPeilung Then
				' A bearing has no target point, so distance is set to 0 and DTK equals BRG. This
				' makes the offset always 0, and no ETA is computed.
				blnValid_Soll = True
				udtPlandaten.dblBg_WP = 0
				udtPlandaten.dblLg_WP = 0

				udtPlandaten.dblDistanz = 0
				udtPlandaten.dblBRG = oEngine.Peilung.RWK
				udtPlandaten.dblDTK = udtPlandaten.dblBRG

				' Berechung der projizierten Geschwindigkeit
				udtPlandaten.dblVMG = Cos((udtPlandaten.dblBRG - oGPS.NavDaten.oKueg.Value) / 180 * PI) * oGPS.NavDaten.oVueg.Value

				udtPlandaten.dblAblage = Sin((udtPlandaten.dblDTK - udtPlandaten.dblBRG) * PI / 180) * udtPlandaten.dblDistanz
				udtPlandaten.dblSKK = GetSKK(udtPlandaten.dblDTK, oGPS.NavDaten.oKueg.Value, udtPlandaten.dblBRG)
			End If

			If blnValid_Soll Then
				setSoll(udtPlandaten.dblBRG, udtPlandaten.dblDTK, udtPlandaten.dblVMG)
				' The offset is computed in nautical miles and shown in metres.
				SetAblage(udtPlandaten.dblAblage * TeamKernel.TeamConst.cintMeter_Per_sm)
				setSKK(udtPlandaten.dblSKK)
				' Sends at once so the reached flag goes out now; the next Update resets it to
				' False, which could come before the next timer tick.
				If udtPlandaten.blnWPErreicht Then
					timerSendGPS_Tick(Nothing, Nothing)
				End If
				VisibleSolldaten = True
			Else
				setSoll()
				SetAblage()
				setSKK()
				VisibleSolldaten = False
			End If


			' Route figures are shown only for a route target. Without a valid ETA, the overload
			' without time and ETA is used.
			If blnValid_ETA_Routendaten Then
				If udtPlandaten.blnValidETA_Route Then
					setRoutenDaten(oEngine.Route.AnzahlWegpunkte, udtPlandaten.dblDistanz_Route, udtPlandaten.tsDauer_Route, udtPlandaten.datETA_Route)
				Else
					setRoutenDaten(oEngine.Route.AnzahlWegpunkte, udtPlandaten.dblDistanz_Route)
				End If

				VisibleRoute = True
			Else
				VisibleRoute = False
			End If
			If blnValid_Wegpunkt Then
				intNr = 0
				' The waypoint number shown is 0 for a single waypoint, or the 1-based route
				' index. After a pass, this is already the next waypoint.
				If enTypPlanung = enumTypPlanung.enRoute Then intNr = oEngine.Route.AnsteuernWegpunkt + 1

				If udtPlandaten.blnValidETA_WP Then
					setWegpunktDaten(intNr, udtPlandaten.dblDistanz, udtPlandaten.tsDauer_WP, udtPlandaten.datETA_WP)
				Else
					setWegpunktDaten(intNr, udtPlandaten.dblDistanz)
				End If

				VisibleWegpunkt = True
				VisibleSolldaten = True
			Else
				VisibleWegpunkt = False
			End If
		Else
			' Without a fix, the clock shows the computer's UTC time converted to the configured
			' zone, and all planning groups are hidden.
			udtPlandaten.blnWPErreicht = False
			datZeit = UTCToDatesetting(Date.UtcNow, Config.clsDaten.ZeitzoneKennung)
			setDatumUhrzeit(datZeit)
			setGPSDaten()
			VisibleSolldaten = False
			VisibleWegpunkt = False
			VisibleRoute = False
		End If
		' Autobahnview updaten
		If VisibleRoute Then
			' The steering value is passed to the Autobahn view only while route data is shown;
			' otherwise the view gets the overload without arguments.
			updateAutobahnview(udtPlandaten.dblSKK)
		Else
			updateAutobahnview()
		End If
		' The planning reference point is refreshed on every call, whether or not the fix is
		' valid.
		SetPlanort(oEngine.geoRefpunkt)
	End Sub

	Private Sub updateAutobahnview(ByVal dblSKK As Double)
		UcAutobahnViewControl.NewData(oEngine.Schiff.Position, oEngine.Route, oGPS.NavDaten.oKueg.Value, dblSKK)
	End Sub

	Private Sub updateAutobahnview()
		UcAutobahnViewControl.NewData()
	End Sub

	''' <summary>
	''' Default indexed property; it forwards the status for one data source to both controls that
	''' show GPS status.
	''' </summary>
	Default Public WriteOnly Property GPS_Status(ByVal gpsSource As clsGPS.enumGPSDatasource) As frmMain.enumGPSStatus
		Set(ByVal Value As frmMain.enumGPSStatus)
			ucKPUnten.GPS_Status(gpsSource) = Value
			ucKPNavData.GPS_Status(gpsSource) = Value
		End Set
	End Property


	Public Sub setDatumUhrzeit(ByVal datDatum As DateTime)
		ucKPUnten.setDatumUhrzeit(datDatum)
		ucKPNavData.setDatumUhrzeit(datDatum)

	End Sub
	Public Sub setDatumUhrzeit()
		ucKPUnten.setDatumUhrzeit()
		ucKPNavData.setDatumUhrzeit()

	End Sub
	Private Sub SetPlanort(ByVal oGeoPos As cGeoPos)

		ucKPNavData.SetPlanort(oGeoPos)

	End Sub
	Public Sub setGPSDaten(ByVal oPos As cGeoPos, ByVal dblVueg As Double, ByVal dblKueg As Double)
		ucKPUnten.setGPSDaten(oPos, dblVueg, dblKueg)
		ucKPNavData.setGPSDaten(oPos, dblVueg, dblKueg)
	End Sub
	Public Sub setGPSDaten()
		ucKPUnten.setGPSDaten()
		ucKPNavData.setGPSDaten()
	End Sub
	Private Sub SetAblage()
		ucKPUnten.SetAblage()
		ucKPAnsteurung.SetAblage()
	End Sub

	''' <summary>
	''' Starts as True, so the first Update that hides the group raises ChangeVisibleSollDaten.
	''' </summary>
	Private blnVisibleSolldaten As Boolean = True
	Private Property VisibleSolldaten() As Boolean
		Get
			Return blnVisibleSolldaten
		End Get
		Set(ByVal Value As Boolean)
			Dim blnFireChangeEvent As Boolean

			' Compared before the field is written, so the event fires only on an actual change,
			' while the controls are set every time.
			blnFireChangeEvent = (VisibleSolldaten <> Value)

			blnVisibleSolldaten = Value
			ucKPUnten.VisibleSolldaten = Value
			ucKPAnsteurung.VisibleSolldaten = Value

			If blnFireChangeEvent Then
				RaiseEvent ChangeVisibleSollDaten()
			End If
		End Set
	End Property
	Private Sub setSoll(ByVal dblBRG As Double, ByVal dblDTK As Double, ByVal dblVMG As Double)
		ucKPUnten.setSoll(dblBRG, dblDTK, dblVMG)
		ucKPAnsteurung.setSoll(dblBRG, dblDTK, dblVMG)
	End Sub
	Private Sub setSoll()
		Me.ucKPUnten.setSoll()
		Me.ucKPAnsteurung.setSoll()
	End Sub
	Private Sub setSKK(ByVal dblSKK As Double)
		ucKPUnten.setSKK(dblSKK)
		ucKPAnsteurung.setSKK(dblSKK)
	End Sub
	Private Sub setSKK()
		Me.ucKPUnten.setSKK()
		Me.ucKPAnsteurung.setSKK()
	End Sub

	Private Sub SetAblage(ByVal dblValue As Double)
		Me.ucKPUnten.SetAblage(dblValue)
		Me.ucKPAnsteurung.SetAblage(dblValue)
	End Sub

	Public Event ChangeVisibleWegpunkt As ChangeVisibleWegpunktEventHandler
	Public Event ChangeVisibleRoute As ChangeVisibleRouteEventHandler

	Public Event ChangeVisibleSollDaten As ChangeVisibleSollDatenEventHandler


	''' <summary>
	''' Like VisibleSolldaten: the event fires only on a transition, and it starts as True.
	''' </summary>
	Private blnVisibleRoute As Boolean = True
	Private Property VisibleRoute() As Boolean
		Get
			Return blnVisibleRoute
		End Get
		Set(ByVal Value As Boolean)
			Dim blnFireChangeEvent As Boolean
			blnFireChangeEvent = (blnVisibleRoute <> Value)
			blnVisibleRoute = Value
			ucKPUnten.VisibleRoute = Value
			ucKPObjekt.VisibleRoute = Value
			If blnFireChangeEvent Then
				RaiseEvent ChangeVisibleRoute()
			End If
		End Set
	End Property

	Private blnVisibleWegpunkt As Boolean = True
	Private Property VisibleWegpunkt() As Boolean
		Get
			Return blnVisibleWegpunkt
		End Get
		Set(ByVal Value As Boolean)
			Dim blnFireChangeEvent As Boolean

			blnFireChangeEvent = (blnVisibleWegpunkt <> Value)

			blnVisibleWegpunkt = Value
			ucKPUnten.VisibleWegpunkt = Value
			ucKPObjekt.VisibleWegpunkt = Value

			If blnFireChangeEvent Then
				RaiseEvent ChangeVisibleWegpunkt()
			End If
		End Set
	End Property
	''' <summary>
	''' The distance is passed as Single, so the Double values from Update are narrowed here; the
	''' overloads without time or ETA are used when no ETA is available.
	''' </summary>
	Private Sub setWegpunktDaten(ByVal intNr As Integer, ByVal sngDistanz As Single, ByVal tsZeit As TimeSpan, ByVal datETA As DateTime)
		ucKPUnten.setWegpunktDaten(intNr, sngDistanz, tsZeit, datETA)
		ucKPObjekt.setWegpunktDaten(intNr, sngDistanz, tsZeit, datETA)
	End Sub
	Private Sub setWegpunktDaten(ByVal intNr As Integer, ByVal sngDistanz As Single)
		ucKPUnten.setWegpunktDaten(intNr, sngDistanz)
		ucKPObjekt.setWegpunktDaten(intNr, sngDistanz)
	End Sub
	Private Sub setWegpunktDaten()
		Me.ucKPUnten.setWegpunktDaten()
		Me.ucKPObjekt.setWegpunktDaten()
	End Sub

	Private Sub setRoutenDaten(ByVal intAnz As Integer, ByVal sngDistanz As Single, ByVal tsZeit As TimeSpan, ByVal datETA As DateTime)
		ucKPUnten.setRoutenDaten(intAnz, sngDistanz, tsZeit, datETA)
		ucKPObjekt.setRoutenDaten(intAnz, sngDistanz, tsZeit, datETA)
	End Sub
	Private Sub setRoutenDaten(ByVal intAnz As Integer, ByVal sngDistanz As Single)
		ucKPUnten.setRoutenDaten(intAnz, sngDistanz)
		ucKPObjekt.setRoutenDaten(intAnz, sngDistanz)
	End Sub
	Private Sub setRoutenDaten()
		Me.ucKPUnten.setRoutenDaten()
		Me.ucKPObjekt.setRoutenDaten()
	End Sub

	''' <summary>
	''' Returns True and fills tsTime and datETA only when SOG and VMG are both clearly positive.
	''' Otherwise it returns False and leaves both ByRef arguments unchanged.
	''' </summary>
	Private Function GetTime_ETA(ByVal dblVmg As Double, ByVal dblDistanz As Double, ByRef tsTime As TimeSpan, ByRef datETA As DateTime) As Boolean
		Dim dblZeiteinheiten As Double
		Dim datNow As DateTime

		' An exception is caught and the function returns its default, False.
		Try
			'  Attribute testen
			If (Not DoubleGleich(oGPS.NavDaten.oVueg.Value, 0)) And (Not DoubleGleich(dblVmg, 0)) And (oGPS.NavDaten.oVueg.Value > 0) And (dblVmg > 0) Then
				'  Daten sind verfügbar, Rechnung durchführen
				' Vueg ist projiziert. Keine weitere Berechnung notwendig
				dblZeiteinheiten = dblDistanz / oGPS.NavDaten.oVueg.Value * 60
				' The travel time uses SOG, not dblVmg; dblVmg only decides whether an ETA is
				' given. Example: 3 sm at 6 kn gives 30 minutes.
				datNow = oGPS.NavDaten.oDatumZeit.Value
				datETA = datNow.AddMinutes(dblZeiteinheiten)
				' tsTime is derived from the same two timestamps, so it always matches the minutes
				' added.
				tsTime = datETA - datNow
				Return True
			Else
				Return False
			End If
		Catch ex As Exception
		End Try
	End Function

	''' <summary>
	''' Shared, so it can be used without an instance. Results lie in −180..180 degrees.
	''' </summary>
	Public Shared Function GetSKK(ByVal dblDTK As Double, ByVal dblKueg As Double, ByVal dblBRG As Double) As Double
		Dim dblDif As Double

		Try
			' Example: BRG 80, DTK 90, COG 70 gives 160 − 90 − 70 = 0. For BRG 10, DTK 350, COG 20
			' the sum is −350, which the steps below turn into +10.
			dblDif = 2 * dblBRG - dblDTK - dblKueg
			' VB Mod keeps the sign of the dividend; for example −400 Mod 360 is −40. This reduces
			' large values before the ±180 wrap.
			If dblDif > 360 Then dblDif = dblDif Mod 360
			If dblDif < -360 Then dblDif = dblDif Mod 360

			If dblDif > 180 Then
				Return dblDif - 360
			Else
				If dblDif < -180 Then
					Return dblDif + 360
				Else
					Return dblDif
				End If
			End If
		Catch ex As Exception
		End Try
	End Function

	''' <summary>
	''' Timer zur Aktualisierung der Uhrzeit
	''' </summary>
	Private WithEvents timerUpdate As New System.Windows.Forms.Timer
	''' <summary>
	''' Drives the sentence output once per second; Update also calls its handler directly when a
	''' waypoint is reached.
	''' </summary>
	Private WithEvents timerSendGPS As New System.Windows.Forms.Timer

	''' <summary>
	''' Keeps the clock timer tied to the data source, as the constructor does at start-up.
	''' </summary>
	Private Sub oGPS_DatasourceChange(ByVal enStatus As clsGPS.enumGPSDatasource) Handles oGPS.DatasourceChange
		timerUpdate.Enabled = (enStatus = clsGPS.enumGPSDatasource.enGPS)
	End Sub
	''' <summary>
	''' While the GPS is the source, this shows the computer's local time each second; Update
	''' overwrites it with the GPS time.
	''' </summary>
	Private Sub timerUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerUpdate.Tick
		setDatumUhrzeit(Now)
	End Sub

	''' <summary>
	''' Reads only udtPlandaten and configuration, so it can run between Updates or be called from
	''' Update.
	''' </summary>
	Private Sub timerSendGPS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerSendGPS.Tick
		Dim blnSendData As Boolean
		' Nothing is sent without a GPS object or an open port.
		If oGPS Is Nothing Then Exit Sub
		If Not oGPS.PortGPS.IsOpen Then Exit Sub
		'  Autopilot ausschalten   wenn deaktiviert worden ist
		If blnAutopilot_Aktiv AndAlso Config.clsDaten.GPS_Autopilot = False Then blnAutopilot_Aktiv = False
		'  ******************************************
		'  **** Autopilot Sentence senden *over*  ***
		If blnAutopilot_Aktiv Then
			' The autopilot sentences are sent whenever the autopilot is active and a target
			' exists. They do not depend on GPSSenden_Immer or blnValid_Daten.
			If Config.clsDaten.GPS_Autopilot_APA And (udtPlandaten.intWPNr >= 0) Then
				oGPS.Send_APA(udtPlandaten.dblAblage, udtPlandaten.dblDTK, udtPlandaten.blnWPImKreis, udtPlandaten.blnWPErreicht, udtPlandaten.intWPNr)
			End If
			If Config.clsDaten.GPS_Autopilot_APB And (udtPlandaten.intWPNr >= 0) Then
				oGPS.Send_APB(udtPlandaten.dblAblage, udtPlandaten.dblDTK, udtPlandaten.dblBRG, udtPlandaten.dblSKK, udtPlandaten.blnWPImKreis, udtPlandaten.blnWPErreicht, udtPlandaten.intWPNr)
			End If
		End If

		' Senden             
		blnSendData = False
		' The other sentences go out either always or only while the autopilot is active,
		' according to configuration.
		If Config.clsDaten.GPSSenden_Immer Then
			'  immer senden
			blnSendData = True
		Else
			blnSendData = blnAutopilot_Aktiv
		End If

		'  Wenn keine Daten verfügbar sind, abbrechen
		blnSendData = blnSendData And udtPlandaten.blnValid_Daten
		' An invalid last Update stops all further output, even with GPSSenden_Immer set.
		If Not blnSendData Then Exit Sub

		'  Senden durchführen (laut Konfiguration)
		If Config.clsDaten.GPSSenden_XTE And (udtPlandaten.intWPNr >= 0) Then
			' XTE, BWC and RMB need a waypoint target; RMC and MWV below are sent without one.
			oGPS.Send_XTE(udtPlandaten.dblAblage)
		End If
		If Config.clsDaten.GPSSenden_BWC And (udtPlandaten.intWPNr >= 0) Then
			oGPS.Send_BWC(udtPlandaten.dblBg_WP, udtPlandaten.dblLg_WP, udtPlandaten.dblBRG, udtPlandaten.dblDistanz, udtPlandaten.intWPNr)
		End If
		If Config.clsDaten.GPSSenden_RMB And (udtPlandaten.intWPNr >= 0) Then
			oGPS.Send_RMB(udtPlandaten.dblAblage, udtPlandaten.dblBg_WP, udtPlandaten.dblLg_WP, udtPlandaten.dblBRG, udtPlandaten.dblDistanz, udtPlandaten.dblVMG, udtPlandaten.intWPNr, udtPlandaten.blnWPErreicht)
		End If
		If Config.clsDaten.GPSSenden_RMC Then
			oGPS.Send_RMC()
		End If
		If Config.clsDaten.GPSSenden_MWV Then
			oGPS.Send_MWV()
		End If
	End Sub

End Class
