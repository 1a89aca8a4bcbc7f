Imports elvelix.vistanaut.VistaCore
Imports BelneNix
Imports System.Drawing
Imports System.Data.OleDb
Imports TeamKernel
Imports System.Windows.Forms

Namespace vistanaut.ChartEngine
	Public Class cEngine
		'Public Variables
		Public Shared cblnLeuchttuerme As Boolean = False

		''' <summary>
		''' Also used as the modulus of the frame counter in timUpdate_Tick.
		''' </summary>
		Private Const cintTimerUpdate_Interval As Integer = 10		' Intervall des Titatik-Timers
		''' <summary>
		''' Tiles per side of the texture field; loadKarte chooses among these by tile size.
		''' </summary>
		Private Const cintKacheln_256Pix As Integer = 7				' Nummer der anzuzeigenden Karten bei 256 Pixel-Kacheln
		Private Const cintKacheln_512Pix As Integer = 7				' Nummer der anzuzeigenden Karten bei 512 Pixel-Kacheln
		Private Const cintKacheln_1024Pix As Integer = 3			' Nummer der anzuzeigenden Karten bei 1024 Pixel-Kacheln
		Private Const cintKacheln_2048Pix As Integer = 1			' Nummer der anzuzeigenden Karten bei 2048 Pixel-Kacheln

		' ** Private Variables
		Private oCalc As cChartCalc									' Kartenberechnung

		' ** 3D-Grafik-Variablen
		Private oDXCore As cDXCore
		Private ctlView As Control		' Control, in das auf den Bildschirm gezeichnet wird (das Steuerelement)
		Private timUpdate As System.Windows.Forms.Timer	' Kartenupdate-Timer

		' ** Kartenvariablen
		Private blnUpdateView As Boolean			' Update-View-Flag -> Normale Aktualisierung
		Private blnUpdateView_Immediate As Boolean	' Update-View-Flag -> Sofortige Aktualisierung
		Private enKartenquelle As enumKartenquelle	' Enumeration mit dem Code für die Kartenquelle
		Private blnStandby As Boolean												' Flag, ob die 3D-Ansicht im Standby ist (nicht sichtbar ist)
		
		Private udtReferenzkachel As typKachel				' Referenzkachel mit Referenzposition
		Private astrKachelfeld(,) As String					' Umgebungskarten-Kartenstring-Feld
		Private oPosKarten As cPosKarten					' Liste mit den für die aktuelle Position anzuzeigenden Karten
		Private udtMapRegion As typMapRegion				' Sichtbarer Kartenbereich (geo, pix)

		' ** Bezugspunkt für Neigung und Höhe der 3D-Ansicht
		Dim posGeo_Refpunkt As cGeoPos			' Geografische Referenzposition in der Karte
		''' <summary>
		''' Set in loadKarte when a Navionics tile loads, and compared there to detect drift of more
		''' than 256 px.
		''' </summary>
		Dim posPix_NavReference As cPixPos		' Pixel-Position auf der Navionics-Bildfläche (Pixelposition auf dem oTxMap)

		' ** Navigationsdaten und Wegpunkte
		Dim WithEvents oNavDaten As cNavDaten	' Navigationsdaten
		Private oNavionics As NavionicsCharts	' Klasse für die Navionics-Karten
		Private oWP As cPunkt_map				' Wegpunkt-Objekt
		Private oRoute As cRoute_map			' Route-Objekt

		' ** 3D-Grafik-Objekt
		Private oModelFahneWp3D As cModelWPFahne3D			' 3D-Modell der Wegpunktfahne
		Private oModelFahneWpR3D As cModelWPFahne3D			' 3D-Modell der Rückwegpunktfahne
		Private oModelRingWp3D As cModelWPRing3D			' 3D-Modell des Wegfunktes
		Private oModelMarkierungWp3D As cModelWPMarkierung3D	' 3D-Modell der Wegpunktmarkierung (angesteuerter Wegpunkt)
		Private oModelAlarmzonenPkt3D As cModelAlarmZonePunkt
		Private oTrack As cTrack								' Eigenes-Schiff-Spur-Objekt
		Private oPeilung As cPeilung							' Peilung vom eigenen Schiff
		Private oKreuzPeilung1 As cPeilung						' Erste Kreuzpeilung
		Private oKreuzPeilung2 As cPeilung						' Zweite Kreuzpeilung
		Private oMessStock As cMessStock						' Messstockt-Objekt
		Private oFadenkreuz As cFadenkreuz					' Fadenkreuz-Objekt
		Private oDistanzringe As cDistanzringe				' Distanzringe
		Private oVorauspeilung As cVorauspeilung				' Vorauspeilung
		Private oWendewinkel As cWendewinkel					' Wendewinkel
		Private oSchiff As cSchiff_3D							' 2D-Schiff (Vorbereitung für 3D-Modell)
		Private oMenuArea As dxMenuArea						' Bereich den unter untern Bildschirmrand -> für das Zeichnen des Menu-Hintergrundes
		Private aoLeuchtturme() As cLeuchtturm

		Private oTextmarkierungen As cTextMark_List				' Liste mit den Textmarkieungen
		Private oAlarmzonen As cAlarmZone_List					' Alarmzonen-Liste
		Private oAISSchiffe As cAISSchiff_List					' Liste mit den empfangenen AIS-Signalen
		Private oWetter As cWetter								' Wetter-Objekt

		' ** Alarmzonen
		Private intAnzahlAlarmzonen As Integer

		Private sngZoomStep As Single

		' ** Auto-Center
		Private blnChartmoveOnMouseMove As Boolean

#Region " Events "
		Public Event Referenzkachel_Changed(ByVal sender As Object)
		Public Event Kartenquelle_Changed()
		Public Event Massstab_Changed(ByVal sender As Object)
		Public Event ReferenzPos_Changed(ByVal sender As Object)
		Public Event Map_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal sngGeoPos_x As Single, ByVal sngGeoPos_y As Single)
		Public Event Map_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal sngGeoPos_x As Single, ByVal sngGeoPos_y As Single)
		Public Event Map_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal sngGeoPos_x As Single, ByVal sngGeoPos_y As Single, ByRef blnHandled As Boolean)
		Public Event Map_MouseMove_RButton_BeforeAction(ByVal sender As Object, ByVal sngCursor_x As Single, ByVal sngCursor_y As Single, ByRef blnCancel As Boolean)
		Public Event Map_MouseMove_RButton(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal intDeltaX As Integer, ByVal intDeltaY As Integer, ByRef blnHandled As Boolean)
		Public Event NavDaten_AktivChanged(ByVal blnAktiv As Boolean)      ' --> Bootsvariablen  --> Ereignis wird ausgelöst wenn die Bootsvariablen aktiv werden
		Public Event Wetter_ShowInfo(ByVal posPix As cPixPos, ByVal oGRIB_Pnt As cGRIB_Point)
		Public Event On_InitNavionics(ByRef strFile As String, ByRef strCode As String, ByRef blnCancel As Boolean)

#End Region

