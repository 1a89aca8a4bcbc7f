Imports elvelix.vistanaut.Logbuch
Imports elvelix.vistanaut.Config
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.ChartImport
Imports elvelix.vistanaut.VistaCore

''' <summary>
''' Klasse zum Steuern des Vistanaut 
''' </summary>
Public Class clsYNP4

    ''' <summary>
    ''' Referenz Vistanaut-Mainform
    ''' </summary>
    Private Shared _frmMain As frmMain

    Public Shared strRegisteredUser As String = ""


    ''' <summary>
    ''' Verfuegbare Produkteversion: Spanien
    ''' </summary>
    Public Shared ReadOnly Property Support_E() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Verfuegbare Produkteversion: Daenemark
    ''' </summary>
    Public Shared ReadOnly Property Support_DK() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Displayposition eines Controls horizontal fortlaufend nach unten ausrichten
    ''' </summary>
    ''' <param name="c">zu positionierendes Control</param>
    ''' <param name="intTop">Refrenz auf höchsten Punkt, der zu positionieren ist</param>
    ''' <remarks>
    ''' Parameter intTop enthält die Referenz des letzten positionierten Controls.
    ''' Der Parameter wird mit der Top-Property des nächsten zu positionierenden
    ''' Controls neu belegt.
    ''' </remarks>
    Public Shared Sub PositionereControl(ByVal c As Control, ByRef intTop As Integer)
        ' Controls are stacked with no gap. intTop 10 and Height 25 place the control at 10
        ' and leave intTop at 35.
        c.Top = intTop
        intTop += c.Height
    End Sub

    ''' <summary>
    ''' Eingabemaske Textmarkierung (als Referenz)
    ''' </summary>
    ''' <param name="oEngine">Referenz auf aktuelle ChartEngine</param>
    ''' <returns>True oder False</returns>
    Public Shared Overloads Function FormTextmarkierung(ByVal oEngine As cEngine) _
        As Boolean
        Dim frm As New frmTextmarkierung(oEngine)
        frm.ShowDialog()
        ' Only the dialog result is returned. No values are copied back.
        If frm.DialogResult = DialogResult.OK Then
            With frm
                'Kopie der Textparameter für Aufrufer
                ' ergibt sich selbst aus der GeoPos und str
                ' (und str ist Referenzübergabe ...oooh)
            End With
            frm.Dispose()
            Return True
        Else
            frm.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Eingabemaske Textmarkierung (als Text und Position)
    ''' </summary>
    ''' <param name="strText">Textwert</param>
    ''' <param name="oGeoPos">GeoPosition</param>
    ''' <returns>True oder False</returns>
    Public Shared Overloads Function FormTextmarkierung(ByRef strText As String, _
        ByRef oGeoPos As cGeoPos, ByVal blnNew As Boolean) As Boolean
        Dim frm As New frmTextmarkierung(strText, oGeoPos, blnNew)
        frm.ShowDialog()
        ' Values are copied back only on OK. On cancel the ByRef arguments keep their input
        ' values.
        If frm.DialogResult = DialogResult.OK Then
            With frm
                'Kopie der Textparameter für Aufrufer
                strText = .strText
                oGeoPos = .GeoPos

            End With
            frm.Dispose()
            Return True
        Else
            frm.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Eingabemaske Textmarkierung (nur als Text)
    ''' </summary>
    ''' <param name="strText">Textwert</param>
    ''' <returns>True oder False</returns>
    Public Shared Overloads Function FormTextmarkierung(ByRef strText As String) As Boolean
        Dim frm As New frmTextmarkierung(strText)
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            With frm
                'Kopie der Textparameter für Aufrufer
                strText = .strText
            End With
            frm.Dispose()
            Return True
        Else
            frm.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Eingabemaske Position (nur als Position)
    ''' </summary>
    ''' <param name="oGeoPos">GeoPosition</param>
    ''' <returns>True oder False</returns>
    Public Shared Overloads Function FormPosition(ByVal oGeoPos As cGeoPos) As Boolean
        Dim frm As New frmPosition(oGeoPos)
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            With frm
                'Kopie der Textparameter für Aufrufer
                oGeoPos.x = .oGeoPos.x
                oGeoPos.y = .oGeoPos.y
            End With
            frm.Dispose()
            Return True
        Else
            frm.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Eingabemaske Position
    ''' </summary>
    ''' <param name="oGeoPos">GeoPosition (beim Aufruf der Kartenstandort)</param>
    ''' <param name="blnPositionAusKarte">TRUE, falls in FORM auf Position aus der Karte geklickt wurde. FALSE sonst</param>
    ''' <returns>True oder False</returns>
    Public Shared Overloads Function FormPosition(ByVal oGeoPos As cGeoPos, ByRef blnPositionAusKarte As Boolean, ByRef dblKueg As Double, ByRef dblVueg As Double) As Boolean

        Dim frm As New frmPosition(oGeoPos, dblKueg, dblVueg)
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            With frm
                'Kopie von Position aus Karte
                blnPositionAusKarte = .blnPositionAusKarte
                dblKueg = .dblKueG
                dblVueg = .dblVueg

                ' When the position is taken from the chart, oGeoPos stays unchanged and only
                ' the flag and the two values are copied. The caller must check
                ' blnPositionAusKarte.
                If blnPositionAusKarte Then
                    ' Dispose is needed here because this Return skips the Dispose further
                    ' down.
                    frm.Dispose()
                    Return True
                End If
                'Kopie der Textparameter für Aufrufer
                oGeoPos.x = .oGeoPos.x
                oGeoPos.y = .oGeoPos.y
            End With
            frm.Dispose()
            Return True
        Else
            frm.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Eingabemaske Position
    ''' </summary>
    ''' <param name="sngRWK">RWK</param>
    ''' <returns>True oder False</returns>
    Public Shared Overloads Function FormRWK(ByRef sngRWK As Single) As Boolean
        Dim frm As New frmRWK(sngRWK)
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            ' The value is copied back only on OK.
            sngRWK = frm.sngRWK
            frm.Dispose()
            Return True
        Else
            frm.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' passive Karten importieren
    ''' </summary>
    ''' <returns>True oder False</returns>
    Public Shared Overloads Function Kartenimport(ByVal oEngine As cEngine) As Boolean
        Dim blnOK As Boolean
        Dim oImport As New cChartImport

        blnOK = False
        Try
            'Vistanaut in Standby setzen
            '-----------------------------
            oEngine.Standby(True) = True

            'Import aktivieren
            blnOK = oImport.Import_DKSatz()

            'bei vollständigem Import die Kartenkataloge, Mapping neu einlesen
            oImport = Nothing

        Catch ex As Exception


        Finally
            'Vistanaut in Lauf setzen
            '--------------------------
            oEngine.Standby(True) = False
            ' Catalogs and texture caches are rebuilt only after a successful import.
            If blnOK Then
                'Grund: Kartenkataloge neu aufbauen
                '(Bestände, Metatexte, etc)
                '------------------------------------
                Call cKatalog.CollectionFromDatabase()
                oEngine.dxCore.Reset_txMap()
                oEngine.dxCore.Reset_txFiles()

            End If
            ' The reference position is set again in every case, keeping the current chart.
            oEngine.setReferencePos_KeepChart(oEngine.geoRefpunkt)

        End Try
        ' An exception leaves blnOK False, so the caller gets False.
        Return blnOK
    End Function
    ''' <summary>
    ''' Fenster Sprachwahl neu starten
    ''' </summary>
    ''' <returns>Boolean</returns>
    Public Shared Function FormSprachwahl() As Boolean
        Dim frm As New frmSprachwahl
        frm.ShowDialog()
        ' True is returned whatever the dialog result was.
        frm.Dispose()
        'OK=Neustart des Programms durchfuehren
        Return True
    End Function

    Public Shared Sub setMainForm(ByVal frm As frmMain)
        _frmMain = frm
    End Sub

    Public Shared Property KartenausrichtungGPS() As Boolean
        Get
            ' Before setMainForm the getter returns False and the setter does nothing.
            If _frmMain Is Nothing Then Return False
            Return _frmMain.KartenausrichtungGPS
        End Get
        Set(ByVal Value As Boolean)
            If _frmMain Is Nothing Then Exit Property
            _frmMain.KartenausrichtungGPS = Value
        End Set
    End Property

    Public Shared Property Wetterdarstellung() As Boolean
        Get
            ' Before setMainForm the getter returns False and the setter does nothing.
            If _frmMain Is Nothing Then Return False
            Return _frmMain.Wetterdarstellung
        End Get
        Set(ByVal Value As Boolean)
            If _frmMain Is Nothing Then Exit Property
            _frmMain.Wetterdarstellung = Value
        End Set
    End Property

    Public Shared Function CheckRegistrierung(ByRef strLinzenziertFuer As String, _
                                              ByRef blnIsValidDemo As Boolean, _
                                              ByRef blnIsInvalidDemo As Boolean, _
                                              ByRef intRestDemotage As Integer) As Boolean

        Dim blnRunOK As Boolean
        Dim strAppName As String
        Dim intDemoTage As Integer
        Dim strSerial As String

        Try

            strSerial = "VN01"
            strAppName = "teamVN_1"
            intDemoTage = My.Settings.DemoTage_Registrierung

            ' Demo days are capped at 30.
            If intDemoTage > 30 Then intDemoTage = 30

            ' The outputs are reset first so they hold defined values even if the check
            ' throws.
            intRestDemotage = 0
            strLinzenziertFuer = ""
            blnIsValidDemo = False
            blnIsInvalidDemo = False

            'State auslesen für Anwendung
            Dim regState As TEAM_RegCore.LicenceManager.enumRegState = TEAM_RegCore.LicenceManager.checkLicenceState(strAppName, strSerial, intDemoTage, strLinzenziertFuer, intRestDemotage)

            blnRunOK = False
            Select Case regState
                Case TEAM_RegCore.LicenceManager.enumRegState.OK
                Case TEAM_RegCore.LicenceManager.enumRegState.Expired
                    blnIsInvalidDemo = True
                Case TEAM_RegCore.LicenceManager.enumRegState.LicenceNotFound_UnregisteredUse
                    'Nicht registriert als Demo starten
                Case TEAM_RegCore.LicenceManager.enumRegState.LicenceNotFound_RegisteredDemo
                    'Als Demo starten
                    blnRunOK = True
                    blnIsValidDemo = True
                Case TEAM_RegCore.LicenceManager.enumRegState.LicenceNotFound_RegisteredFull
                    'Weil bezahlt keinen Abbruch
                    blnRunOK = True
            End Select

            ' 02.08.2013 - Prüfung ob exakt seit 1.1 ausgefuehrt. (Falls maschienelle Datumsumstellung)
            If blnIsValidDemo = True And regState = TEAM_RegCore.LicenceManager.enumRegState.LicenceNotFound_RegisteredDemo Then
                Dim datItemp As Date
                datItemp = Config.clsDaten.Vistanaut_RegCheckDatum
                If Date.Today < datItemp Then
                    regState = TEAM_RegCore.LicenceManager.enumRegState.Expired
                    blnRunOK = False
                    blnIsValidDemo = False
                End If
            End If


            ' Beim Sturtup geprüfte Modulzuordnung aufbewart und im Info-Dialog anzeigen
            strRegisteredUser = strLinzenziertFuer

            ' The registration tool starts only when the program may not run and the demo is
            ' not expired.
            If blnRunOK = False Then
                If blnIsInvalidDemo = False Then

                    Call StartRegistrierung()

                End If
            Else
                'Letzten RegCheck sichern nur setzen. verfügbarkeit für invalide Demos 
                If blnIsValidDemo Then
                    ' Only valid demos store today's date. This date is what the earlier-date
                    ' check compares against.
                    Config.clsDaten.Vistanaut_RegCheckDatum = DateTime.Today
                    Config.clsDaten.Save()
                End If

            End If

        Catch ex As Exception
            ' After an exception blnRunOK stays False and the outputs keep their reset values.
            TeamKernel.AppError.Message(ex, True)
        End Try

        Return blnRunOK

    End Function

    Public Shared Sub StartRegistrierung()
        Dim blnElevate As Boolean
        Dim blnVista As Boolean
        Dim strRegAppFilePath As String
        Dim intDemoTage As Integer
        Dim strSeriennummer As String

        strSeriennummer = "VN01"

        blnVista = False
        blnElevate = False
        ' NT version 6 or later always starts the tool elevated. Earlier versions elevate only
        ' when the registry cannot be written.
        If Environment.OSVersion.Platform = System.PlatformID.Win32NT Then
            If Environment.OSVersion.Version.Major >= 6 Then
                blnVista = True
            End If
        End If


        If blnVista = False Then
            blnElevate = Not TEAM_RegCore.LicenceManager.isRegistryWritePermission
        Else
            blnElevate = True
        End If
        strRegAppFilePath = Path.Application & "\" & My.Settings.AppName_Registrierung

        intDemoTage = My.Settings.DemoTage_Registrierung
        If intDemoTage > 30 Then intDemoTage = 30
        If System.IO.File.Exists(strRegAppFilePath) Then
            If blnElevate = False Then
                'Keine Elevation erforderlich
                Process.Start(strRegAppFilePath, strSeriennummer & " " & intDemoTage.ToString & " " & Config.clsDaten.Sprache & " " & """" & Application.ExecutablePath & """")
            Else
                'Elevation
                Dim p As New ProcessStartInfo(strRegAppFilePath, strSeriennummer & " " & intDemoTage.ToString & " " & Config.clsDaten.Sprache & " " & """" & Application.ExecutablePath & """")
                p.UseShellExecute = True
                p.Verb = "runas"
                Try
                    ' A declined elevation prompt makes Process.Start throw. The exception is
                    ' caught so the caller carries on.
                    Process.Start(p)
                Catch exUAC As Exception
                End Try
            End If
        Else
            ' A missing registration tool only produces a message.
            BelneNix.Msg_DK.Message("Datei nicht gefunden!" & vbCrLf & strRegAppFilePath, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End If
    End Sub
End Class

Public Class cToernOptimierung

    ''' <summary>
    ''' Strafe (Dauer) in Sekunden für Kurswechsel
    ''' </summary>
    Private csngPenaltyWende_Sek As Single = 10

    ''' <summary>
    ''' Hilfsklasse zur Zustandsverwaltung (Zustand): Koordinaten | Zeit (kumulative Dauer) | Kosten | Kursrichtung | Zielpunkt
    ''' </summary>
    Private Class cZustand
        ''' <summary>
        ''' Zielzustand - wo bin ich wenn ich aus diesem Zustand bin (intZustand_Von)
        ''' </summary>
        Public intZustand_Von As Integer = -1
        ''' <summary>
        ''' Koordinaten Zustand
        ''' </summary>
        Public oGeoPos As New cGeoPos
        ''' <summary>
        ''' Zeit Zustand (kumulative Dauer)
        ''' </summary>
        Public datTime As DateTime
        ''' <summary>
        ''' Kurs der Zuwegung (um Kurswechsel zu prüfen)
        ''' </summary>
        Public sngRWK_ZumWind As Single = 0
        ''' <summary>
        ''' V Schiff dieses Zustands (um Fahrzeit zu berechnen)
        ''' </summary>
        Public sngV_Schiff As Single = 0
        ''' <summary>
        ''' Gesamtkosten Zustand
        ''' </summary>
        Public sngKosten_Summe As Single = 0
        ''' <summary>
        ''' Falg ob Zustand erreichbar
        ''' </summary>
        Public blnValid As Boolean = False
        ''' <summary>
        ''' Wind und Strömung im Zustand
        ''' </summary>
        Public sngWindRWK As Single
        Public sngWindV As Single
        Public sngFlowRWK As Single
        Public sngFlowV As Single
    End Class

    ''' <summary>
    ''' WetterKlasse Wind
    ''' </summary>
    Private WithEvents oWetterWind As cWetter
    ''' <summary>
    ''' WetterKlasse Stroemung
    ''' </summary>
    Private WithEvents oWetterFlow As cWetter

    ''' <summary>
    ''' Polardiagramm Rechenmodell für V über Grund in Abhängigkeit von Windrichtung und -necht
    ''' </summary>
    Private oPolardiagramm As clsPolarDiagramm

    ''' <summary>
    ''' Flag ob konstant Wind
    ''' </summary>
    Private blnWindConstant As Boolean = False
    ''' <summary>
    ''' Flag ob konstant Strömung 
    ''' </summary>
    Private blnFlowConstant As Boolean = False
    ''' <summary>
    ''' Konstante Werte Wind
    ''' </summary>
    Private sngWindKonstant_RWK As Single
    Private sngWindKonstant_V As Single
    ''' <summary>
    ''' Konstante Werte Flow
    ''' </summary>
    Private sngFlowKonstant_RWK As Single
    Private sngFlowKonstant_V As Single

    ''' <summary>
    ''' Anzahl Parameter zur Rechenzeitbegrenzung
    ''' </summary>
    Private nSchritte As Integer = 10
    Private nOptionen As Integer = 5

    Private intWP As Integer = 0
    Private aPosWP() As cPunkt

    ''' <summary>
    ''' Position des Startwaypoints (nur für aktuelle Berechnung)
    ''' </summary>
    Private geoStart As cGeoPos
    ''' <summary>
    ''' Position des Zielwaypoints (nur für aktuelle Berechnung)
    ''' </summary>
    Private geoEnde As cGeoPos
    ''' <summary>
    ''' Rwk der Direktroute (nur für aktuelle Berechnung)
    ''' </summary>
    Private sngRWK_Direkt As Single = 0
    ''' <summary>
    ''' Distanz der Direktroute (nur für aktuelle Berechnung)
    ''' </summary>
    Private sngDistanz_Direkt As Single = 0

    ''' <summary>
    ''' Länge der Direktstrecke bis zum hintersten Halbkreis
    ''' </summary>
    Private sngAblageMax As Single = 1

    ''' <summary>
    ''' Positonen der identischen Punkte der Direktroute (nur für aktuelle Berechnung)
    ''' </summary>
    Private aPosDirekt() As cGeoPos
    ''' <summary>
    ''' Positonen der Punkte vertikal zur Direktroute (nur für aktuelle Berechnung)
    ''' </summary>
    Private aPosVertikal() As cGeoPos
    ''' <summary>
    ''' Zustandsmatrix (nur für aktuelle Berechnung)
    ''' </summary>
    Private aoZustand(,) As cZustand

    ''' <summary>
    ''' Optimale Route (Ausgabe der Optimierfunktion)
    ''' </summary>
    Private aoRoute_Optimal() As cRouteOpt_Punkt = Nothing

    ''' <summary>
    ''' Gesamtdauer der optimalen Route
    ''' </summary>
    Private sngGesamt_Dauer As Single

    ''' <summary>
    ''' Abruch per User
    ''' </summary>
    Private blnCancel As Boolean = False

    ''' <summary>
    ''' Event Processstatus (Berechnungsdauer)
    ''' </summary>
    Event ProcessStatusGesamt(ByVal strStatus As String, ByVal sngValue As Single)

    ''' <summary>
    ''' Initialisierung der Routenoptimierung
    ''' </summary>
    ''' <param name="_intWP">Anzahl Waypoints in der Rout</param>
    ''' <param name="_aPosWP">GeoPositionen aller Waypoints</param>
    ''' <param name="blnConstantWind">Falg ob Wind konstant oder if GeoTime</param>
    ''' <param name="blnConstantFlow">Falg ob Strömung konstant oder via Geo Time</param>
    ''' <param name="sngVWind">KonstanterWindwert (Stärke)</param>
    ''' <param name="sngPhiWind">Konstanter Winkel (gerichtet)</param>
    ''' <param name="sngVFlow">Konstanter Strömungswert</param>
    ''' <param name="sngPhiFlow">Konstanter Winkel (gerichtet)</param>
    ''' <remarks>Default 0 für konstante Werte</remarks>
    Public Sub Init(ByVal _intWP As Integer, ByVal _aPosWP() As cPunkt, _
        ByVal blnConstantWind As Boolean, ByVal blnConstantFlow As Boolean, _
        Optional ByVal sngVWind As Single = 0, Optional ByVal sngPhiWind As Single = 0, _
        Optional ByVal sngVFlow As Single = 0, Optional ByVal sngPhiFlow As Single = 0)

        ' An odd option count gives an exact centre option on the direct route. These values
        ' replace the field defaults of 5 and 10.
        nOptionen = 201
        nSchritte = 100
        ' This is reset so that a cancel from an earlier run does not end the new one at once.
        blnCancel = False

        intWP = _intWP
        ' The array reference is kept, not copied, so later changes to the caller's waypoints
        ' affect the calculation.
        aPosWP = _aPosWP

        blnWindConstant = blnConstantWind
        sngWindKonstant_RWK = sngPhiWind
        sngWindKonstant_V = sngVWind

        blnFlowConstant = blnConstantFlow
        sngFlowKonstant_RWK = sngPhiFlow
        sngFlowKonstant_V = sngVFlow

    End Sub

    ''' <summary>
    ''' Optimierung der Route: je Teilstück zwischen zwei Waypoints wird die Zustandsmatrix
    ''' (Schritte entlang der Direktroute x Optionen quer dazu) Schritt für Schritt mit der
    ''' kürzesten Fahrzeit gefüllt und der schnellste Weg zum Zielwaypoint zurückverfolgt.
    ''' </summary>
    ''' <param name="oEngine">Chartengine (für die Wetterklassen)</param>
    ''' <param name="datStart">Startzeit am ersten Waypoint</param>
    ''' <returns>True wenn die optimale Route berechnet wurde (OptRouten_Punkte)</returns>
    Public Function Optimize(ByVal oEngine As cEngine, ByVal datStart As Date) As Boolean
        Dim udtWind() As cWetter.structRoutenOptDaten = Nothing
        Dim udtFlow() As cWetter.structRoutenOptDaten = Nothing
        Dim lstRoute As New List(Of cRouteOpt_Punkt)
        Dim oStart As New cZustand
        Dim oZiel, oVon As cZustand
        Dim intMitte, intFenster, intOpt, intDelta, intDeltaVorher, intLetzterWP As Integer
        Dim sngDauer, sngVSchiff, sngRWKZumWind As Single

        Try
            aoRoute_Optimal = Nothing
            If intWP < 2 Then Return False

            'Polardiagramm laden
            '-------------------
            oPolardiagramm = New clsPolarDiagramm(Config.clsDaten.PolardiagrammID, "")
            oPolardiagramm.LoadDB()
            If oPolardiagramm.intID = -1 Or oPolardiagramm.intAnzahlParameter = 0 Then
                BelneNix.Msg_DK.Message(My.Resources.RouteOpt_Polardiagramm_fehlt, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Return False
            End If
            oPolardiagramm.Sort()
            oPolardiagramm.InitSpline(True)

            'Wetter (GRIB) prüfen, wenn nicht konstant
            '------------------------------------------
            RaiseEvent ProcessStatusGesamt(My.Resources.RoutenOpt_Wetter, 0)
            If Not blnWindConstant Then
                oWetterWind = New cWetter(oEngine, False)
                If Not CheckWetter(oWetterWind, datStart) Then Return False
            End If
            If Not blnFlowConstant Then
                oWetterFlow = New cWetter(oEngine, True)
                If Not CheckWetter(oWetterFlow, datStart) Then Return False
            End If

            'Startzustand = erster Waypoint
            oStart.oGeoPos = New cGeoPos(aPosWP(0).Position.x, aPosWP(0).Position.y)
            oStart.datTime = datStart
            oStart.blnValid = True
            lstRoute.Add(New cRouteOpt_Punkt With {.geoPos = New cGeoPos(oStart.oGeoPos.x, oStart.oGeoPos.y)})

            For intTeil As Integer = 0 To intWP - 2

                If Not InitTeilstueck(intTeil, oEngine) Then Return False
                If sngDistanz_Direkt = 0 Then Continue For
                intMitte = (nOptionen - 1) \ 2
                ' Seitlicher Versatz je Schritt höchstens bis ca. 80 Grad quer zur Direktroute
                intFenster = CInt(Math.Ceiling(5.7 * sngDistanz_Direkt / nSchritte / Math.Max(getMaxLen_Vertikal() * 2 / Math.Max(nOptionen - 1, 1), 0.0001)))
                intFenster = Math.Max(1, Math.Min(intFenster, nOptionen - 1))

                For intSchritt As Integer = 0 To nSchritte - 1

                    If Not calcPosVertikal(intSchritt) Then Return False
                    If Not LoadWetter(udtWind, udtFlow) Then
                        BelneNix.Msg_DK.Message(My.Resources.RoutenOpt_nichtmoeglich, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Return False
                    End If
                    If intTeil = 0 And intSchritt = 0 Then CalcWetter(oStart.oGeoPos, oStart, udtWind, udtFlow)

                    For intZiel As Integer = 0 To nOptionen - 1
                        ' Im letzten Schritt zählt nur der Zielwaypoint (mittlere Option)
                        If intSchritt = nSchritte - 1 And intZiel <> intMitte Then Continue For
                        oZiel = aoZustand(intSchritt, intZiel)
                        oZiel.oGeoPos = New cGeoPos(aPosVertikal(intZiel).x, aPosVertikal(intZiel).y)
                        If intSchritt = nSchritte - 1 Then oZiel.oGeoPos = New cGeoPos(geoEnde.x, geoEnde.y)

                        For intVon As Integer = Math.Max(0, intZiel - intFenster) To Math.Min(nOptionen - 1, intZiel + intFenster)
                            If intSchritt = 0 Then
                                ' Erster Schritt: einziger Vorgänger ist der Startzustand
                                If intVon <> intMitte Then Continue For
                                oVon = oStart
                            Else
                                oVon = aoZustand(intSchritt - 1, intVon)
                            End If
                            If Not oVon.blnValid Then Continue For

                            sngDauer = 0
                            If calcZustandswechsel(oVon.oGeoPos, oZiel.oGeoPos, intSchritt, intZiel, oVon.datTime, _
                                    oVon.sngRWK_ZumWind, sngDauer, sngVSchiff, sngRWKZumWind, _
                                    oVon.sngWindV, oVon.sngWindRWK, oVon.sngFlowV, oVon.sngFlowRWK) Then
                                ' Kosten = kumulative Dauer in Stunden
                                If Not oZiel.blnValid Or oVon.sngKosten_Summe + sngDauer < oZiel.sngKosten_Summe Then
                                    oZiel.blnValid = True
                                    oZiel.intZustand_Von = intVon
                                    oZiel.sngKosten_Summe = oVon.sngKosten_Summe + sngDauer
                                    oZiel.datTime = oVon.datTime.AddHours(sngDauer)
                                    oZiel.sngRWK_ZumWind = sngRWKZumWind
                                    oZiel.sngV_Schiff = sngVSchiff
                                End If
                            End If
                        Next intVon

                        If oZiel.blnValid Then CalcWetter(oZiel.oGeoPos, oZiel, udtWind, udtFlow)
                    Next intZiel

                    If blnCancel Then Return False
                    RaiseEvent ProcessStatusGesamt(My.Resources.SchrittNr & " " & (intTeil + 1).ToString, _
                        CSng((intTeil + (intSchritt + 1) / nSchritte) / (intWP - 1) * 100))
                Next intSchritt

                'Zielwaypoint erreichbar?
                If Not aoZustand(nSchritte - 1, intMitte).blnValid Then
                    BelneNix.Msg_DK.Message(My.Resources.RoutenOpt_nichtmoeglich, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Return False
                End If

                'Weg vom Ziel zurückverfolgen
                '----------------------------
                Dim aoWeg(nSchritte - 1) As cZustand
                Dim aintDelta(nSchritte - 1) As Integer
                intOpt = intMitte
                For intSchritt As Integer = nSchritte - 1 To 0 Step -1
                    aoWeg(intSchritt) = aoZustand(intSchritt, intOpt)
                    If intSchritt = 0 Then
                        aintDelta(intSchritt) = intOpt - intMitte
                    Else
                        aintDelta(intSchritt) = intOpt - aoWeg(intSchritt).intZustand_Von
                        intOpt = aoWeg(intSchritt).intZustand_Von
                    End If
                Next

                'Punkte der optimalen Route; Schritte gleicher Richtung und Fahrt zusammenfassen
                intDeltaVorher = Integer.MinValue
                For intSchritt As Integer = 0 To nSchritte - 1
                    Dim oVorher As cRouteOpt_Punkt = lstRoute(lstRoute.Count - 1)
                    Dim oPkt As New cRouteOpt_Punkt
                    intDelta = aintDelta(intSchritt)
                    With oPkt
                        .geoPos = New cGeoPos(aoWeg(intSchritt).oGeoPos.x, aoWeg(intSchritt).oGeoPos.y)
                        .sngDistanz = oVorher.geoPos.Distanz_Sm(.geoPos)
                        .sngVSchiff = aoWeg(intSchritt).sngV_Schiff
                        .sngKursZumWind = aoWeg(intSchritt).sngRWK_ZumWind
                        .sngDauer = aoWeg(intSchritt).sngKosten_Summe
                    End With
                    If lstRoute.Count - 1 > intLetzterWP And intDelta = intDeltaVorher _
                            AndAlso Math.Abs(oPkt.sngVSchiff - oVorher.sngVSchiff) < 0.1 Then
                        oVorher.sngDistanz += oPkt.sngDistanz
                        oVorher.sngDauer = oPkt.sngDauer
                        oVorher.geoPos = oPkt.geoPos
                    Else
                        lstRoute.Add(oPkt)
                    End If
                    intDeltaVorher = intDelta
                Next

                ' Kurs über Grund je Punkt aus der zusammengefassten Strecke
                For i As Integer = Math.Max(intLetzterWP, 1) To lstRoute.Count - 1
                    lstRoute(i).sngKurs = lstRoute(i - 1).geoPos.Rwk(lstRoute(i).geoPos)
                Next
                intLetzterWP = lstRoute.Count - 1

                'Zielzustand ist Startzustand des nächsten Teilstücks
                oStart = aoZustand(nSchritte - 1, intMitte)
            Next intTeil

            sngGesamt_Dauer = oStart.sngKosten_Summe
            aoRoute_Optimal = lstRoute.ToArray
            Return True

        Catch ex As Exception
            TeamKernel.AppError.Message(ex, True)
            Return False
        Finally
            If Not oWetterWind Is Nothing Then oWetterWind.Dispose()
            If Not oWetterFlow Is Nothing Then oWetterFlow.Dispose()
            oWetterWind = Nothing
            oWetterFlow = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Initialisierung eines Abschnitts - QuasiKonstruktor für einen Abschnitt zw. 2 Waypoints
    ''' </summary>
    ''' <param name="intWP_Von">Nummer des ersten Waypoints</param>
    ''' <returns>Fehlercode</returns>
    Private Function InitTeilstueck(ByVal intWP_Von As Integer, ByVal oEngine As cEngine) As Boolean
        Dim nZähler_Schritt As Integer
        Dim nZähler_Option As Integer
        Dim vecStep As Microsoft.DirectX.Vector2

        Try

            ' A segment needs both intWP_Von and intWP_Von + 1, so the valid range is 0 to
            ' intWP - 2. intWP must not exceed the length of aPosWP.
            If intWP_Von < 0 Or intWP_Von > intWP - 2 Then
                Return False
            End If

            '  Von Nach 
            geoStart = aPosWP(intWP_Von).Position
            geoEnde = aPosWP(intWP_Von + 1).Position

            ' Array initialisieren
            ReDim aPosVertikal(nOptionen - 1)

            For nZähler_Option = 0 To nOptionen - 1
                aPosVertikal(nZähler_Option) = New cGeoPos
            Next nZähler_Option

            ' Direktroute | Schritte gleichmaeßig über die Distanz verteilen
            sngRWK_Direkt = geoStart.Rwk(geoEnde)
            sngDistanz_Direkt = geoStart.Distanz_Sm(geoEnde)

            ' This ensures at least one step per sea mile. A 250.6 sm segment raises 100 steps
            ' to 251. nSchritte is a field and is not reset here, so a long segment keeps the
            ' higher count for later segments until Init runs again.
            If nSchritte < sngDistanz_Direkt Then
                nSchritte = CInt(Math.Round(sngDistanz_Direkt))
            End If
            ' The cap limits the state matrix to 500 x nOptionen entries, which is 100,500
            ' objects with 201 options.
            nSchritte = Math.Min(nSchritte, 500)

            'Ablagehöhe wird festgelegt
            '---------------------------
            'Nur wenn bekannt
            If Not aPosWP(intWP_Von + 1).ZusatzInfo Is Nothing Then
                ' ZusatzInfo must convert to Single. Otherwise the exception ends in the Catch
                ' and the function returns False.
                sngAblageMax = CSng(aPosWP(intWP_Von + 1).ZusatzInfo)
            Else
                ' Without ZusatzInfo the side offset equals the direct distance, so the
                ' corridor is twice as wide as the segment is long.
                sngAblageMax = sngDistanz_Direkt
            End If

            ReDim aPosDirekt(nSchritte - 1)
            ' Zeilenschrittweite
            vecStep = cGeoPos.vecDelta_GeoSm(geoStart, geoEnde)
            ' Step point i lies at (i + 1) * vecStep. The first point is therefore one step
            ' from geoStart and the last one is geoEnde. With 10 sm and 100 steps the points
            ' are 0.1 sm apart.
            vecStep.X = vecStep.X / nSchritte
            vecStep.Y = vecStep.Y / nSchritte

            For nZähler_Schritt = 0 To nSchritte - 1

                ' DirektRoute als Linie entlang der Direktstrecke
                aPosDirekt(nZähler_Schritt) = New cGeoPos(geoStart.x + (geoEnde.x - geoStart.x) * (nZähler_Schritt + 1) / nSchritte, geoStart.y + (geoEnde.y - geoStart.y) * (nZähler_Schritt + 1) / nSchritte)
            Next nZähler_Schritt

            'Matrix Zustände initialisieren
            '-------------------------------
            ReDim aoZustand(nSchritte - 1, nOptionen - 1)
            For nZähler_Schritt = 0 To nSchritte - 1
                For nZähler_Option = 0 To nOptionen - 1
                    aoZustand(nZähler_Schritt, nZähler_Option) = New cZustand
                Next
            Next

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Evtl Ladedaten von Streckenwetter aus GeoTime laden
    ''' </summary>
    ''' <returns>Fehlercode</returns>
    Private Function LoadWetter(ByRef udtRoutenOptParam() As cWetter.structRoutenOptDaten, ByRef udtRoutenOptFlow() As cWetter.structRoutenOptDaten) As Boolean

        'Boxstreckenausdehujng anpassen für GeoTime
        '------------------------------------------
        Dim oBoxVon As New cGeoPos(Math.Min(aPosVertikal(0).x, aPosVertikal(aPosVertikal.GetUpperBound(0)).x), Math.Max(aPosVertikal(0).y, aPosVertikal(aPosVertikal.GetUpperBound(0)).y))
        Dim oBoxBis As New cGeoPos(Math.Max(aPosVertikal(0).x, aPosVertikal(aPosVertikal.GetUpperBound(0)).x), Math.Min(aPosVertikal(0).y, aPosVertikal(aPosVertikal.GetUpperBound(0)).y))

        If Not blnWindConstant Then

            ' Without loaded time data nothing is requested and False is returned.
            If oWetterWind.Time Is Nothing Then Return False
            If Not oWetterWind.LoadRoutenOptDaten(oBoxVon, oBoxBis, udtRoutenOptParam) Then Return False

        End If
        If Not blnFlowConstant Then

            If oWetterFlow.Time Is Nothing Then Return False
            ' Eigene Box, LoadRoutenOptDaten erweitert die übergebene um die Gitterweite
            Return oWetterFlow.LoadRoutenOptDaten(New cGeoPos(oBoxVon.x, oBoxVon.y), New cGeoPos(oBoxBis.x, oBoxBis.y), udtRoutenOptFlow)

        End If

        ' When wind and flow are both constant there is nothing to load, and the result is
        ' True.
        Return True

    End Function

    Private Sub CalcWetter(ByVal oGeoPos As cGeoPos, ByRef oZustand As cZustand, ByRef udtRoutenOptParam() As cWetter.structRoutenOptDaten, ByRef udtRoutenOptFlow() As cWetter.structRoutenOptDaten)

        If blnWindConstant Then

            oZustand.sngWindRWK = sngWindKonstant_RWK
            oZustand.sngWindV = sngWindKonstant_V

        Else

            If oWetterWind.Time Is Nothing Then Exit Sub

            oWetterWind.Calc(udtRoutenOptParam, oGeoPos, oZustand.datTime, oZustand.sngWindV, oZustand.sngWindRWK)

        End If

        If blnFlowConstant Then

            oZustand.sngFlowRWK = sngFlowKonstant_RWK
            oZustand.sngFlowV = sngFlowKonstant_V

        Else

            If oWetterFlow.Time Is Nothing Then Exit Sub

            oWetterFlow.Calc(udtRoutenOptFlow, oGeoPos, oZustand.datTime, oZustand.sngFlowV, oZustand.sngFlowRWK)

        End If
        ' DoEvents lets the UI process input during the calculation, including setting Cancel.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' DB Wetter in Bereich prüfen
    ''' </summary>
    Private Function CheckWetter(ByVal oWetter As cWetter, ByVal datStart As Date) As Boolean

        Dim datTime_von As Date
        Dim datTime_bis As Date

        ' Only a source that is not set as constant is checked. FlowFile decides which of the
        ' two flags applies.
        If (oWetter.FlowFile And Not blnFlowConstant) Or (Not oWetter.FlowFile And Not blnWindConstant) Then

            Dim strWetterTyp As String
            If oWetter.FlowFile Then
                strWetterTyp = My.Resources.Stroemung
            Else
                strWetterTyp = My.Resources.Wind_Text
            End If
            strWetterTyp = My.Resources.RouteOpt_Wetter_fehlt.Replace("%i", strWetterTyp)

            'Prüfen ob vorhanden
            If Not oWetter.getTimeRange(datTime_von, datTime_bis) Then
                ' Without any time range the placeholders are filled with dashes before the
                ' message.
                strWetterTyp = strWetterTyp.Replace("%VON", "-------")
                strWetterTyp = strWetterTyp.Replace("%BIS", "-------")
                BelneNix.Msg_DK.Message(strWetterTyp, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Return False
            End If

            'Prüfen ob im Bereich
            If datTime_von <= datStart And datTime_bis >= datStart Then
                'Laden vorbereiten (versuche im Bereich ab Start (von hier weg: Flotten!))
                oWetter.LoadDB_Time()
            Else
                strWetterTyp = strWetterTyp.Replace("%VON", datTime_von.ToString("dd.MM.yyyy HH:mm"))
                strWetterTyp = strWetterTyp.Replace("%BIS", datTime_bis.ToString("dd.MM.yyyy HH:mm"))
                BelneNix.Msg_DK.Message(strWetterTyp, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Return False
            End If

        End If

        ' A constant source, or one whose data covers the start, passes.
        Return True
    End Function

    Public Property Cancel() As Boolean
        Get
            Return blnCancel
        End Get
        Set(ByVal Value As Boolean)
            blnCancel = Value
        End Set
    End Property

    Public ReadOnly Property OptRouten_Punkte() As cRouteOpt_Punkt()
        Get
            Return aoRoute_Optimal
        End Get
    End Property

    Public ReadOnly Property TrackPts() As cGeoPos()
        Get
            ' A route must exist before this is read, because aoRoute_Optimal starts as
            ' Nothing.
            Dim aoGeoPos_Track(aoRoute_Optimal.Length - 1) As cGeoPos

            For i As Integer = 0 To aoRoute_Optimal.Length - 1
                ' The points are new objects, so callers cannot change the stored route
                ' through them.
                aoGeoPos_Track(i) = New cGeoPos(aoRoute_Optimal(i).geoPos.x, aoRoute_Optimal(i).geoPos.y)
            Next

            Return aoGeoPos_Track
        End Get
    End Property

    ''' <summary>
    ''' Liefert Ablage in seitliche Richtung. Langen als Array aufbauen falls 
    ''' ZusatzInfo im Punkt für Streckensegmente unterschiedlicher langen enthhalten
    ''' enthalten soll. 02.08.2010
    ''' </summary>
    ''' <returns>Länge des Ablagekreises in Seemeilen</returns>
    Private Function getMaxLen_Vertikal() As Single
        Return sngAblageMax
    End Function

    Private Function calcPosVertikal(ByVal intSchritt As Integer) As Boolean
        Dim nZähler_Option As Integer
        Dim sngAngle As Single
        Dim sngAbstand As Single
        Dim sngX As Single
        Dim geoPos_Vertikal As cGeoPos
        Dim sngRWK As Single = sngRWK_Direkt

        ' RWK Wenn nicht letzter Schritt - Vorsicht - letzter Punkt im Schritt = 0 = erster Punkt von nächstem Schritt
        If intSchritt < nSchritte - 1 Then
            ' The course is taken along the direct line to the next step point. The last step
            ' measures towards geoEnde instead.
            sngRWK = aPosDirekt(intSchritt).Rwk(aPosDirekt(intSchritt + 1))
        Else
            sngRWK = aPosDirekt(intSchritt).Rwk(geoEnde)
        End If

        ' Punkte vertikal positionieren
        For nZähler_Option = 0 To nOptionen - 1

            ' A cancel during this loop returns False and leaves aPosVertikal partly updated
            ' for this step.
            If blnCancel Then
                Return False
            End If

            ' Winkel vertikal bestimmen -> immer 90 Grad zur Direktroute
            If nZähler_Option < (nOptionen - 1) / 2 Then
                sngAngle = sngRWK - 90
            Else
                sngAngle = sngRWK + 90
            End If

            ' Abstand angle bestimmen (0 - 1 Range)
            sngX = Math.Abs(nZähler_Option - (nOptionen - 1) / 2)
            ' Abstand angle in echte Distanz umrechnen
            If nOptionen > 1 Then
                ' Offset = AblageMax * 2 / (nOptionen - 1) * |index - centre|. With AblageMax
                ' 5 sm and 201 options the spacing is 0.05 sm, and options 0 and 200 lie 5 sm
                ' to either side, so the corridor is 2 * AblageMax wide.
                sngAbstand = getMaxLen_Vertikal() * 2 / (nOptionen - 1) * sngX
            Else
                sngAbstand = 0
            End If

            ' A new position is built so that Move_Pos does not shift the point stored in
            ' aPosDirekt.
            geoPos_Vertikal = New cGeoPos(aPosDirekt(intSchritt).x, aPosDirekt(intSchritt).y)
            geoPos_Vertikal.Move_Pos(sngAngle, sngAbstand)
            ' Only x and y are overwritten. The cGeoPos objects in aPosVertikal are created
            ' once per segment and reused for every step.
            aPosVertikal(nZähler_Option).x = geoPos_Vertikal.x
            aPosVertikal(nZähler_Option).y = geoPos_Vertikal.y

        Next nZähler_Option
        Return True
    End Function

    ''' <summary>
    ''' Ausrechnen der Distanz und Dauer von Punkt zu Punkt
    ''' </summary>
    ''' <param name="oPos_von">Startpunkt</param>
    ''' <param name="oPos_nach">Endpunkt</param>
    ''' <param name="intSchritt">Nummer des Abschnitts von Start zu Wegpunkt 1</param>
    ''' <param name="intOptionNr">Nummer der Verzweigung (links und rechts der Direktroute)</param>
    ''' <param name="datTime">Zeit des abgehenden Punkts</param>
    ''' <param name="sngRWKZumWind_vorher">Der Kurswinkel zum Wind vor dem Schritt (um Wende
    ''' mit Penalty zu belegen (langsamer)</param>
    ''' <param name="sngDauer">Dauer der Streckenabschnitts</param>
    ''' <param name="sngVSchiff">Geschwindigkeit des Schiffes über Grund</param>
    ''' <param name="sngRWKZumWind">RWK Zum Wind</param>
    ''' <param name="sngVWind">V Wind</param>
    ''' <param name="sngPhiWind">RWK Wind</param>
    ''' <param name="sngVFlow">V Strömung</param>
    ''' <param name="sngPhiFlow">RWK Strömung</param>
    ''' <returns>True wenn Verbindung durchlässt</returns>
    ''' <remarks>Alle gegen eigentliche Windrichtung ist U für Direction 
    ''' weil Inverted. OpenGl ist aber normal somit wird RWK*-1 verrechnet</remarks>
    Private Function calcZustandswechsel(ByVal oPos_von As cGeoPos, ByVal oPos_nach As cGeoPos, _
        ByVal intSchritt As Integer, ByVal intOptionNr As Integer, ByVal datTime As DateTime, _
        ByVal sngRWKZumWind_vorher As Single, ByRef sngDauer As Single, _
        ByRef sngVSchiff As Single, ByRef sngRWKZumWind As Single, _
        ByVal sngVWind As Single, ByVal sngPhiWind As Single, ByVal sngVFlow As Single, _
        ByVal sngPhiFlow As Single) As Boolean

        Dim sngDistanz As Single
        Dim sngRWK As Single

        Dim blnValid As Boolean = True
        'Bei Abbruchverlangen aussteigen und Ergebnis != gesuchtes Ergebnis -> Aus For-Schleife und aus Option
        If blnCancel Then
            Return False
        End If

        sngDistanz = oPos_von.Distanz_Sm(oPos_nach)

        ' RWK zum Ziel
        sngRWK = oPos_von.Rwk(oPos_nach)

        'RWK zum Wind | *-1 wegen inverted
        sngRWKZumWind = sngPhiWind - sngRWK

        'Cut oder Map?
        sngRWKZumWind = (sngRWKZumWind Mod 360)

        If sngRWKZumWind > 180 Then
            sngRWKZumWind = sngRWKZumWind - 360
        ElseIf sngRWKZumWind < -180 Then
            sngRWKZumWind = sngRWKZumWind + 360
        End If

        If Math.Abs(sngRWKZumWind) > 60 And Math.Abs(sngRWKZumWind) < 80 Then
            Dim i As Integer = 0
        End If
        'Rechnet V über grund auch bei Strömungslage aus | RWKZumWind im Gradmaß
        sngVSchiff = oPolardiagramm.CalcVSchiff(sngVWind, Math.Abs(sngRWKZumWind))

        'Hier die Strömung aufrechnen (Neuer RWK)
        If sngVFlow <> 0 Then

            ' sngPhiFlow is ByVal, so making it relative to the course does not change the
            ' caller's value.
            sngPhiFlow = sngPhiFlow - sngRWK

            ' Rechnen mit Streckeneinschränkung über Stroemung
            sngVSchiff = CSng(Math.Sqrt(Math.Pow(sngVSchiff, 2) + Math.Pow(sngVFlow, 2)))

            sngDistanz = sngDistanz * CSng(Math.Tan(TeamKernel.TeamTools.GradToRad(sngPhiFlow)))

        End If

        'Meiden invalider Segmente -> Punkt sngDauer und sngVSchiff stehen bleiben 0
        ' Dauer wird verworfen wenn 0
        If sngDistanz < 0 Then
            'Distanz darf nicht neg. sein        
        ElseIf sngVSchiff = 0 Then
            'Fall distanz =0 ergibt Ok
            'Punktauswahl langsamer als Zuwegstrecke -> In beiden Fällen verwerfen
        Else

            sngDauer = sngDistanz / sngVSchiff
            If sngDauer < 0 Then
                Dim intDebug As Integer = 0
            End If
            ' Nach Kursrichtungswechsel sngRWK bei sngRWKZum Wind +-90 ... 0 und neuer RWK / -Wind überstrichen wurde
            If sngRWKZumWind > -90 And sngRWKZumWind < 0 Then
                'Wenn übers Bug gekreuzt
                If sngRWKZumWind_vorher > 0 And sngRWKZumWind_vorher < 90 Then
                    'Kurswechsel
                    sngDauer = sngDauer + csngPenaltyWende_Sek / 3600
                End If
            ElseIf sngRWKZumWind > 0 And sngRWKZumWind < 90 Then
                'Wenn übers Bug gekreuzt
                If sngRWKZumWind_vorher > -90 And sngRWKZumWind_vorher < 0 Then
                    'Kurswechsel
                    sngDauer = sngDauer + csngPenaltyWende_Sek / 3600
                End If
            End If

            Return blnValid
        End If

        ' Nothing in a Boolean function yields False. A negative distance or zero speed
        ' therefore rejects the segment, and sngDauer keeps whatever value the caller passed
        ' in.
        Return Nothing

    End Function

End Class