#Region " De/Konstruktoren"

		''' <summary>
		''' Baut die 3D-Ansicht auf ctl auf: DirectX-Kern, Kartenberechnung, Positionskarten,
		''' Navionics, Navigationsdaten, alle Überlagerungsobjekte und Listen, den Update-Timer und
		''' die Ereignisse des Steuerelements. Die Datenbanken selbst kommen aus VistaCore.Databases.
		''' Zum Schluss bekommen die dx-Steuerelemente auf ctl diese Engine.
		''' </summary>
		Public Sub New(ByVal strDB As String, ByVal strWorkgroup As String, ByVal strChartDirInit As String, ByVal ctl As Control)
			ctlView = ctl
			strChartDir = strChartDirInit
			enKartenquelle = enumKartenquelle.vistanaut
			sngZoomStep = 0.8!							' Zoom_Plus: / 0.8 -> 25% größer, Zoom_Minus: * 0.8

			' ** Karten und 3D-Kern
			oCalc = New cChartCalc
			oDXCore = New cDXCore(ctlView, strChartDir)
			AddHandler oDXCore.AfterCoreReset, AddressOf Core_AfterReset
			posGeo_Refpunkt = New cGeoPos(0, 0)
			posPix_NavReference = New cPixPos(0, 0)
			ReDim astrKachelfeld(oDXCore.NoTiles_Max - 1, oDXCore.NoTiles_Max - 1)
			oPosKarten = New cPosKarten
			oNavionics = NavionicsCharts.getInstance

			' ** Navigationsdaten, Modelle, Wegpunkt und Route
			oNavDaten = New cNavDaten(Me)
			oModelFahneWp3D = New cModelWPFahne3D(Me)
			oModelFahneWpR3D = New cModelWPFahne3D(Me)
			oModelRingWp3D = New cModelWPRing3D(Me)
			oModelMarkierungWp3D = New cModelWPMarkierung3D(Me)
			oModelAlarmzonenPkt3D = New cModelAlarmZonePunkt(Me)
			oWP = New cPunkt_map(Me, oModelFahneWp3D, oModelRingWp3D)
			oRoute = New cRoute_map(Me, oModelFahneWpR3D, oModelMarkierungWp3D)

			' ** Überlagerungen
			oTrack = New cTrack(Me)
			oPeilung = New cPeilung(Me)
			oKreuzPeilung1 = New cPeilung(Me)
			oKreuzPeilung2 = New cPeilung(Me)
			oMessStock = New cMessStock(Me)
			oFadenkreuz = New cFadenkreuz(Me)
			oDistanzringe = New cDistanzringe(Me)
			oVorauspeilung = New cVorauspeilung(Me)
			oWendewinkel = New cWendewinkel(Me)
			oSchiff = New cSchiff_3D(Me)
			oMenuArea = New dxMenuArea(Me)
			If cblnLeuchttuerme Then CreateLeuchttuerme()

			' ** Listen und Wetter
			oTextmarkierungen = New cTextMark_List(Me)
			oAlarmzonen = New cAlarmZone_List(Me)
			oAISSchiffe = New cAISSchiff_List(Me)
			oWetter = New cWetter(Me)
			' gespeicherte Textmarkierungen und Alarmzonen aus WPundRouten.mdb
			oTextmarkierungen.LoadDB()
			oAlarmzonen.LoadDB()

			' ** Ereignisse des Steuerelements
			AddHandler ctlView.Paint, AddressOf Ctl_Paint
			AddHandler ctlView.Resize, AddressOf Ctl_Resize
			AddHandler ctlView.MouseDown, AddressOf Ctl_MouseDown
			AddHandler ctlView.MouseUp, AddressOf Ctl_MouseUp
			AddHandler ctlView.MouseMove, AddressOf Ctl_MouseMove
			AddHandler ctlView.MouseWheel, AddressOf Ctl_MouseWheel

			' ** dx-Steuerelemente (Buttons, Labels, Panels) an die Engine binden
			For Each ctlKind As Control In ctlView.Controls
				If TypeOf ctlKind Is dxButton Then
					DirectCast(ctlKind, dxButton).Engine = Me
				ElseIf TypeOf ctlKind Is dxLabel Then
					DirectCast(ctlKind, dxLabel).Engine = Me
				ElseIf TypeOf ctlKind Is dxPanel Then
					DirectCast(ctlKind, dxPanel).Engine = Me
				End If
			Next

			' ** Update-Timer
			timUpdate = New System.Windows.Forms.Timer
			timUpdate.Interval = cintTimerUpdate_Interval
			AddHandler timUpdate.Tick, AddressOf timUpdate_Tick
			timUpdate.Enabled = True
			setUpdateFlag()
		End Sub

		''' <summary>
		''' After a device reset the Navionics texture must be fetched again; the Vistanaut source
		''' needs nothing here.
		''' </summary>
		Public Sub Core_AfterReset(ByVal sneder As Object)
			' *** Nach dem Zurücksetzen des Devices die Navionics-Karte neu laden
			If Kartenquelle = enumKartenquelle.navionics Then
				oNavionics.mustReload = True
				setReferencePos_KeepChart(Nothing)
			End If
		End Sub

		''' <summary>
		''' Each sector is given as start angle, end angle and colour in degrees. ReDim allocates a
		''' new array, so arrays already passed to earlier lighthouses are not changed.
		''' </summary>
		Private Sub CreateLeuchttuerme()
			' *** Leuchttürme mit ihren Sektoren anlegen
			ReDim aoLeuchtturme(15)

			Dim aBereiche(2) As cLeuchtturm.cBereich
			aBereiche(0) = New cLeuchtturm.cBereich(0, 90, Color.Red)
			aBereiche(1) = New cLeuchtturm.cBereich(90, 180, Color.Yellow)
			aBereiche(2) = New cLeuchtturm.cBereich(180, 270, Color.Green)
			aoLeuchtturme(0) = New cLeuchtturm(Me, aBereiche)
			aoLeuchtturme(0).Position = New cGeoPos(11.692251F, 54.132435F)

			ReDim aBereiche(0)
			aBereiche(0) = New cLeuchtturm.cBereich(90, 180, Color.Yellow)
			aoLeuchtturme(1) = New cLeuchtturm(Me, aBereiche)
			aoLeuchtturme(1).Position = New cGeoPos(12.085906F, 54.181686F)

			ReDim aBereiche(5)
			aBereiche(0) = New cLeuchtturm.cBereich(0, 20, Color.Yellow)
			aBereiche(1) = New cLeuchtturm.cBereich(20, 40, Color.Red)
			aBereiche(2) = New cLeuchtturm.cBereich(40, 100, Color.Yellow)
			aBereiche(3) = New cLeuchtturm.cBereich(100, 180, Color.Green)
			aBereiche(4) = New cLeuchtturm.cBereich(180, 210, Color.Yellow)
			aBereiche(5) = New cLeuchtturm.cBereich(270, 360, Color.Red)
			aoLeuchtturme(2) = New cLeuchtturm(Me, aBereiche)
			aoLeuchtturme(2).Position = New cGeoPos(11.374883F, 53.993553F)

			ReDim aBereiche(0)
			aBereiche(0) = New cLeuchtturm.cBereich(0, 359.9999, Color.Yellow)
			aoLeuchtturme(3) = New cLeuchtturm(Me, aBereiche)
			aoLeuchtturme(3).Position = New cGeoPos(11.304381F, 53.98898F)

			ReDim aBereiche(2)
			aBereiche(0) = New cLeuchtturm.cBereich(0, 45, Color.Green)
			aBereiche(1) = New cLeuchtturm.cBereich(45, 90, Color.Yellow)
			aBereiche(2) = New cLeuchtturm.cBereich(90, 359.9999, Color.Red)
			For i As Integer = 4 To 15
				aoLeuchtturme(i) = New cLeuchtturm(Me, aBereiche)
				' Entry i is placed 0.1·i degrees east and north of the base point. Example: i = 5
				' lands at about (11.804, 54.489).
				aoLeuchtturme(i).Position = New cGeoPos(CSng(11.3043814 + CSng(i / 10)), CSng(53.98898 + CSng(i / 10)))
			Next
		End Sub

		''' <summary>
		''' The timer is stopped first so that no tick renders during teardown. Child controls lose
		''' their Engine reference.
		''' </summary>
		Public Sub Dispose()

			' ** Timer zurücksetzen  ----------------------------------------------------------------------------------------------
			If Not timUpdate Is Nothing Then
				timUpdate.Enabled = False
				timUpdate.Dispose()
				timUpdate = Nothing
			End If

			' ** Objektreferenzen in den Child-Controls (Buttons, Labels, Panels) löschen ----------------------------------------
			Dim ctl As Control
			For Each ctl In ctlView.Controls
				If TypeOf ctl Is dxButton Then
					DirectCast(ctl, dxButton).Engine = Nothing
				ElseIf TypeOf ctl Is dxLabel Then
					DirectCast(ctl, dxLabel).Engine = Nothing
				ElseIf TypeOf ctl Is dxPanel Then
					DirectCast(ctl, dxPanel).Engine = Nothing
				End If
			Next

			If Not oWP Is Nothing Then oWP = Nothing
			If Not oRoute Is Nothing Then oRoute = Nothing

			If Not oModelFahneWp3D Is Nothing Then oModelFahneWp3D = Nothing
			If Not oModelFahneWpR3D Is Nothing Then oModelFahneWpR3D = Nothing
			If Not oModelRingWp3D Is Nothing Then oModelRingWp3D = Nothing
			If Not oModelMarkierungWp3D Is Nothing Then oModelMarkierungWp3D = Nothing
			If Not oModelAlarmzonenPkt3D Is Nothing Then oModelAlarmzonenPkt3D = Nothing
			If Not oTrack Is Nothing Then oTrack = Nothing
			If Not oPeilung Is Nothing Then oPeilung = Nothing
			If Not oKreuzPeilung1 Is Nothing Then oKreuzPeilung1 = Nothing
			If Not oKreuzPeilung2 Is Nothing Then oKreuzPeilung2 = Nothing
			If Not oFadenkreuz Is Nothing Then oFadenkreuz = Nothing
			If Not oDistanzringe Is Nothing Then oDistanzringe = Nothing
			If Not oVorauspeilung Is Nothing Then oVorauspeilung = Nothing
			If Not oWendewinkel Is Nothing Then oWendewinkel = Nothing
			If Not oSchiff Is Nothing Then oSchiff = Nothing
			If Not oMessStock Is Nothing Then oMessStock = Nothing
			If Not aoLeuchtturme Is Nothing Then aoLeuchtturme = Nothing

			If Not oTextmarkierungen Is Nothing Then oTextmarkierungen.Dispose() : oTextmarkierungen = Nothing
			If Not oAlarmzonen Is Nothing Then oAlarmzonen.Dispose() : oAlarmzonen = Nothing
			If Not oAISSchiffe Is Nothing Then oAISSchiffe.Dispose() : oAISSchiffe = Nothing
			If Not oWetter Is Nothing Then oWetter.Dispose() : oWetter = Nothing

			If Not oNavDaten Is Nothing Then
				oNavDaten = Nothing
			End If

			If Not oPosKarten Is Nothing Then oPosKarten = Nothing

			' ** Objekte, die die Resourcen beinhalten, zum Schluss löschen
			If Not oDXCore Is Nothing Then oDXCore = Nothing

		End Sub

#End Region

#Region " Core-Variablen"

		''' <summary>
		''' Leaving standby opens the chart database, and reloads the catalogue, only if it is
		''' closed. Entering standby sets the flag before the forced repaint, so the repaint already
		''' sees standby. It then closes the four databases unless blnCloseDatabase is False; errors
		''' on closing are ignored.
		''' </summary>
		Public Property Standby(Optional ByVal blnCloseDatabase As Boolean = True) As Boolean
			Get
				Return blnStandby
			End Get
			Set(ByVal blnNewValue As Boolean)
				' Anlegen oder schließen der Datenbank - wird für die Kartensuche verwendet
				If blnNewValue = False Then
					If Not dbKarten.isOpen Then
						dbKarten.OpenConnection()
						cKatalog.CollectionFromDatabase()
					End If
				Else
					If Not ctlView Is Nothing Then
						blnStandby = True
						ctlView.Invalidate()
						ctlView.Refresh()
					End If

					' Datenbank schliessen, VistaNaut ist im Standby
					If blnCloseDatabase = True Then
						Try
							dbKarten.CloseConnection()
							dbWPRouten.CloseConnection()
							dbDetailPlan.CloseConnection()
							dbHafenhandbuch.CloseConnection()
						Catch ex As Exception

						End Try
					End If
				End If

				blnStandby = blnNewValue
			End Set
		End Property

		Public ReadOnly Property dxCore() As cDXCore
			Get
				Return oDXCore
			End Get
		End Property

		Public ReadOnly Property ctlViewport() As Control
			Get
				Return ctlView
			End Get
		End Property

		Public ReadOnly Property PosKarten() As cPosKarten
			Get
				Return oPosKarten
			End Get
		End Property

		Public ReadOnly Property NavDaten() As cNavDaten
			Get
				Return oNavDaten
			End Get
		End Property

		Public ReadOnly Property Wegpunkt() As cPunkt_map
			' *** Wegpunktobjekt -> Zugriff zum einfachen Hinzufügen von Wegpunkten etc.
			Get
				Return oWP
			End Get
		End Property

		Public ReadOnly Property FahneWpR3D() As cModelWPFahne3D
			Get
				Return oModelFahneWpR3D
			End Get
		End Property

		Public ReadOnly Property FahneWp3D() As cModelWPFahne3D
			Get
				Return oModelFahneWp3D
			End Get
		End Property

		Public ReadOnly Property Route() As cRoute_map
			' *** Routingobjekt
			Get
				Return oRoute
			End Get
		End Property

		Public ReadOnly Property Wetter() As cWetter
			Get
				Return oWetter
			End Get
		End Property

		''' <summary>
		''' Any error yields Nothing.
		''' </summary>
		Public Function Wetter_Daten(ByVal posGeo As cGeoPos, ByVal datZeit As Date) As cGRIB_Point
			Try
				Return oWetter.Calc(posGeo)
			Catch ex2 As Exception
				Return Nothing
			End Try
		End Function

		Public ReadOnly Property Textmarkierungen() As cTextMark_List
			Get
				Return oTextmarkierungen
			End Get
		End Property

		Public ReadOnly Property Alarmzonen() As cAlarmZone_List
			Get
				Return oAlarmzonen
			End Get
		End Property

		Public ReadOnly Property AISSchiffe() As cAISSchiff_List
			Get
				Return oAISSchiffe
			End Get
		End Property

		Public ReadOnly Property Track() As cTrack
			Get
				Return oTrack
			End Get
		End Property

		Public ReadOnly Property Messstock() As cMessStock
			Get
				Return oMessStock
			End Get
		End Property

		Public ReadOnly Property Peilung() As cPeilung
			Get
				Return oPeilung
			End Get
		End Property

		Public ReadOnly Property KreuzPeilung1() As cPeilung
			Get
				Return oKreuzPeilung1
			End Get
		End Property

		Public ReadOnly Property KreuzPeilung2() As cPeilung
			Get
				Return oKreuzPeilung2
			End Get
		End Property

		Public ReadOnly Property Fadenkreuz() As cFadenkreuz
			Get
				Return Me.oFadenkreuz
			End Get
		End Property

		Public ReadOnly Property MenuArea() As dxMenuArea
			Get
				Return oMenuArea
			End Get
		End Property

		Public ReadOnly Property Distanzringe() As cDistanzringe
			Get
				Return oDistanzringe
			End Get
		End Property

		Public ReadOnly Property Vorauspeilung() As cVorauspeilung
			Get
				Return Me.oVorauspeilung
			End Get
		End Property

		Public ReadOnly Property Wendewinkel() As cWendewinkel
			Get
				Return Me.oWendewinkel
			End Get
		End Property

		Public ReadOnly Property Schiff() As cSchiff_3D
			Get
				Return Me.oSchiff
			End Get
		End Property

		Public ReadOnly Property Navionics() As NavionicsCharts
			Get
				Return Me.oNavionics
			End Get
		End Property

		''' <summary>
		''' Returns a copy, so callers cannot move the reference point without going through
		''' setReferencePos.
		''' </summary>
		Public ReadOnly Property geoRefpunkt() As cGeoPos
			' *** Geografischer Bezugspunkt des Bildes
			Get
				Return New cGeoPos(posGeo_Refpunkt.x, posGeo_Refpunkt.y)
			End Get
		End Property

		Public Property Kartenquelle() As enumKartenquelle
			Get
				' *** Liest die aktuell verwendete Kartenquelle aus
				Return enKartenquelle
			End Get
			Set(ByVal Wert As enumKartenquelle)
				' *** Schaltet zwischen den Vistanaut-Karten und den Navionics-Karten um

				Dim blnKartenquelleChanged As Boolean = (Wert <> enKartenquelle)
				' Set first so that the reload calls below already use the new source.
				enKartenquelle = Wert								' Variable setzen, damit weitere Funktionen abfragen können, welche Kartenquelle genutzt wird

				If blnKartenquelleChanged = True Then

					If Wert = enumKartenquelle.navionics Then
						' Navionics-Kartenquelle
						If Not oNavionics.isChartLoaded Then
							Dim strNavionicsChartfile As String = ""
							Dim blnCancel As Boolean = True
							' blnCancel starts True, so Navionics is loaded only when a handler
							' clears it and supplies a chart file. Otherwise the source falls back
							' to vistanaut.
							RaiseEvent On_InitNavionics(strNavionicsChartfile, "", blnCancel)

							If blnCancel = True Then enKartenquelle = enumKartenquelle.vistanaut : Exit Property
							If Not oNavionics.loadChart(strNavionicsChartfile) Then
								enKartenquelle = enumKartenquelle.vistanaut
								Exit Property
							End If
							' The texture is marked for reset so that loadKarte rebuilds it even
							' when the tile names match.
							oDXCore.Reset_txMap()
							setReferencePos_KeepChart(Me.posGeo_Refpunkt)
						Else
							' View initialisieren
							setReferencePos_MassstabMax(Me.posGeo_Refpunkt)
						End If
					Else
						' Kartenquelle Vistanaut
						oDXCore.Reset_txMap()
						setReferencePos_KeepChart(Me.posGeo_Refpunkt)
					End If

				End If

			End Set
		End Property
		''' <summary>
		''' The setter works only while Navionics is the source, and a failed load keeps the old
		''' chart. After a load, the view centres on the chart frame.
		''' </summary>
		Public Property NavionicsChartfile(ByVal blnSetCenterPosition As Boolean) As String
			' *** Gibt den Dateinamen der aktuell geladenen Navionics-Karte zurück
			' *** Neue Karte laden
			Get
				Return oNavionics.chartFilename
			End Get
			Set(ByVal value As String)
				' Navionics-Karte laden
				If enKartenquelle <> enumKartenquelle.navionics Then Exit Property
				If Not oNavionics.loadChart(value) Then Exit Property
				oDXCore.Reset_txMap()

				Dim blnPositionChanged As Boolean
				setReferencePos_Katalog(blnPositionChanged)
			End Set
		End Property


#End Region

#Region " Gemeinsame Funktionen"
		''' <summary>
		''' Looks for a stored point with WPNummer 0. The user either restores it as the active MOB
		''' waypoint or it is deleted. Only the first such point is handled, and the function
		''' returns True only when it is restored.
		''' </summary>
		Public Function Load_MOBWP() As Boolean

			If oWP Is Nothing Then Return False

			Dim aPkt() As cPunkt = Nothing
			Dim blnWPchanged As Boolean = False
			cPunkt.LoadDB(aPkt, -1, True, False, Nothing, 0)
			If aPkt Is Nothing Then Return False

			For i As Integer = 0 To aPkt.GetUpperBound(0)
				If aPkt(i).WPNummer = 0 Then
					If Msg_DK.Message(My.Resources.MOB_Hinweis.Replace("#p", ControlChars.NewLine), MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
						blnWPchanged = True
						oWP.WPNummer = aPkt(i).WPNummer
						oWP.Position = aPkt(i).Position
						oWP.MOB = True
						oWP.Eigene = aPkt(i).Eigene
						oWP.Name = aPkt(i).Name
						oWP.Aktiv = True
						Exit For
					Else
						aPkt(i).DeleteDB()
						Exit For
					End If
				End If
			Next

			Return blnWPchanged
		End Function
		Public Sub setUpdateFlag()
			' *** Setzt das Update-Flag, so dass die Grafik aktuallisiert wird
			blnUpdateView = True
		End Sub
		Public Sub setUpdateImmediate()
			' *** Setzt das Update-Flag Immediate - oder aktuallisiert direkt
			blnUpdateView_Immediate = True
		End Sub
		''' <summary>
		''' Renders synchronously and does nothing in standby. The flags stay set if Render fails.
		''' </summary>
		Public Sub doUpdateImmediate()
			' *** Aktuallisiert die Karte sofort
			If blnStandby = True Then Exit Sub

			If Not dxCore Is Nothing Then
				If dxCore.Render() = True Then
					blnUpdateView = False
					blnUpdateView_Immediate = False
				End If
			End If
		End Sub

		Private Shared strChartDir As String = ""
#End Region

#Region " Ereignisverarbeitung  Timer"
		''' <summary>
		''' Windows Forms timer, so it runs on the UI thread. It renders while an update flag is
		''' set. The flags are cleared only when Render returns True, so a failed frame is tried
		''' again on the next tick.
		''' </summary>
		Private Sub timUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
			' *** Verwaltetet den Update-Timer
			Static intFrameCount As Integer = 0

			If blnStandby = True Then Exit Sub

			Try

				' * Update an-/abschalten
				If blnUpdateView = True Or blnUpdateView_Immediate = True Then
					If Not dxCore Is Nothing Then
						' 2D oder 3D Ansicht abhängig schneller updaten
						If blnUpdateView = True And intFrameCount Mod 5 = 0 Then
							' Positionen, etc. updaten
							If dxCore.Render() = True Then
								blnUpdateView = False															     ' *** Update-Flag zurücksetzen
								blnUpdateView_Immediate = False
							End If

						Else
							If dxCore.Render() = True Then
								blnUpdateView = False															     ' *** Update-Flag zurücksetzen
								blnUpdateView_Immediate = False
							End If

						End If
					End If
				End If

				intFrameCount += 1
				' The counter cycles from 0 to 9.
				intFrameCount = intFrameCount Mod cintTimerUpdate_Interval

			Catch ex As Exception
				AppError.Message(ex, True)
			End Try
		End Sub
#End Region

#Region " Ereignisverarbeitung - MouseClick "
		Private Sub Ctl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
			' *** Neuzeichnen anfordern wenn nötig
			setUpdateFlag()
		End Sub
		Private Sub Ctl_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
			' *** Anzeige aktualisieren, wenn das Formular in der Größe geändert wurde
			ctlView.Invalidate()
			If Not dxCore Is Nothing Then dxCore.setDeviceReset()
			setUpdateFlag()
		End Sub
		''' <summary>
		''' A right press resets the drag marker. Other presses are forwarded only while weather or
		''' AIS is active, and never over a dxButton or the menu area.
		''' </summary>
		Private Sub Ctl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
			' *** Mouse-Down wird an das aufrufende Programm weitergegeben
			' *** Relative Pixel-Position (bezogen auf die ViewPort-Position) wird in eine absolute Position umgerechnet

			If e.Button = MouseButtons.Right Then
				blnChartmoveOnMouseMove = False
				Exit Sub
			End If
			If Me.Wetter.Aktiv = True Or Me.AISSchiffe.Aktiv = True Then
				Dim ctl As Control
				For Each ctl In ctlView.Controls		' -> Buttons dürfen nicht überdeckt werden
					If TypeOf ctl Is dxButton Then
						If DirectCast(ctl, dxButton).IsButtonPosition(e.X, e.Y) = True Then Exit Sub
					End If
				Next
				If oMenuArea.Contains(e.X, e.Y) = True Then Exit Sub

				If e.Button <> MouseButtons.Right Or blnChartmoveOnMouseMove = False Then
					Dim posPix As New cPixPos(e.X, e.Y)
					Dim posGeo As cGeoPos = Me.geoPos_dispPix(posPix)

					RaiseEvent Map_MouseDown(sender, e, posGeo.x, posGeo.y)
				End If
			End If
		End Sub
		Public Sub CalcWetter(ByVal posPix As cPixPos)
			Dim posGeo As cGeoPos = Me.geoPos_dispPix(posPix)
			Dim oGRIB_Pnt As cGRIB_Point = oWetter.Calc(posGeo)
			RaiseEvent Wetter_ShowInfo(posPix, oGRIB_Pnt)
		End Sub
		''' <summary>
		''' Also selects the hit ship in the list. When no ship is at that point, the result is
		''' Nothing and the selection stays as it is.
		''' </summary>
		Public Function GetAISSchiff(ByVal posPix As cPixPos) As cAISSchiff
			Dim posGeo As cGeoPos = Me.geoPos_dispPix(posPix)
			Dim oEintrag As cAISSchiff = AISSchiffe.AISSchiff_ByGeoPos(posGeo)
			If Not oEintrag Is Nothing Then
				AISSchiffe.SelectedID = oEintrag.ID
			End If
			Return oEintrag
		End Function


		''' <summary>
		''' Forwards a release with its geo position. Releases over dxButtons or the menu area are
		''' dropped, as is the right-button release that ends a drag-pan.
		''' </summary>
		Private Sub Ctl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
			' *** Mouse-Up wird an das aufrufende Programm weitergegeben
			' *** Relative Pixel-Position (bezogen auf die ViewPort-Position) wird in eine absolute Position umgerechnet

			Try
				Dim ctl As Control
				For Each ctl In ctlView.Controls		' -> Buttons dürfen nicht überdeckt werden
					If TypeOf ctl Is dxButton Then
						If DirectCast(ctl, dxButton).IsButtonPosition(e.X, e.Y) = True Then Exit Sub
					End If
				Next
				If oMenuArea.Contains(e.X, e.Y) = True Then Exit Sub

				Dim posPix As New cPixPos(e.X, e.Y)
				Dim posGeo As cGeoPos = Me.geoPos_dispPix(posPix)

				If e.Button <> MouseButtons.Right Or blnChartmoveOnMouseMove = False Then
					RaiseEvent Map_MouseUp(sender, e, posGeo.x, posGeo.y)
				End If

			Catch ex As Exception
				AppError.Message(ex, True)
			End Try
		End Sub
		''' <summary>
		''' Right-drag panning. Static variables hold state across events: the last event position
		''' and button, and the pixel where the last pan step was applied.
		''' </summary>
		Private Sub Ctl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
			' *** Mouse-Move wird an das aufrufende Programm weitergegeben
			' *** Relative Pixel-Position (bezogen auf die ViewPort-Position) wird in eine absolute Position umgerechnet
			' *** Wenn die rechte Maus-Taste betätigt wird, wird automatisch zur erm. Position gescrollt

			Static sngLastX As Integer = -1000
			Static sngLastY As Integer = -1000
			Static mbtnLastButton As MouseButtons
			Static intXpos As Integer = -1000
			Static intYpos As Integer = -1000
			Static blnRButton_Action As Boolean = False

			' Repeated moves to the same point with no button pressed are ignored.
			If e.X = sngLastX And e.Y = sngLastY And e.Button = Windows.Forms.MouseButtons.None Then
				mbtnLastButton = e.Button
				Exit Sub
			End If

			Try

				Dim intNewX, intNewY As Integer
				' Pan tracking reads the cursor position, turned into control coordinates like
				' e.X/e.Y, so the geo position and the menu test below see the same pixel.
				Dim p As System.Drawing.Point = ctlView.PointToClient(System.Windows.Forms.Cursor.Position)
				intNewX = p.X
				intNewY = p.Y

				' A right drag starts here: the press point becomes the start of the first pan
				' step.
				If e.Button = MouseButtons.Right And mbtnLastButton <> MouseButtons.Right Then		' -> Erstes Klick der rechten Maus-Taste
					intXpos = intNewX
					intYpos = intNewY
				End If

				Dim posPix As New cPixPos(intNewX, intNewY)
				Dim posGeo As cGeoPos = Me.geoPos_dispPix(posPix)

				' ** Ereignis auslösen
				Dim blnHandled As Boolean = False
				RaiseEvent Map_MouseMove(sender, e, posGeo.x, posGeo.y, blnHandled)

				' -> Automatisch die Karte bewegen
				If e.Button = MouseButtons.Right And ((intNewX <> intXpos) Or (intNewY <> intYpos)) Then
					' Panning happens only if a handler sets blnCancel to False.
					Dim blnCancel As Boolean = True
					RaiseEvent Map_MouseMove_RButton_BeforeAction(sender, intNewX, intNewY, blnCancel)

					If blnCancel = False Then
						If blnRButton_Action = False Then
							blnRButton_Action = True

							Dim dpixDeltaX As Integer = 0
							Dim dpixDeltaY As Integer = 0
							Dim dpixDelta As New cPixPos(0, 0)
							Dim blnAction As Boolean = False

							' *** Startposition der Bewegung berechnen

							Dim sngStartPos_geoX, sngStartPos_geoY, sngDeltaPos_geoX, sngDeltaPos_geoY As Single
							If Me.dispPix_mapPix(intXpos, intYpos, sngStartPos_geoX, sngStartPos_geoY) = True Then
								If Me.dispPix_mapPix(intNewX, intNewY, sngDeltaPos_geoX, sngDeltaPos_geoY) = True Then

									' The map moves opposite to the cursor's path in chart pixels,
									' so the chart follows the cursor.
									dpixDelta.x = -(sngDeltaPos_geoX - sngStartPos_geoX)
									dpixDelta.y = -(sngDeltaPos_geoY - sngStartPos_geoY)

									' *** Prüfen, ob Position im Gültigen Bereich ist
									Dim posPix_Abs As New cPixPos(dpixDelta.x, dpixDelta.y)			' Deltaposition in Pixel -> relative Position zu posGeo_Refpunkt (neue Bildschirmmitte)
									' The pan is applied only if the new centre stays inside the
									' loaded region, with a margin of cintKacheln_256Pix pixels.
									posPix_Abs.x += CSng(oCalc.xPix_RefPunkt)
									posPix_Abs.y += CSng(oCalc.yPix_RefPunkt)

									If isPositioninMap(posPix_Abs, cintKacheln_256Pix) = True Then
										blnAction = True
									End If

								End If
							End If

							' *** Position prüfen -> darf nicht im Menubereich liegen
							If oMenuArea.Contains(intNewX, intNewY) = True Then blnAction = False

							' *** Karte bewegen
							If blnAction = True Then
								moveMap_dPixel(dpixDelta)
								' Marks that a drag happened, so the right-button MouseUp is not
								' forwarded as a click.
								blnChartmoveOnMouseMove = True
								doUpdateImmediate()

								' The next step measures from where this step was applied, so the
								' steps add up to the whole drag.
								intXpos = intNewX			' -> Referenzposition in der vorletzen Bewegung festhalten
								intYpos = intNewY
							End If

						End If
					End If
					blnRButton_Action = False
				End If

				' ** Variable setzen
				sngLastX = e.X
				sngLastY = e.Y
				mbtnLastButton = e.Button

			Catch ex As Exception
				AppError.Message(ex, True)
			End Try


		End Sub
		Private Sub Ctl_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
			' *** Mouse-Wheel wird ausgewertet -> Zoom der 3D-Ansicht
			If e.Delta > 0 Then
				Me.Zoom_Plus()
			ElseIf e.Delta < 0 Then
				Me.Zoom_Minus()
			End If
		End Sub
#End Region

#Region " Ereignisverarbeitung - Eigenschaften"

		''' <summary>
		''' Without a DirectX core, reads return 1 and writes are dropped.
		''' </summary>
		Public Property Zoomfaktor() As Single
			Get
				If oDXCore Is Nothing Then Return 1
				Return oDXCore.Zoomfaktor
			End Get
			Set(ByVal NewValue As Single)
				If oDXCore Is Nothing Then Exit Property
				Dim blnZoomfaktorChanged As Boolean = (oDXCore.Zoomfaktor <> NewValue)
				oDXCore.Zoomfaktor = NewValue
				setUpdateImmediate()			' ** Immediate umschalten, da Einstellung neu gezeichnet werden soll
			End Set
		End Property
		''' <summary>
		''' Zoom_Plus and Zoom_Minus are inverse steps, so one of each restores the factor up to
		''' rounding.
		''' </summary>
		Public Sub Zoom_Plus()
			Dim sngZoomfaktor As Single = Me.Zoomfaktor()

			sngZoomfaktor /= sngZoomStep	' -> Vergrößern des Zoomfaktors

			Me.Zoomfaktor() = sngZoomfaktor							' Geänderten Wert aktualisieren
		End Sub
		Public Sub Zoom_Minus()
			Dim sngZoomfaktor As Single = Me.Zoomfaktor()
			sngZoomfaktor *= sngZoomStep

			Me.Zoomfaktor() = sngZoomfaktor
		End Sub

#End Region

#Region " 3D-Funktionen - Ansicht drehen und verkippen "
		Public Property ChartRotation() As Single
			Get
				If oDXCore Is Nothing Then Return 0
				Return Me.oDXCore.ChartRotation
			End Get
			Set(ByVal sngRotation As Single)
				If oDXCore Is Nothing Then Exit Property
				Me.oDXCore.ChartRotation = sngRotation

				setUpdateImmediate()			' ** Immediate umschalten, da Einstellung neu gezeichnet werden soll
			End Set
		End Property
		''' <summary>
		''' Degrees to radians. Example: 90 gives π/2.
		''' </summary>
		Public ReadOnly Property ChartRotation_Rad() As Single
			Get
				If oDXCore Is Nothing Then Return 0
				Return CSng(Me.oDXCore.ChartRotation / 180 * Math.PI)
			End Get
		End Property

		Public Property ChartNeigung() As Single
			Get
				If oDXCore Is Nothing Then Return 0
				Return Me.oDXCore.ChartNeigung
			End Get
			Set(ByVal sngNeigung As Single)
				If oDXCore Is Nothing Then Exit Property
				Me.oDXCore.ChartNeigung = sngNeigung

				setUpdateImmediate()			' ** Immediate umschalten, da Einstellung neu gezeichnet werden soll
			End Set
		End Property

#End Region

#Region " 3D-Funktionen - Darstellung"
		Public Shared ReadOnly Property isNachsichtmodus() As Boolean
			Get
				Return cDXCore.isNachtsichtmodus
			End Get
		End Property
		''' <summary>
		''' Exits when the mode is unchanged. For Navionics, the night colours are set and the view
		''' is re-run at the current point.
		''' </summary>
		Public WriteOnly Property NachsichtModus() As Boolean
			Set(ByVal value As Boolean)
				If value = cDXCore.isNachtsichtmodus Then Exit Property

				oDXCore.NachtsichtModus = value
				oTextmarkierungen.NachsichtModus = value
				oAlarmzonen.NachsichtModus = value
				If Me.Kartenquelle = enumKartenquelle.navionics Then
					oNavionics.nightColors = value
					Me.setReferencePos_KeepChart(Nothing)
				End If
			End Set
		End Property
#End Region

#Region " Positionsdaten & Kartendaten "

		''' <summary>
		''' Fills oPosKarten with the charts available at posGeo. It also stores posGeo as
		''' posGeo_Refpunkt, which every setReferencePos variant relies on. Returns False in
		''' standby, leaving the reference point unchanged, or on an error.
		''' </summary>
		Private Function getKachelliste(ByVal posGeo As cGeoPos) As Boolean
			' *** Erstellt die Kachelliste für die angegebene Position
			Dim udtKarte As typKachel

			If blnStandby = True Then Return False
			Try
				posGeo_Refpunkt.x = posGeo.x
				posGeo_Refpunkt.y = posGeo.y

				Dim oDB As clsDatabase
				If enKartenquelle = enumKartenquelle.vistanaut Then
					' *** Liste der anzuzeigenden Karten laden
					Dim oRd As OleDbDataReader
					Dim astrFelder(1) As String
					Dim astrWerte(1) As Object
					astrFelder(0) = "P1"
					astrFelder(1) = "P2"
					astrWerte(0) = posGeo.x
					astrWerte(1) = posGeo.y
					' *** Liste der anzuzeigenden Karten aufbauen
					oDB = dbKarten
					' KartenAnPosition is a parameter query: P1 takes the longitude (x) and P2 the
					' latitude (y).
					oRd = oDB.GetOleDatareader("Select * From KartenAnPosition", astrFelder, astrWerte, "", "")
					oDB = Nothing
					oPosKarten.Reset()
					Dim intGroessePixX, intGroessePixY As Integer
					Do While oRd.Read
						udtKarte.strDateiname = CType(oRd.Item("KartenName"), String)
						udtKarte.strKartenname = CType(oRd.Item("GesamtKartenname"), String)
						udtKarte.intMassstab = CInt(oRd.Item("Massstab"))
						udtKarte.dblMassstab = udtKarte.intMassstab
						udtKarte.intMasszahl = CInt(oRd.Item("Masszahl"))
						intGroessePixX = CInt(oRd.Item("GroesseXinPix"))
						intGroessePixY = CInt(oRd.Item("GroesseYinPix"))
						udtKarte.intGroessePix = cChartCalc.KachelPix_From_Size(intGroessePixX, intGroessePixY)
						udtKarte.blnAktuelle = False
						oPosKarten.Add(udtKarte)
					Loop
					oRd.Close()
				Else
					' *** Liste der anzuzeigenden Karten aufbauen
					oPosKarten.Reset()
					Dim dblMassstaebe() As Double = oNavionics.getValidScales(posGeo_Refpunkt.x, posGeo_Refpunkt.y)
					Dim udtKarteNV As typKachel
					Dim intMassstab As Integer

					' Navionics scales are rounded so that nearby values share one name. Below
					' 100000 they round to a whole number, below 1 million to 10000, below 10
					' million to 100000, and above that to 1 million. Example: 123456 becomes
					' 120000, and 4567890 becomes 4600000.
					For i As Integer = dblMassstaebe.GetLowerBound(0) To dblMassstaebe.GetUpperBound(0)
						' *** Ganzzahligen Navionics-Massstab in Intervalle runden
						If dblMassstaebe(i) < 100000 Then
							intMassstab = CInt(Math.Round(dblMassstaebe(i)))
						ElseIf dblMassstaebe(i) < 1000000 Then
							intMassstab = CInt(Math.Round(dblMassstaebe(i) / 10000) * 10000)
						ElseIf dblMassstaebe(i) < 10000000 Then
							intMassstab = CInt(Math.Round(dblMassstaebe(i) / 100000) * 100000)
						Else
							intMassstab = CInt(Math.Round(dblMassstaebe(i) / 1000000) * 1000000)
						End If

						' In the Navionics branch of loadKarte, this name is used only to compare
						' against the current tile and so detect a scale change.
						udtKarteNV.strDateiname = "NAV_" & intMassstab.ToString & ".XXX"
						udtKarteNV.strKartenname = "NAV_" & intMassstab.ToString
						udtKarteNV.dblMassstab = dblMassstaebe(i)
						udtKarteNV.intMassstab = intMassstab
						' CInt rounds halves to even, so 24500 gives Masszahl 24 and 25500 gives
						' 26.
						udtKarteNV.intMasszahl = CInt(udtKarteNV.intMassstab / 1000)
						Dim intGroessePixX As Integer = 1024				' Navionics verwendet große 1024 oder 2048 -Pixel Kacheln
						Dim intGroessePixY As Integer = 1024				' Navionics verwendet große 1024 oder 2048 -Pixel Kacheln
						udtKarteNV.intGroessePix = cChartCalc.KachelPix_From_Size(intGroessePixX, intGroessePixY)

						udtKarteNV.blnAktuelle = False
						oPosKarten.Add(udtKarteNV)
					Next

				End If
				Return True
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try

		End Function
		''' <summary>
		''' Loads the chart whose file name is strReferenzkachel at posGeo; Nothing keeps the
		''' current point. If that file is not in the list, the entry closest to the current
		''' Masszahl is taken instead. With an empty list, loadKarte(-1) is called.
		''' </summary>
		Public Function setReferencePos(ByVal posGeo As cGeoPos, ByVal strReferenzkachel As String) As Boolean
			' *** Setzt den Referenzpunkt
			If blnStandby = True Then Return False

			Try
				If posGeo Is Nothing Then posGeo = New cGeoPos(posGeo_Refpunkt.x, posGeo_Refpunkt.y)
				getKachelliste(posGeo)

				Dim i As Integer

				Dim intListIndex As Integer = -1					' -> Variable für den Absoluten Listenindex vorbereiten
				If oPosKarten.Anzahl > 0 Then
					For i = 0 To oPosKarten.Anzahl - 1

						If oPosKarten.Karte(i).strDateiname = strReferenzkachel Then								' *** Prüfen, ob der Kartenname gleich ist
							intListIndex = i																					' -> Index übernehmen und abbrechen
							Exit For
						End If
					Next

					If intListIndex < 0 Then
						' *** Default-Kachel laden
						Return setReferencePos(posGeo, udtReferenzkachel.intMasszahl)
					End If
				End If

				' *** Referenzkachel laden
				Return loadKarte(intListIndex)
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try
		End Function
		''' <summary>
		''' Picks the entry whose Masszahl is closest to intSollMasszahl; on a tie the earlier entry
		''' wins. Example: Masszahlen 50, 100 and 200 with target 150 give differences 100, 50 and
		''' 50, so entry 1 is loaded.
		''' </summary>
		Public Function setReferencePos(ByVal posGeo As cGeoPos, ByVal intSollMasszahl As Integer) As Boolean
			' *** Setzt den Referenzpunkt
			If blnStandby = True Then Return False

			Try
				If posGeo Is Nothing Then posGeo = New cGeoPos(posGeo_Refpunkt.x, posGeo_Refpunkt.y)
				getKachelliste(posGeo)

				Dim intListIndex As Integer = -1					' -> Variable für den Absoluten Listenindex vorbereiten
				If oPosKarten.Anzahl > 0 Then
					' *** Absolute Differenzen berechnen
					Dim intDiff(oPosKarten.Anzahl - 1) As Integer
					Dim i As Integer

					For i = 0 To oPosKarten.Anzahl - 1
						intDiff(i) = oPosKarten.Karte(i).intMasszahl - intSollMasszahl
						intDiff(i) = System.Math.Abs(intDiff(i))
					Next

					' *** Kleinste Massstab-Differenz finden
					intListIndex = 0
					Dim intMinDiff As Integer = intDiff(0)
					For i = 1 To oPosKarten.Anzahl - 1
						If intDiff(i) < intMinDiff Then
							intListIndex = i
							intMinDiff = intDiff(i)
						End If
					Next
				End If

				' *** Referenzkachel laden
				Return loadKarte(intListIndex)
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try
		End Function
		''' <summary>
		''' Unlike the other variants, this matches by overall chart name. While the position stays
		''' inside the chart chosen before, that chart stays shown even if another would fit better.
		''' Only when nothing matches does the nearest scale decide.
		''' </summary>
		Public Function setReferencePos_KeepChart(ByVal posGeo As cGeoPos) As Boolean
			' *** Setzt den Referenzpunkt und versucht die präferierte Karte zu laden
			' Bsp.: Es sind 2 Karten vorhanden Hafeneinfahrt Warnem. 64007 830 und detail plan Warnem 64007.H830. Der Nutzer wählt im Katalog den Hafen Warnemünde und erhält
			' die Kartenauswahl mit den Karten. Wählt er hier die Hafeneinfahrt aus wird diese Karte geöffnent. Bei einer VA ist es nun so, dass bei Veränderung der Bootsposition
			' automatisch die Karte gewechselt wird, was bei mehr als 2 Karten ok ist, da die Bootsposition vielleicht in einem anderen Kartenausschnitt liegt. Liegt aber die
			' Position wie hier immer im erweiterten Ausschnitt der Hafeneinfahrt wird immer Hafeneinfahrt dargestellt wenn die VA wirksam ist, man kann die Detaildarstellung
			' gar nicht anzeigen.lassen. Hier muss versucht werden, die bis hierhin bevorzugte Karte zu erhalten und mit dem entsprechenden Ausschnitt im Detail zu halten.
			' Der Label mit Dargestellte Karte zeitgt dann an, dass hier eine andere Karte als die evtl. aktuell geeignete Karte dargestellt wird.
			If blnStandby = True Then Return False

			Try
				If posGeo Is Nothing Then posGeo = New cGeoPos(posGeo_Refpunkt.x, posGeo_Refpunkt.y)

				' The measuring stick follows the new reference position before the chart is
				' reloaded.
				If Me.oMessStock.Aktiv Then
					Me.oMessStock.Bezugsposition = posGeo
				End If


				getKachelliste(posGeo)

				Dim intListIndex As Integer = -1

				If oPosKarten.Anzahl > 0 Then
					intListIndex = -1
					Dim i As Integer
					If udtReferenzkachel.strKartenname <> "" Then
						For i = 0 To oPosKarten.Anzahl - 1
							If oPosKarten.Karte(i).strKartenname = udtReferenzkachel.strKartenname Then		' *** Prüfen, ob der Kartenname gleich ist
								intListIndex = i																				' -> Index übernehmen und abbrechen
								Exit For
							End If
						Next
					End If
					If intListIndex < 0 Then
						' *** Default-Kachel laden
						Return setReferencePos(posGeo, udtReferenzkachel.intMasszahl)
					End If
				End If

				' ** Referenzkachel laden
				Return loadKarte(intListIndex)
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try
		End Function
		''' <summary>
		''' Loads the first list entry; which scale that is follows the order of the list source.
		''' </summary>
		Public Function setReferencePos_MassstabMin(ByVal posGeo As cGeoPos) As Boolean
			' *** Setzt den Referenzpunkt
			If blnStandby = True Then Return False

			Try
				If posGeo Is Nothing Then posGeo = New cGeoPos(posGeo_Refpunkt.x, posGeo_Refpunkt.y)
				getKachelliste(posGeo)

				If oPosKarten.Anzahl < 1 Then
					' *** Laden der ersten oder der Standard-Kachel
					Return loadKarte(-1)
				End If
				Return loadKarte(0)
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try
		End Function
		''' <summary>
		''' Loads the last list entry; which scale that is follows the order of the list source.
		''' </summary>
		Public Function setReferencePos_MassstabMax(ByVal posGeo As cGeoPos) As Boolean
			' *** Setzt den Referenzpunkt
			If blnStandby = True Then Return False

			Try
				If posGeo Is Nothing Then posGeo = New cGeoPos(posGeo_Refpunkt.x, posGeo_Refpunkt.y)
				getKachelliste(posGeo)

				If oPosKarten.Anzahl < 1 Then
					' *** Laden der letzten oder der Standard-Kachel
					Return loadKarte(-1)
				End If
				Return loadKarte(oPosKarten.Anzahl - 1)
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try
		End Function

		''' <summary>
		''' Centres the view on the chart picked in the catalogue. blnPositionChanged is False only
		''' when the current reference point already lies on that overall chart and is kept.
		''' </summary>
		Public Function setReferencePos_Katalog(ByRef blnPositionChanged As Boolean) As Boolean
			' *** Lässt die Ansicht sich auf den Standardkachel-Ausschnitt zentrieren, den man mit dem Kartenkatalog ausgewählt hat.

			' Initialisieren
			blnPositionChanged = True
			If blnStandby = True Then Return False

			If enKartenquelle <> enumKartenquelle.vistanaut Then
				' Navionics-Karten
				If Not oNavionics.isChartLoaded Then Return False

				Dim frameCoord As NavionicsCharts.frameCoord = oNavionics.chartFrameCoords
				' Centre of the loaded chart's frame. Example: west 10 and east 12 give x 11.
				Dim posGeo As New cGeoPos(CSng((frameCoord.east + frameCoord.west) / 2), CSng((frameCoord.north + frameCoord.south) / 2))
				Return setReferencePos_MassstabMax(posGeo)
			End If

			' Vistanaut-oder alten Katographics-Kartendateien
			Try
				' *** Referenzkoordinaten der Kartenauswahl als Start-Referenzposition anzeigen
				Dim dblLng_UL, dblLng_UR, dblLat_OL, dblLat_UR As Double
				Dim oRd As OleDbDataReader

				' ** aktuelle Auswahl
				Dim oKatalog As cKatalog = cKatalog.Auswahl
				If oKatalog Is Nothing Then Return False
				Dim strReferenzkarte As String = oKatalog.RefKachel

				' ** Koordinaten der aktuell gewählten Karte
				Dim oDB As clsDatabase = dbKarten
				' Single quotes are doubled so a name containing one still forms a single SQL
				' string literal.
				oRd = oDB.GetOleDatareader("Select * From Karten Where KartenName = '" & Replace(strReferenzkarte, "'", "''") & "'", Nothing, Nothing, "", "")
				oDB = Nothing

				oRd.Read()
				dblLng_UL = oRd.Item("GeoLaengeOL")
				dblLat_OL = oRd.Item("GeoBreiteOL")
				dblLng_UR = oRd.Item("GeoLaengeUR")
				dblLat_UR = oRd.Item("GeoBreiteUR")
				Dim strGesamtkartenname As String = oRd.Item("GesamtkartenName").ToString
				oRd.Close()
				oRd = Nothing

				' ** Karte in der Datenbank suchen und prüfen, ob eine Default-Kartezu dieser Position angegeben ist.
				Dim strFelder(1) As String
				Dim strWerte(1) As Object

				strFelder(0) = "P1"
				strFelder(1) = "P2"

				strWerte(0) = posGeo_Refpunkt.x
				strWerte(1) = posGeo_Refpunkt.y

				oDB = dbKarten
				' Asks whether the current reference point lies on the selected overall chart. If
				' it does, the position is kept; otherwise the view jumps to the centre of the
				' catalogue's reference tile.
				oRd = oDB.GetOleDatareader("Select * From KartenAnPosition Where GesamtkartenName = '" & Replace(strGesamtkartenname, "'", "''") & "'", strFelder, strWerte, "", "")

				If oRd.Read = True Then										' -> Eintrag gefunden -> aktuellen Kartennamen als Referenzkachel nutzen

					blnPositionChanged = False
					oRd.Close()
					Dim posGeo_Refpunkt_Katalog As New cGeoPos(posGeo_Refpunkt.x, posGeo_Refpunkt.y)
					udtReferenzkachel.strKartenname = strGesamtkartenname

					' -> Karten neu laden
					Return setReferencePos_KeepChart(posGeo_Refpunkt_Katalog)

				Else														' -> Keinen Eintrag gefunden -> Referenzkarte aus der Auswahl als Start-Referenzkarte nutzen

					blnPositionChanged = True
					oRd.Close()
					' Mittelpunkt berechnen
					Dim sngCenter_x As Single = CSng((dblLng_UR + dblLng_UL) / 2)
					Dim sngCenter_y As Single = CSng((dblLat_OL + dblLat_UR) / 2)

					' Referenzpunkt setzen und Referenzkarte laden
					Dim posGeo_Refpunkt_Katalog As New cGeoPos(sngCenter_x, sngCenter_y)
					Return setReferencePos(posGeo_Refpunkt_Katalog, strReferenzkarte)

				End If

			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try

		End Function

		''' <summary>
		''' Makes list entry intListIndex the reference tile. The chart texture is rebuilt only when
		''' needed; when only the position moved, just the reference pixel of the existing texture
		''' moves. Referenzkachel_Changed follows a rebuild, Massstab_Changed follows a Masszahl
		''' change, and ReferenzPos_Changed is raised on every successful pass.
		''' </summary>
		Private Function loadKarte(ByVal intListIndex As Integer) As Boolean
			' *** Referenzkarte setzen
			Static blnKartenfehlerangezeigt As Boolean
			Dim intNoTiles As Integer
			Dim strNeueKarte As String

			Try
				If intListIndex >= 0 Then
					Dim udtKarteN As typKachel = oPosKarten.Karte(intListIndex)
					strNeueKarte = udtKarteN.strDateiname
				Else
					strNeueKarte = ""
				End If

				' ** Flag prüfen, ob die neue Karte geladen werden muss
				Dim blnKachelChanged As Boolean = False

				' The change flags must be worked out here, before udtReferenzkachel is
				' overwritten below with the new list entry.
				If oDXCore.isReset_txMap = True Then
					blnKachelChanged = True
				End If
				If strNeueKarte <> udtReferenzkachel.strDateiname Then
					blnKachelChanged = True
				End If

				Dim blnMasszahlChanged As Boolean = False
				If udtReferenzkachel.intMasszahl <> oPosKarten.Karte(intListIndex).intMasszahl Then
					blnMasszahlChanged = True
				End If

				If enKartenquelle = enumKartenquelle.navionics And blnKachelChanged = False Then
					' Core_AfterReset sets this, so the tile is fetched again although scale and
					' position are unchanged.
					If oNavionics.mustReload = True Then blnKachelChanged = True
				End If
				' For Navionics a scale keeps its file name, so a pan is detected by distance
				' instead. If the reference point has moved more than 256 chart pixels in x or y
				' from where the last tile was centred, a new tile is fetched. Example: a drift of
				' 300 px in x reloads; a drift of 200 px in both x and y does not.
				If enKartenquelle = enumKartenquelle.navionics And blnKachelChanged = False Then
					Dim posRefergenzGeo As cPixPos = oCalc(Me.posGeo_Refpunkt)
					If Math.Abs(posRefergenzGeo.x - posPix_NavReference.x) > 256 _
					   Or Math.Abs(posRefergenzGeo.y - posPix_NavReference.y) > 256 Then			' neue Share-Kachel laden
						blnKachelChanged = True
					End If
				End If


				' *** Kachelstruktur setzen
				udtReferenzkachel.strDateiname = strNeueKarte
				udtReferenzkachel.strKartenname = oPosKarten.Karte(intListIndex).strKartenname
				udtReferenzkachel.intMassstab = oPosKarten.Karte(intListIndex).intMassstab
				udtReferenzkachel.dblMassstab = oPosKarten.Karte(intListIndex).dblMassstab
				udtReferenzkachel.intMasszahl = oPosKarten.Karte(intListIndex).intMasszahl
				udtReferenzkachel.intGroessePix = oPosKarten.Karte(intListIndex).intGroessePix

				' ** Listeneintrag aktuallisieren
				oPosKarten.Aktuelle = intListIndex

				' *** Karten anzahl bestimmen
				Select Case udtReferenzkachel.intGroessePix
					Case Is <= 256
						intNoTiles = cintKacheln_256Pix
					Case 512
						intNoTiles = cintKacheln_512Pix
					Case 1024
						intNoTiles = cintKacheln_1024Pix
					Case 2048
						intNoTiles = cintKacheln_2048Pix
					Case Else
						intNoTiles = cintKacheln_2048Pix
				End Select

				' *** Kartenlayer neu aufbauen
				If enKartenquelle = enumKartenquelle.vistanaut Then
					' initParam must run before posCenter is read below, because it derives the
					' reference pixel from posGeo_Refpunkt.
					oCalc.initParam(udtReferenzkachel.strDateiname, posGeo_Refpunkt)

					' *** Dratei suchen und laden
					If oPosKarten.Anzahl > 0 Then
						If blnKachelChanged = True Then
							getKachelfeld(intNoTiles, udtReferenzkachel.strDateiname)
						End If
					Else
						getKachelfeld(intNoTiles, "")
					End If

					' *** Textur aufbauen
					Dim posCenter As New cPixPos(CSng(oCalc.xPix_RefPunkt), CSng(oCalc.yPix_RefPunkt))
					If blnKachelChanged Then
						oDXCore.Load_txMap(intNoTiles, udtReferenzkachel.intGroessePix, astrKachelfeld, posCenter)

						' The visible region, in pixels and as geo corners, is refreshed only
						' after a rebuild; both isPositioninMap variants rely on it.
						oDXCore.getMap_RegionPix(udtMapRegion.pix_xLinks, udtMapRegion.pix_xRechts, udtMapRegion.pix_yUnten, udtMapRegion.pix_yOben)		' -> Kartenposition in Pixel auslesen

						Dim posGeo As New cGeoPos
						posGeo = Me.Geo_mapPix(New cPixPos(udtMapRegion.pix_xLinks, udtMapRegion.pix_yOben))
						udtMapRegion.geo_xLinks = posGeo.x
						udtMapRegion.geo_yOben = posGeo.y

						posGeo = Me.Geo_mapPix(New cPixPos(udtMapRegion.pix_xRechts, udtMapRegion.pix_yUnten))
						udtMapRegion.geo_xRechts = posGeo.x
						udtMapRegion.geo_yUnten = posGeo.y
					Else
						' Same tile: only the texture's reference pixel moves, which keeps panning
						' within a tile cheap.
						oDXCore.pixPos_ReferenzPunkt() = posCenter
					End If

					' *** Standardebene neu definieren
					If blnKachelChanged Then RaiseEvent Referenzkachel_Changed(Me)

				ElseIf enKartenquelle = enumKartenquelle.navionics Then
					If oPosKarten.Anzahl > 0 Then
						' Karten laden

						If blnKachelChanged = True Then
							' *** Bitmap laden
							' Set position (this is the center of map) and download tile(s)

							' Größe der Kacheln auswählen (Vergrößerung)
							Dim blnFromCache As Boolean = False
							Dim intErrorcode As Integer = 0
							Dim oBmpChart As Image
							Dim intNeededTileSizeWidth As Integer
							Dim intNeededTileSizeHeight As Integer
							' The out parameters are the reference pixel in the 2048 tile (read below as
							' "needed tile size": 1024 or more means the second tile of the 2x2 set) and bOk.
							oBmpChart = oNavionics.loadChartTile(posGeo_Refpunkt.x, posGeo_Refpunkt.y, udtReferenzkachel.dblMassstab, Me.ctlView.BackColor, intNeededTileSizeWidth, intNeededTileSizeHeight, blnFromCache, intErrorcode)
							' On a tile error, a cached image is still used if one came back.
							' Without one, the source falls back to the Vistanaut charts. The
							' Kartenquelle setter reloads the view before this call returns True.
							If intErrorcode <> 0 Then
								If blnFromCache = False Or oBmpChart Is Nothing Then
									' -> Kartenfehler aufgetreten. Kartenanzeige für Navionics abschalten -> default-Kartendarstellung zurückschalten
									Kartenquelle = enumKartenquelle.vistanaut
									RaiseEvent Kartenquelle_Changed()							' -> Ereignis auslösen, um z.B. RadioButton im Menu zu deaktivieren
								End If
								If blnKartenfehlerangezeigt = False Then					' -> Meldung nur 1x anzeigen, um Programm nicht unnötig zu verlangsamen
									blnKartenfehlerangezeigt = True
									Msg_DK.Error(My.Resources.Navioncs_KartenFehler & ControlChars.CrLf & "ERROR " & intErrorcode.ToString, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
								End If
								If blnFromCache = False Or oBmpChart Is Nothing Then
									Return True
								End If
							End If

							' Karte laden
							Dim chartEdges As NavionicsCharts.viewEdges = oNavionics.tileEdges				' derive map this edge coordinates
							Dim posUL_geo As cGeoPos = New cGeoPos(CType(chartEdges.UL_lng, Single), CType(chartEdges.UL_lat, Single))
							Dim posUL_NV As cPixPos = New cPixPos(0, 0)
							Dim posLR_geo As cGeoPos = New cGeoPos(CType(chartEdges.LR_lng, Single), CType(chartEdges.LR_lat, Single))
							Dim posLR_NV As cPixPos = New cPixPos(2047, 2047)
							' Result of the download is a set made of four tiles. We center on the top left tile, so offset is that
							' (old) tile size should have been subtracted from the number of pixel of the new tile plus 1
							Dim intOffsetX As Integer = 0
							Dim intOffsetY As Integer = 0
							' When the needed tile size is 1024 or more, the download is a block
							' of four tiles centred on the top-left one. The corner pixels are
							' therefore shifted left and up by one tile. Example: with
							' intGroessePix 1024, x runs from -1024 to 1023 instead of 0 to 2047.
							' Smaller tiles keep the corners and use an offset of 1 instead.
							If intNeededTileSizeWidth < 1024 Then intOffsetX = 1 Else posUL_NV.x -= udtReferenzkachel.intGroessePix : posLR_NV.x -= udtReferenzkachel.intGroessePix
							If intNeededTileSizeHeight < 1024 Then intOffsetY = 1 Else posUL_NV.y -= udtReferenzkachel.intGroessePix : posLR_NV.y -= udtReferenzkachel.intGroessePix

							oCalc.initParam(udtReferenzkachel.intGroessePix, udtReferenzkachel.intGroessePix, posUL_geo, posUL_NV, posLR_geo, posLR_NV, posGeo_Refpunkt, enumProjection.Mercator_Navionics)

							Dim posCenter As cPixPos = New cPixPos(CSng(oCalc.xPix_RefPunkt), CSng(oCalc.yPix_RefPunkt))
							' Kept so that later drift of the reference point can be measured
							' against the 256 px reload threshold.
							posPix_NavReference.x = posCenter.x
							posPix_NavReference.y = posCenter.y

							If Not oBmpChart Is Nothing Then
								' *** Textur aufbauen
								oDXCore.Load_txMap_FromNavImg(intNoTiles, udtReferenzkachel.intGroessePix, intOffsetX, intOffsetY, oBmpChart, posCenter)
								oDXCore.getMap_RegionPix(udtMapRegion.pix_xLinks, udtMapRegion.pix_xRechts, udtMapRegion.pix_yUnten, udtMapRegion.pix_yOben)		' -> Kartenposition in Pixel auslesen

								Dim posGeo As New cGeoPos
								posGeo = Me.Geo_mapPix(New cPixPos(udtMapRegion.pix_xLinks, udtMapRegion.pix_yOben))
								udtMapRegion.geo_xLinks = posGeo.x
								udtMapRegion.geo_yOben = posGeo.y

								posGeo = Me.Geo_mapPix(New cPixPos(udtMapRegion.pix_xRechts, udtMapRegion.pix_yUnten))
								udtMapRegion.geo_xRechts = posGeo.x
								udtMapRegion.geo_yUnten = posGeo.y
							End If

							RaiseEvent Referenzkachel_Changed(Me)
						Else
							' Same Navionics tile: the projection is kept and only its reference
							' point moves.
							oCalc.setReferencePoint(posGeo_Refpunkt)
							' *** Textur aufbauen
							Dim posCenter As cPixPos = oCalc(posGeo_Refpunkt)
							oDXCore.pixPos_ReferenzPunkt() = posCenter
						End If
					End If
				Else					' defekte Kartendatei -> Referenzkachel unbrauchbar
					' Any other source value only clears the tile field.
					Call getKachelfeld(intNoTiles, "")
				End If

				' *** Massstabwechsel-Ereignis auslösen
				If blnMasszahlChanged = True Then
					RaiseEvent Massstab_Changed(Me)
				End If

				' *** Position-geändert-Ereignis auslösen
				RaiseEvent ReferenzPos_Changed(Me)

				' *** Update der Grafik-Einstellungen
				Call setUpdateImmediate()	' -> Immediate umschalten, da Einstellung neu gezeichnet werden soll

				Return True
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try
		End Function
		Public ReadOnly Property MapRegionGeoOL() As cGeoPos
			Get
				Return New cGeoPos(udtMapRegion.geo_xLinks, udtMapRegion.geo_yOben)
			End Get
		End Property
		Public ReadOnly Property MapRegionGeoUR() As cGeoPos
			Get
				Return New cGeoPos(udtMapRegion.geo_xRechts, udtMapRegion.geo_yUnten)
			End Get
		End Property
		''' <summary>
		''' The bounds come from the last texture rebuild in loadKarte.
		''' </summary>
		Public ReadOnly Property isPositioninMap(ByVal posGeo As cGeoPos) As Boolean
			Get
				If posGeo.x >= udtMapRegion.geo_xLinks And posGeo.x <= udtMapRegion.geo_xRechts And posGeo.y >= udtMapRegion.geo_yUnten And posGeo.y <= udtMapRegion.geo_yOben Then
					Return True
				Else
					Return False
				End If
			End Get
		End Property
		''' <summary>
		''' sngRand shrinks the region on every side. Example: margin 7 on x 0..1000 accepts 7..993.
		''' Points over the menu area count as outside. yUnten is the lower bound here, as in the
		''' geo check.
		''' </summary>
		Public ReadOnly Property isPositioninMap(ByVal posPix As cPixPos, Optional ByVal sngRand As Single = 0.0!) As Boolean
			Get
				If posPix.x - sngRand >= udtMapRegion.pix_xLinks And posPix.x + sngRand <= udtMapRegion.pix_xRechts And posPix.y - sngRand >= udtMapRegion.pix_yUnten And posPix.y + sngRand <= udtMapRegion.pix_yOben Then
					If oMenuArea.Contains(posPix.x, posPix.y) = True Then Return False
					Return True
				Else
					Return False
				End If
			End Get
		End Property

		''' <summary>
		''' Fills astrKachelfeld with the neighbours of strReferenzkachel for a 3x3, 5x5 or 7x7
		''' field. Row 0 is the top (O columns) and the last row the bottom (U); column 0 is the
		''' left (L) and the last column the right (R). The digit gives the distance from the
		''' centre, and MM marks the centre row or column. The reference tile itself sits in the
		''' centre cell, for example (3,3) for 7x7. An empty name clears the whole NoTiles_Max
		''' field.
		''' </summary>
		Private Function getKachelfeld(ByVal intNoTiles As Integer, ByVal strReferenzkachel As String) As Boolean
			' *** Ermittelt die Kacheln der Datei in einem 3x3-, 5x5- oder 7x7-Feld
			' *** Das Ergebnis wird in astrKachelfeld() abgelegt und kann dort ausgewertet werden

			Try
				If strReferenzkachel = "" Then
					' *** Kachelfeld löschen
					For x As Integer = 0 To oDXCore.NoTiles_Max - 1
						For y As Integer = 0 To oDXCore.NoTiles_Max - 1
							astrKachelfeld(x, y) = ""
						Next
					Next
				ElseIf intNoTiles = 3 Then

					' *** Kartenliste auslesen
					Dim oDB As clsDatabase = Databases.dbKarten
					Dim rdReader As OleDbDataReader = oDB.GetOleDatareader("Select * From Umgebung Where KartenName = '" & Replace(strReferenzkachel, "'", "''") & "'", Nothing, Nothing, "", "")
					oDB = Nothing

					' Without a neighbour row, the field is cleared and only the centre cell is
					' set.
					If rdReader.Read Then
						' *** Kachelfeld laden
						astrKachelfeld(0, 0) = rdReader.Item("O1L1").ToString
						astrKachelfeld(0, 1) = rdReader.Item("O1MM").ToString
						astrKachelfeld(0, 2) = rdReader.Item("O1R1").ToString

						astrKachelfeld(1, 0) = rdReader.Item("MML1").ToString
						astrKachelfeld(1, 1) = strReferenzkachel
						astrKachelfeld(1, 2) = rdReader.Item("MMR1").ToString

						astrKachelfeld(2, 0) = rdReader.Item("U1L1").ToString
						astrKachelfeld(2, 1) = rdReader.Item("U1MM").ToString
						astrKachelfeld(2, 2) = rdReader.Item("U1R1").ToString
					Else
						' *** Kachelfeld löschen
						For x As Integer = 0 To oDXCore.NoTiles_Max - 1
							For y As Integer = 0 To oDXCore.NoTiles_Max - 1
								astrKachelfeld(x, y) = ""
							Next
						Next

						astrKachelfeld(1, 1) = strReferenzkachel
					End If

					rdReader.Close()
				ElseIf intNoTiles = 5 Then

					' *** Kartenliste auslesen
					Dim oDB As clsDatabase = Databases.dbKarten
					Dim rdReader As OleDbDataReader = oDB.GetOleDatareader("Select * From Umgebung Where KartenName = '" & Replace(strReferenzkachel, "'", "''") & "'", Nothing, Nothing, "", "")
					oDB = Nothing

					If rdReader.Read Then
						' *** Kachelfeld laden
						astrKachelfeld(0, 0) = rdReader.Item("O2L2").ToString
						astrKachelfeld(0, 1) = rdReader.Item("O2L1").ToString
						astrKachelfeld(0, 2) = rdReader.Item("O2MM").ToString
						astrKachelfeld(0, 3) = rdReader.Item("O2R1").ToString
						astrKachelfeld(0, 4) = rdReader.Item("O2R2").ToString

						astrKachelfeld(1, 0) = rdReader.Item("O1L2").ToString
						astrKachelfeld(1, 1) = rdReader.Item("O1L1").ToString
						astrKachelfeld(1, 2) = rdReader.Item("O1MM").ToString
						astrKachelfeld(1, 3) = rdReader.Item("O1R1").ToString
						astrKachelfeld(1, 4) = rdReader.Item("O1R2").ToString

						astrKachelfeld(2, 0) = rdReader.Item("MML2").ToString
						astrKachelfeld(2, 1) = rdReader.Item("MML1").ToString
						astrKachelfeld(2, 2) = strReferenzkachel
						astrKachelfeld(2, 3) = rdReader.Item("MMR1").ToString
						astrKachelfeld(2, 4) = rdReader.Item("MMR2").ToString

						astrKachelfeld(3, 0) = rdReader.Item("U1L2").ToString
						astrKachelfeld(3, 1) = rdReader.Item("U1L1").ToString
						astrKachelfeld(3, 2) = rdReader.Item("U1MM").ToString
						astrKachelfeld(3, 3) = rdReader.Item("U1R1").ToString
						astrKachelfeld(3, 4) = rdReader.Item("U1R2").ToString

						astrKachelfeld(4, 0) = rdReader.Item("U2L2").ToString
						astrKachelfeld(4, 1) = rdReader.Item("U2L1").ToString
						astrKachelfeld(4, 2) = rdReader.Item("U2MM").ToString
						astrKachelfeld(4, 3) = rdReader.Item("U2R1").ToString
						astrKachelfeld(4, 4) = rdReader.Item("U2R2").ToString
					Else
						' *** Kachelfeld löschen
						For x As Integer = 0 To oDXCore.NoTiles_Max - 1
							For y As Integer = 0 To oDXCore.NoTiles_Max - 1
								astrKachelfeld(x, y) = ""
							Next
						Next

						astrKachelfeld(2, 2) = strReferenzkachel
					End If

					rdReader.Close()
				ElseIf intNoTiles = 7 Then

					' *** Kartenliste auslesen
					Dim oDB As clsDatabase = Databases.dbKarten
					' The 7x7 neighbours come from a separate table.
					Dim rdReader As OleDbDataReader = oDB.GetOleDatareader("Select * From Umgebung7 Where KartenName = '" & Replace(strReferenzkachel, "'", "''") & "'", Nothing, Nothing, "", "")
					oDB = Nothing

					If rdReader.Read Then
						' *** Kachelfeld laden
						astrKachelfeld(0, 0) = rdReader.Item("O3L3").ToString
						astrKachelfeld(0, 1) = rdReader.Item("O3L2").ToString
						astrKachelfeld(0, 2) = rdReader.Item("O3L1").ToString
						astrKachelfeld(0, 3) = rdReader.Item("O3MM").ToString
						astrKachelfeld(0, 4) = rdReader.Item("O3R1").ToString
						astrKachelfeld(0, 5) = rdReader.Item("O3R2").ToString
						astrKachelfeld(0, 6) = rdReader.Item("O3R3").ToString

						astrKachelfeld(1, 0) = rdReader.Item("O2L3").ToString
						astrKachelfeld(1, 1) = rdReader.Item("O2L2").ToString
						astrKachelfeld(1, 2) = rdReader.Item("O2L1").ToString
						astrKachelfeld(1, 3) = rdReader.Item("O2MM").ToString
						astrKachelfeld(1, 4) = rdReader.Item("O2R1").ToString
						astrKachelfeld(1, 5) = rdReader.Item("O2R2").ToString
						astrKachelfeld(1, 6) = rdReader.Item("O2R3").ToString

						astrKachelfeld(2, 0) = rdReader.Item("O1L3").ToString
						astrKachelfeld(2, 1) = rdReader.Item("O1L2").ToString
						astrKachelfeld(2, 2) = rdReader.Item("O1L1").ToString
						astrKachelfeld(2, 3) = rdReader.Item("O1MM").ToString
						astrKachelfeld(2, 4) = rdReader.Item("O1R1").ToString
						astrKachelfeld(2, 5) = rdReader.Item("O1R2").ToString
						astrKachelfeld(2, 6) = rdReader.Item("O1R3").ToString

						astrKachelfeld(3, 0) = rdReader.Item("MML3").ToString
						astrKachelfeld(3, 1) = rdReader.Item("MML2").ToString
						astrKachelfeld(3, 2) = rdReader.Item("MML1").ToString
						astrKachelfeld(3, 3) = strReferenzkachel
						astrKachelfeld(3, 4) = rdReader.Item("MMR1").ToString
						astrKachelfeld(3, 5) = rdReader.Item("MMR2").ToString
						astrKachelfeld(3, 6) = rdReader.Item("MMR3").ToString

						astrKachelfeld(4, 0) = rdReader.Item("U1L3").ToString
						astrKachelfeld(4, 1) = rdReader.Item("U1L2").ToString
						astrKachelfeld(4, 2) = rdReader.Item("U1L1").ToString
						astrKachelfeld(4, 3) = rdReader.Item("U1MM").ToString
						astrKachelfeld(4, 4) = rdReader.Item("U1R1").ToString
						astrKachelfeld(4, 5) = rdReader.Item("U1R2").ToString
						astrKachelfeld(4, 6) = rdReader.Item("U1R3").ToString

						astrKachelfeld(5, 0) = rdReader.Item("U2L3").ToString
						astrKachelfeld(5, 1) = rdReader.Item("U2L2").ToString
						astrKachelfeld(5, 2) = rdReader.Item("U2L1").ToString
						astrKachelfeld(5, 3) = rdReader.Item("U2MM").ToString
						astrKachelfeld(5, 4) = rdReader.Item("U2R1").ToString
						astrKachelfeld(5, 5) = rdReader.Item("U2R2").ToString
						astrKachelfeld(5, 6) = rdReader.Item("U2R3").ToString

						astrKachelfeld(6, 0) = rdReader.Item("U3L3").ToString
						astrKachelfeld(6, 1) = rdReader.Item("U3L2").ToString
						astrKachelfeld(6, 2) = rdReader.Item("U3L1").ToString
						astrKachelfeld(6, 3) = rdReader.Item("U3MM").ToString
						astrKachelfeld(6, 4) = rdReader.Item("U3R1").ToString
						astrKachelfeld(6, 5) = rdReader.Item("U3R2").ToString
						astrKachelfeld(6, 6) = rdReader.Item("U3R3").ToString

					Else
						' *** Kachelfeld leeren
						For x As Integer = 0 To oDXCore.NoTiles_Max - 1
							For y As Integer = 0 To oDXCore.NoTiles_Max - 1
								astrKachelfeld(x, y) = ""
							Next
						Next
						astrKachelfeld(3, 3) = strReferenzkachel
					End If

					rdReader.Close()
				End If

				Return True
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try
		End Function
		''' <summary>
		''' Pans by a pixel delta, converted with the current degrees per pixel. Example: 50 px at
		''' 0.0001° per pixel moves 0.005°. The shown chart is kept where possible.
		''' </summary>
		Public Function moveMap_dPixel(ByVal deltaPix As cPixPos) As Boolean
			' *** Verschiebt die Karte um die übergebene Pixelzahl
			Dim geoDiff, posNeu As cGeoPos

			Try
				' ** Position in Geoposition umrechnen
				geoDiff = New cGeoPos
				geoDiff.x = oCalc.GeoProPixel_X * deltaPix.x
				geoDiff.y = oCalc.GeoProPixel_Y * deltaPix.y

				' ** Neue Geo-Referenz-Position berechnen
				posNeu = oCalc.geo_ViewRef			' -> Alte Referenzposition holen
				posNeu.x += geoDiff.x
				posNeu.y += geoDiff.y

				Return setReferencePos_KeepChart(posNeu)		' '-> Kartenausschnitt neu laden
			Catch ex As Exception
				AppError.Message(ex, True)
				Return False
			End Try

		End Function

#Region " Umrechnungsfunktionen "
		''' <summary>
		''' Converts a screen pixel into a chart pixel by undoing the view. It takes the offset from
		''' the screen centre with y turned upward, divides out the zoom, undoes the tilt
		''' perspective, then rotates by the chart rotation and adds the reference pixel. Example:
		''' with tilt 0, rotation 0, zoom 1 and an 800x600 screen, a click at (500,200) is an offset
		''' of (100,100), so the result is the reference pixel plus (100,100). If any step throws,
		''' it returns False and writes (0,0).
		''' </summary>
		Public Function dispPix_mapPix(ByVal sngX_disp As Single, ByVal sngY_disp As Single, ByRef sngX_map As Single, ByRef sngY_map As Single) As Boolean
			Dim dblAlpha As Double
			Dim dblR As Double

			Try
				' Camera angle against the chart plane, in radians. Tilt 0 gives 90°, where Sin is
				' 1 and Cos is 0, so the perspective terms below leave the offsets unchanged.
				Dim dblAlpha_cam As Double = (90 - oDXCore.ChartNeigung) / 180 * Math.PI
				Dim dblBeta_map As Double = oDXCore.ChartRotation / 180 * Math.PI

				' ** Position relativ zur Bildschirmmitte
				Dim dblX_screen_1 As Double = sngX_disp - oDXCore.WidthScreenPixel / 2
				Dim dblY_screen_1 As Double = oDXCore.HeightScreenPixel / 2 - sngY_disp

				' Faktor -> Zoomwirkung kombinieren
				Dim dblZoomfaktor As Double = 1 / oDXCore.Zoomfaktor

				' ** Abstand in den Hintergrund berechnen
				dblY_screen_1 = dblY_screen_1 * dblZoomfaktor
				' Inverts the perspective. A point higher on the screen lies further back on the
				' tilted plane, so y grows faster than linearly. The denominator reaches zero
				' where y equals zDistance_Camera times Tan of the camera angle.
				dblY_screen_1 = (dblY_screen_1 * oDXCore.zDistance_Camera / (oDXCore.zDistance_Camera * Math.Sin(dblAlpha_cam) - dblY_screen_1 * Math.Cos(dblAlpha_cam)))

				' Points further back appear narrower, so x is widened by the same depth factor
				' that mapPix_dispPix divides by.
				Dim dblFaktor_Distanz As Double = (1 + (dblY_screen_1 * Math.Cos(dblAlpha_cam)) / oDXCore.zDistance_Camera)
				dblX_screen_1 = dblX_screen_1 * dblFaktor_Distanz   ' Anpassungsparameter um die Schräge Blickrichtung auf die Fläche auszugleichen

				' ** Auf MapZoom reagieren
				dblX_screen_1 = dblX_screen_1 * dblZoomfaktor

				' ** aktuellen Winkel berechnen
				cKoordCalc.KartesischInPolar(dblX_screen_1, dblY_screen_1, dblR, dblAlpha)
				' The chart rotation is added here and subtracted in mapPix_dispPix. Rotation and
				' perspective must stay in mirrored order in both functions, or they stop being
				' exact inverses.
				dblAlpha += dblBeta_map
				cKoordCalc.PolarInKartesisch(dblR, dblAlpha, dblX_screen_1, dblY_screen_1)

				sngX_map = CSng(dblX_screen_1 + oCalc.xPix_RefPunkt)
				sngY_map = CSng(dblY_screen_1 + oCalc.yPix_RefPunkt)

				Return True
			Catch ex As Exception
				sngX_map = 0
				sngY_map = 0
				Return False

			End Try

		End Function
		''' <summary>
		''' Inverse of dispPix_mapPix. Rotation is undone first, then perspective and zoom are
		''' applied, then the screen centre is added and y is flipped back to screen direction. On
		''' an exception it returns False and writes (0,0).
		''' </summary>
		Public Function mapPix_dispPix(ByVal sngX_map As Single, ByVal sngY_map As Single, ByRef sngX_disp As Single, ByRef sngY_disp As Single) As Boolean
			Dim dblR As Double
			Dim dblAlpha As Double

			Try
				' ** In Kartendaten einsetzen
				Dim dblAlpha_cam As Double = (90 - oDXCore.ChartNeigung) / 180 * Math.PI
				Dim dblBeta_map As Double = oDXCore.ChartRotation / 180 * Math.PI

				' ** Auf den Referenzpunkt beziehen
				Dim dblX_screen_rel As Double = sngX_map - oCalc.xPix_RefPunkt
				Dim dblY_screen_rel As Double = sngY_map - oCalc.yPix_RefPunkt

				' ** aktuellen Winkel berechnen
				cKoordCalc.KartesischInPolar(dblX_screen_rel, dblY_screen_rel, dblR, dblAlpha)
				dblAlpha = dblAlpha - dblBeta_map
				cKoordCalc.PolarInKartesisch(dblR, dblAlpha, dblX_screen_rel, dblY_screen_rel)

				Dim dblZoomfaktor As Double = 1 / oDXCore.Zoomfaktor
				Dim dblFaktor_Distanz As Double = (1 + (dblY_screen_rel * Math.Cos(dblAlpha_cam)) / oDXCore.zDistance_Camera)
				dblFaktor_Distanz = dblFaktor_Distanz * dblZoomfaktor  ' Anpassungsparameter um die Schräge Blickrichtung auf die Fläche auszugleichen

				dblX_screen_rel = dblX_screen_rel / dblFaktor_Distanz
				dblX_screen_rel = dblX_screen_rel + (oDXCore.WidthScreenPixel / 2)
				sngX_disp = CSng(dblX_screen_rel)

				' Forward perspective for y. With Neigung 0 this reduces to y multiplied by
				' Zoomfaktor, the same as x above.
				dblY_screen_rel = (dblY_screen_rel * Math.Sin(dblAlpha_cam)) / (1 + (dblY_screen_rel * Math.Cos(dblAlpha_cam)) / oDXCore.zDistance_Camera) / dblZoomfaktor
				dblY_screen_rel = (oDXCore.HeightScreenPixel / 2) - dblY_screen_rel
				sngY_disp = CSng(dblY_screen_rel)

				Return True
			Catch ex As Exception
				sngX_disp = 0
				sngY_disp = 0
				Return False
			End Try
		End Function

		''' <summary>
		''' When the conversion fails, dispPix_mapPix writes (0,0), and that chart pixel is what
		''' gets converted to a geo position.
		''' </summary>
		Public ReadOnly Property geoPos_dispPix(ByVal posPix_disp As cPixPos) As cGeoPos
			' *** Position einer Displaykoordinate ermitteln
			Get
				Dim posPix_map As New cPixPos
				Me.dispPix_mapPix(posPix_disp.x, posPix_disp.y, posPix_map.x, posPix_map.y)				' -> Koordinate umrechnen Display -> Map
				Return oCalc.Geo_mapPix(posPix_map)																		' -> Koordinate umrechnen Map -> Geo
			End Get
		End Property
		Public ReadOnly Property mapPix_Geo(ByVal posGeo As cGeoPos) As cPixPos
			' *** Position einer Geokoordinate ermitteln
			Get
				Return oCalc(posGeo)
			End Get
		End Property
		Public ReadOnly Property Geo_mapPix(ByVal posPix As cPixPos) As cGeoPos
			' *** Position einer Geokoordinate ermitteln
			Get
				Return oCalc.Geo_mapPix(posPix)
			End Get
		End Property
		Public ReadOnly Property GeoProPixel_WO() As Single
			' *** Ermittelt die Kachelposition an einer Geo-BreitengradPosition
			Get
				Return oCalc.GeoProPixel_X
			End Get
		End Property
		Public ReadOnly Property GeoProPixel_SN() As Single
			' *** Ermittelt die Kachelposition an einer Geo-LängengradPosition
			Get
				Return oCalc.GeoProPixel_Y
			End Get
		End Property

#End Region
#End Region

#Region " Ereignisverarbeitung - Navigationsdaten "
		Private Sub oNavDaten_AktivChanged(ByVal blnAktiv As Boolean) Handles oNavDaten.AktivChanged
			' *** Ereignis der Bootsvariablen weitergeben
			RaiseEvent NavDaten_AktivChanged(blnAktiv)
		End Sub
#End Region

#Region " 3-D-Grafik-Funktionen "

		Public Shared Function Font3D(ByVal sngSize As Single, ByVal style As Drawing.FontStyle) As Drawing.Font
			Dim font As New Drawing.Font(Drawing.FontFamily.GenericSansSerif, sngSize, style)
			Return font
		End Function

#End Region

    End Class
End Namespace
