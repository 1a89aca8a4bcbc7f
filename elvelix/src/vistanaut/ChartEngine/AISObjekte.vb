' Draws AIS vessel targets on the DirectX chart and holds the decoded AIS report data behind them.
' cAISObject stores the message fields, their receive timestamps and a movement status derived
' from them, and turns coded values into display text. cAISSchiff extends it: its constructor
' subscribes to the engine's map-change and render events and caches the ship's pixel position. On
' each render pass for its layer it draws a selection marker, one of several shared models chosen
' by distance and status, a heading line scaled by speed, and the ship name. The course, speed and
' position setters update the line and request a redraw only when AutoUpdate is set, and Dispose
' detaches the handlers again.
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Config
Imports TeamKernel.TeamTools
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine

    Public Class cAISSchiff
        Inherits cAISObject
        ''' <summary>
        ''' On_Render ignores every render event whose layer number differs from this value, so the
        ''' ship is drawn in exactly one pass.
        ''' </summary>
        Private Const cintEbene As Integer = 3 ' = Zeichenreihenfolge
        ''' <summary>
        ''' Despite its name, this value is used in isPixelPos as the half-width, in pixels, of the
        ''' hit box around the ship.
        ''' </summary>
        Private Const csngVorausZeit_Minuten As Single = 10
        ''' <summary>
        ''' Heading line length in pixels before halving, reached when speed equals the reference
        ''' speed. See VueG.
        ''' </summary>
        Private Const csngLen_Voraus_Pix As Single = 512
        ''' <summary>
        ''' Radius in nautical miles around the engine's reference point. Ships inside it are drawn
        ''' with the ImUmkreis model, whatever their status.
        ''' </summary>
        Private Const csngUmkreisSM As Single = 1
        ' ==================================================================================================
        ' = schaltet Ausgabe -----------------------------------------------------------------------------
        Private blnAktiv As Boolean = False
        ' ==================================================================================================
        ' = Farben zu Schiff ------------------------------------------------------------------------------------
        Private colDefaultVoraus As Color = Color.Black
        ''' <summary>
        ''' Day-mode colours. Update_LineColor copies them, with alpha 100, into the working colours
        ''' below.
        ''' </summary>
        Private colDefaultTurnRate As Color = Color.Blue
        Private colDefaultText As Color = Color.Black
        '
        Private colNachtVoraus As Color = Color.LightGray
        ''' <summary>
        ''' Night-mode counterparts, chosen when cEngine.isNachsichtmodus is set.
        ''' </summary>
        Private colNachtTurnRate As Color = Color.Azure
        Private colNachtText As Color = Color.LightGray
        '
        Private colVoraus As Color = colDefaultVoraus
        ''' <summary>
        ''' Working colours actually used for drawing. They are rewritten by Update_LineColor.
        ''' </summary>
        Private colTurnRate As Color = colDefaultTurnRate
        Private colText As Color = colDefaultText
        ' ==================================================================================================
        ' = übernommene Objekte ============================================================================
        Private oEngine As cEngine
        ''' <summary>
        ''' The models are handed in by the caller. Dispose only drops these references and does not
        ''' dispose the models.
        ''' </summary>
        Private oModel_Select As cModelWPMarkierung3D = Nothing
        Private oModel_Bewegung As cModelAISSchiff = Nothing
        Private oModel_oBewegung As cModelAISSchiff = Nothing
        Private oModel_Unklar As cModelAISSchiff = Nothing
        Private oModel_ImUmkreis As cModelAISSchiff = Nothing
        ' ==================================================================================================
        ' = Position und Zoomfaktor ========================================================================
        Private sngZoomfaktor As Single = 1
        Private sngGroesseFaktor As Single = 1
        Private posGeo As cGeoPos
        ''' <summary>
        ''' Reference speed that maps to the full line length. Set it through V_Bezug so the line is
        ''' recomputed.
        ''' </summary>
        Private sngV_Bezug As Single = 25
        ''' <summary>
        ''' When True, the KueG, VueG and Position setters request an engine redraw themselves.
        ''' Otherwise the caller must call Update.
        ''' </summary>
        Private blnAutoUpdate As Boolean = False
        Private blnSelected As Boolean = False
        '
        Private posPix As cPixPos
        Private blnDisposed As Boolean = False
        ' ==================================================================================================
        ' = Darstellungsobjekte ============================================================================
        Private oLine_Voraus As cLine_3D
        ''' <summary>
        ''' Tracks which colour mode the line and text were last built for, so On_Render can detect
        ''' a day/night switch. It starts False, so a ship created in night mode is rebuilt on its
        ''' first render.
        ''' </summary>
        Private oText As cText3D
        ' ==================================================================================================
        Private blnNachtsicht As Boolean = False
        ' ==================================================================================================
        ' = KONSTRUKTOR etc. ========================================================================================
        Public Sub New(ByVal engine As cEngine, ByVal oModelSchiff_Bewegung As cModelAISSchiff, ByVal oModelSchiff_oBewegung As cModelAISSchiff, ByVal oModelSchiff_Unklar As cModelAISSchiff, ByVal oModelSchiff_ImUmkreis As cModelAISSchiff, ByVal oModelSchiff_Select As cModelWPMarkierung3D)
            ' oEngine is still Nothing here, so Update_PixelPos returns early. The pixel position
            ' is computed by the call at the end of the constructor.
            Position = New cGeoPos(0, 0)
            posPix = New cPixPos(0, 0)
            oEngine = engine
            oModel_Bewegung = oModelSchiff_Bewegung
            oModel_oBewegung = oModelSchiff_oBewegung
            oModel_Unklar = oModelSchiff_Unklar
            oModel_ImUmkreis = oModelSchiff_ImUmkreis
            oModel_Select = oModelSchiff_Select

            ' Order matters. Update_LineColor creates the heading line, which the KueG and VueG
            ' setters dereference, and the final Update_PixelPos pushes the position into the line
            ' and text that now exist.
            InitEngine()
            Update_LineColor()
            InitText()
            Update_PixelPos()

        End Sub

        Public Sub New(ByVal geoPos As cGeoPos, ByVal engine As cEngine, ByVal oModelSchiff_Bewegung As cModelAISSchiff, ByVal oModelSchiff_oBewegung As cModelAISSchiff, ByVal oModelSchiff_Unklar As cModelAISSchiff, ByVal oModelSchiff_ImUmkreis As cModelAISSchiff, ByVal oModelSchiff_Select As cModelWPMarkierung3D)
            Position = geoPos
            posPix = New cPixPos(0, 0)
            oEngine = engine
            oModel_Bewegung = oModelSchiff_Bewegung
            oModel_oBewegung = oModelSchiff_oBewegung
            oModel_Unklar = oModelSchiff_Unklar
            oModel_ImUmkreis = oModelSchiff_ImUmkreis
            oModel_Select = oModelSchiff_Select

            InitEngine()
            ' The position is assigned again now that oEngine is set, so the pixel position is
            ' computed against the map. The final Update_PixelPos then passes it to the line and
            ' text.
            Position = geoPos
            Update_LineColor()
            InitText()
            Update_PixelPos()

        End Sub

        Private Sub InitEngine()
            ' Both handlers stay attached until Dispose removes them, so the engine keeps this
            ' object reachable until then.
            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
        End Sub

        Private Sub InitLines()
            ' The line is recreated rather than recoloured, because its colour is fixed when it is
            ' constructed.
            If oLine_Voraus IsNot Nothing Then oLine_Voraus.Dispose()
            oLine_Voraus = New cLine_3D(oEngine, colVoraus, 2)
        End Sub

        Private Sub InitText()
            If oText IsNot Nothing Then oText.Dispose()
            Dim oFont As Font = cEngine.Font3D(12, FontStyle.Bold)
            ' A single space is used as placeholder text. The real name is set in On_Render only
            ' when it differs from the current text.
            oText = New cText3D(oEngine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), ObjCoordRef.chart_coord, oFont, 9, " ", Color.Black, 0.1!)
            oText.AlphaRotation = ObjAlphaRotation.chartUpDirection
            oText.alignObject = ContentAlignment.MiddleCenter
        End Sub
        Public ReadOnly Property ID() As Long
            Get
                ' Returns the MMSI field, which is -1 until a message has set it.
                Return lngMMSIUserID
            End Get
        End Property
        Public Property AutoUpdate() As Boolean
            Get
                Return blnAutoUpdate
            End Get
            Set(ByVal value As Boolean)
                blnAutoUpdate = value
            End Set
        End Property

        Public Sub Update()
            ' Forces a redraw regardless of AutoUpdate.
            oEngine.setUpdateFlag()
        End Sub

        Public Property KueG() As Single
            Get
                Return sngKueG
            End Get
            Set(ByVal Value As Single)
                sngKueG = Value
                ' The line's rotation is the angle that cGeoPos.Winkel_von_RWK derives from the
                ' course over ground.
                oLine_Voraus.Alpha = cGeoPos.Winkel_von_RWK(sngKueG)
                If blnAutoUpdate Then oEngine.setUpdateFlag()
            End Set
        End Property

        Public WriteOnly Property V_Bezug() As Single
            Set(ByVal Value As Single)
                sngV_Bezug = Value
                ' Reassigning the current speed reruns the VueG setter, so the line length follows
                ' the new reference.
                VueG = sngVueG
            End Set
        End Property

        Public Property VueG() As Single
            Get
                Return sngVueG
            End Get
            Set(ByVal value As Single)
                sngVueG = value
                Dim sgnLen As Single = 0
                ' Length = 512 × (speed / reference) × 0.5. Example: 12.5 kn at a reference of 25
                ' gives 0.5 × 512 × 0.5 = 128 pixels. A reference of zero or less gives a
                ' zero-length line.
                If sngV_Bezug > 0 Then sgnLen = sngVueG / sngV_Bezug
                Dim sngLen_Pix As Single = csngLen_Voraus_Pix * sgnLen
                sngLen_Pix = 0.5! * sngLen_Pix
                oLine_Voraus.Len_Pixel = sngLen_Pix
                If blnAutoUpdate Then oEngine.setUpdateFlag()
            End Set
        End Property

        Public Property Aktiv() As Boolean
            Get
                Return blnAktiv
            End Get
            Set(ByVal value As Boolean)
                blnAktiv = value
            End Set
        End Property

        Public Property Selected() As Boolean
            Get
                Return blnSelected
            End Get
            Set(ByVal value As Boolean)
                ' A redraw is requested only when the value actually changes, so setting the same
                ' value repeatedly costs nothing.
                Dim blnRedraw As Boolean = blnSelected <> value
                blnSelected = value
                If blnRedraw Then oEngine.setUpdateFlag()
            End Set
        End Property

        Public Property Position() As cGeoPos
            Get
                Return posGeo
            End Get
            Set(ByVal value As cGeoPos)
                ' A non-Nothing value is copied into a new cGeoPos, so later changes to the
                ' caller's object do not move the ship.
                If value Is Nothing Then
                    posGeo = value
                Else
                    posGeo = New cGeoPos(value.x, value.y)
                End If
                Update_PixelPos()
                If blnAutoUpdate Then oEngine.setUpdateFlag()
            End Set
        End Property

        Public ReadOnly Property PixPosition() As cPixPos
            Get
                Return posPix
            End Get
        End Property

        Public Function isPixelPos(ByVal posPix_Check As cPixPos) As Boolean
            ' Strict comparisons give an open ±10 pixel box. With the ship at (100,100), a check
            ' at (109,95) matches but (110,100) does not.
            If posPix.x > (posPix_Check.x - csngVorausZeit_Minuten) And posPix.x < (posPix_Check.x + csngVorausZeit_Minuten) Then
                If posPix.y > (posPix_Check.y - csngVorausZeit_Minuten) And posPix.y < (posPix_Check.y + csngVorausZeit_Minuten) Then
                    Return True
                End If
            End If
            Return False
        End Function

        Private Sub Update_PixelPos()
            If oEngine Is Nothing Then Exit Sub
            ' Convert the geographic position to screen pixels and pass the result to the line and
            ' the text. The text is placed at z = -1.
            posPix = oEngine.mapPix_Geo(Position)
            If oLine_Voraus IsNot Nothing Then oLine_Voraus.Pos_Pixel = posPix
            If oText IsNot Nothing Then oText.Pos_Pixel = New Vector3(posPix.x, posPix.y, -1.0!)
        End Sub

        Private Sub Update_LineColor()
            ' Every colour gets alpha 100 of 255, so the lines and text are drawn semi-transparent
            ' in both modes.
            If cEngine.isNachsichtmodus Then
                colVoraus = Color.FromArgb(100, colNachtVoraus)
                colTurnRate = Color.FromArgb(100, colNachtTurnRate)
                colText = Color.FromArgb(100, colNachtText)
            Else
                colVoraus = Color.FromArgb(100, colDefaultVoraus)
                colTurnRate = Color.FromArgb(100, colDefaultTurnRate)
                colText = Color.FromArgb(100, colDefaultText)
            End If
            Call InitLines()
        End Sub

        Private Sub On_MapChanged(ByVal sender As Object)
            ' After a map change, reapplying the speed recomputes the line length and
            ' Update_PixelPos moves everything to the new screen position.
            VueG = sngVueG
            Update_PixelPos()
        End Sub

        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If oEngine Is Nothing Then Exit Sub
            ' Guards in order: wrong layer, output switched off, no valid position flag, or
            ' position outside the visible map. Any of these skips all drawing for this ship.
            If intEbene <> cintEbene Then Exit Sub
            If Not blnAktiv Then Exit Sub
            If Not blnPosValid Then Exit Sub
            If Not oEngine.isPositioninMap(Position) Then Exit Sub
            ' On a day/night switch the line is rebuilt, so its heading angle, length and pixel
            ' position are set on it again.
            If cEngine.isNachsichtmodus <> blnNachtsicht Then
                blnNachtsicht = cEngine.isNachsichtmodus
                Update_LineColor()
                oLine_Voraus.Alpha = cGeoPos.Winkel_von_RWK(sngKueG)
                VueG = sngVueG
                Update_PixelPos()
            End If

            ' ===================================================================================
            ' = Select Modell ===================================================================
            If blnSelected Then
                ' The selection marker is drawn first, at z = 0, under the ship model.
                oModel_Select.Pos_Pixel = New Vector3(posPix.x, posPix.y, 0)
                oModel_Select.Draw()
            End If

            ' ===================================================================================
            ' = Objekt ermitteln / ausgeben =====================================================
            Dim oModel As c3DObjekt = Nothing
            ' Proximity takes precedence. Otherwise Status chooses the model: moving, anchored, or
            ' unknown when dynamic data has timed out.
            If oEngine.geoRefpunkt.Distanz_Sm(Position) <= csngUmkreisSM Then
                oModel = oModel_ImUmkreis
            Else
                Select Case Status
                    Case enumStatus.enumStatus_InBewegung
                        oModel = oModel_Bewegung
                    Case enumStatus.enumStatus_VorAnker
                        oModel = oModel_oBewegung
                    Case enumStatus.enumStatus_Unbekannt
                        oModel = oModel_Unklar
                End Select
            End If
            ' The shared model is repositioned, rotated to the course and scaled to 0.6 before
            ' each draw, since the same instance serves every ship of that kind.
            oModel.Zoomfaktor = 0.6!
            oModel.Betta = sngKueG
            oModel.Pos_Pixel = New Vector3(posPix.x, posPix.y, 0)
            oModel.Draw()

            ' ===================================================================================
            ' = KUrs Line =======================================================================
            oLine_Voraus.Draw()

            ' ===================================================================================
            ' = Name, Entfernung etc. ===========================================================
            Dim strName As String = " "
            ' A blank ship name leaves strName as a single space, which trims to empty, so no
            ' label is drawn.
            If strSchiffsname.Trim <> "" Then strName = strSchiffsname
            If strName.Trim = "" Then
            Else
                ' The text is only reassigned when the name changed, and the colour follows the
                ' current day/night mode.
                If oText.Text <> strName Then oText.Text = strName
                oText.Color = colText
                oText.Draw()
            End If

        End Sub

        Public Sub Dispose()
            If blnDisposed Then Exit Sub
            ' Failures while detaching handlers or disposing the line and text are swallowed. The
            ' model references are cleared afterwards in any case.
            Try
                RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
                RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
                If oLine_Voraus IsNot Nothing Then
                    oLine_Voraus.Dispose()
                    oLine_Voraus = Nothing
                End If
                If oText IsNot Nothing Then
                    oText.Dispose()
                    oText = Nothing
                End If

            Catch ex As Exception

            End Try

            oModel_Bewegung = Nothing
            oModel_oBewegung = Nothing
            oModel_Unklar = Nothing
            oModel_Select = Nothing

        End Sub

    End Class

    ''' <summary>
    ''' Plain container for one AIS target's decoded message fields, with timestamps for the dynamic
    ''' and static parts and helpers that derive status and display texts.
    ''' </summary>
    Public Class cAISObject
#Region "Variablen"
        Private Const clngTimeoutData1 As Integer = 3 * 60 * 1000 + 10000    ' = 190 Sekunden
        Private Const clngTimeoutData2 As Integer = 6 * 60 * 1000 + 10000    ' = 370 Sekunden
        ''' <summary>
        ''' Valid and the DynamicData and StaticData flags are only stored here. Other code sets and
        ''' reads them.
        ''' </summary>
        Private blnValid As Boolean
        ''' <summary>
        ''' Both timestamps are set to UTC now in the constructor, so the timeouts count from
        ''' creation until the first update.
        ''' </summary>
        Private datTimestamp_Dynamic As Date
        Private datTimestamp_Static As Date
        Private blnDynamicData As Boolean = False
        Private blnStaticData As Boolean = False

        ' ###################################################################################
        ' ===================================================================================
        ' = Diese Daten bilden unabhängig vom Empfangsmodul Nachrichten ab ==================
        ' = Vorschlag von http://www.sealang.net/onlinedictionary/ais.htm ===================
        Public intID As Integer
        ' ===================================================================================
        ' = System Data =====================================================================
        Public lngMMSIUserID As Long
        Public intRepeatIndicator As Integer
        ' ===================================================================================
        ' = Own Ship Data ===================================================================
        Public intNavigationalStatus As Integer     ' --> Navigation System
        Public sngRateOfTurn As Single
        Public sngVueG As Single
        Public intPositionAccuracy As Integer       ' --> Position
        Public sngLaenge As Single
        Public sngBreite As Single
        Public blnPosValid As Boolean
        Public sngKueG As Single
        Public sngTrueHeading As Single
        Public intUTCSecond As Integer
        Public blnRAIMFlag As Boolean
        Public intCommunicationState As Integer     ' --> Communication State
        Public xUTC As Object
        ' ===================================================================================
        ' = Static and Voyage related Data ==================================================
        Public intAIS_Version As Integer = -1
        Public lngIMO_Nummer As Long = 0
        Public strRufzeichen As String = ""
        Public strSchiffsname As String = ""
        Public intSchiffstyp As Integer = -1
        Public lngAbmessungen As Long = -1
        Public intArt_PosGeraet As Integer = -1                ' Arpa, GPS, DGPS...
        Public strETA_UTC As String = ""
        Public intTiefgang As Integer = -1
        Public strBestimmungsort As String = ""
        ' ===================================================================================
#End Region
        Public Sub New()
            blnDynamicData = False
            blnStaticData = False
            intID = -1
            lngMMSIUserID = -1
            blnValid = False
            blnDynamicData = False
            blnStaticData = False
            datTimestamp_Dynamic = Date.UtcNow
            datTimestamp_Static = Date.UtcNow
        End Sub

        Public Property Valid() As Boolean
            Get
                Return blnValid
            End Get
            Set(ByVal value As Boolean)
                blnValid = value
            End Set
        End Property
        '
        Public Sub UpdateTimestamp_Dynamic()
            datTimestamp_Dynamic = Date.UtcNow
        End Sub
        '
        Public Property Timestamp_Dynamic() As Date
            Get
                Return datTimestamp_Dynamic
            End Get
            Set(ByVal Value As Date)
                datTimestamp_Dynamic = Value
            End Set
        End Property
        '
        Public Sub UpdateTimestamp_Static()
            datTimestamp_Static = Date.UtcNow
        End Sub
        '
        Public Property Timestamp_Static() As Date
            Get
                Return datTimestamp_Static
            End Get
            Set(ByVal Value As Date)
                datTimestamp_Static = Value
            End Set
        End Property

        Public Function isTimeout_1() As Boolean
            ' Whole seconds since the last dynamic update, times 1000, compared with the limit. At
            ' 190 s the result is 190000 and is not a timeout, while 191 s is.
            If DateDiff("s", datTimestamp_Dynamic, Date.UtcNow) * 1000 > clngTimeoutData1 Then Return True
            Return False
        End Function

        Public Function isTimeout_2() As Boolean
            ' Same test as isTimeout_1 with the longer limit. Both look only at the dynamic
            ' timestamp.
            If DateDiff("s", datTimestamp_Dynamic, Date.UtcNow) * 1000 > clngTimeoutData2 Then Return True
            Return False
        End Function

        Public ReadOnly Property Timestamp() As Date
            Get
                Dim dat As Date
                ' Uses the newer of the two receive times, converted from UTC to the configured
                ' time zone for display.
                If datTimestamp_Static > datTimestamp_Dynamic Then
                    dat = datTimestamp_Static
                Else
                    dat = datTimestamp_Dynamic
                End If
                Return UTCToDatesetting(dat, clsDaten.ZeitzoneKennung)
            End Get
        End Property

        Public ReadOnly Property ObjectID() As Long
            Get
                Return lngMMSIUserID
            End Get
        End Property

        Public Property DynamicData() As Boolean
            Get
                Return blnDynamicData
            End Get
            Set(ByVal value As Boolean)
                blnDynamicData = value
            End Set
        End Property

        Public Property StaticData() As Boolean
            Get
                Return blnStaticData
            End Get
            Set(ByVal value As Boolean)
                blnStaticData = value
            End Set
        End Property

        Public Function Navigationsstatus_Text() As String
            ' Maps navigational status codes 0 to 15 to text. Codes 9 and 10 get an HSC or WIG
            ' suffix, 11 to 14 show their number, and anything else returns dashes.
            If intNavigationalStatus = 0 Then Return My.Resources._AISNavStat_InFahrtMotor
            If intNavigationalStatus = 1 Then Return My.Resources._AISNavStat_VorAnker
            If intNavigationalStatus = 2 Then Return My.Resources._AISNavStat_NichtUnterKommando
            If intNavigationalStatus = 3 Then Return My.Resources._AISNavStat_EingeschraenktManoevrierfaehig
            If intNavigationalStatus = 4 Then Return My.Resources._AISNavStat_DurchTiefgangBeschraenkt
            If intNavigationalStatus = 5 Then Return My.Resources._AISNavStat_Festgemacht
            If intNavigationalStatus = 6 Then Return My.Resources._AISNavStat_AufGrund
            If intNavigationalStatus = 7 Then Return My.Resources._AISNavStat_BeimFischfang
            If intNavigationalStatus = 8 Then Return My.Resources._AISNavStat_InFahrtSegel
            If intNavigationalStatus = 9 Then Return My.Resources._AISNavStat_WertReserviert & " (HSC)"
            If intNavigationalStatus = 10 Then Return My.Resources._AISNavStat_WertReserviert & " (WIG)"
            If intNavigationalStatus = 11 Or intNavigationalStatus = 12 Or intNavigationalStatus = 13 Or intNavigationalStatus = 14 Then Return My.Resources._AISNavStat_WertReserviert & " (" & intNavigationalStatus.ToString & ")"
            If intNavigationalStatus = 15 Then Return My.Resources._AISNavStat_NichtDefiniert
            Return "-------"
        End Function

        Public ReadOnly Property Status() As enumStatus
            Get
                ' Stale dynamic data overrides everything and is reported as unknown, which
                ' On_Render draws with the Unklar model.
                If isTimeout_1() = True Then Return enumStatus.enumStatus_Unbekannt
                Select Case intNavigationalStatus
                    Case 0, 8
                        Return enumStatus.enumStatus_InBewegung
                    Case 1, 5, 6
                        Return enumStatus.enumStatus_VorAnker
                    Case Else
                        ' Codes with no fixed mapping, such as 3 or 15, are decided by speed: any
                        ' speed above zero counts as moving, and zero or less as anchored.
                        If sngVueG > 0.0! Then Return enumStatus.enumStatus_InBewegung
                        Return enumStatus.enumStatus_VorAnker
                End Select
            End Get
        End Property

        Public Function PositionAccuracy_Text() As String
            ' Only 0 and 1 are known accuracy values. Everything else shows dashes.
            If intPositionAccuracy = 0 Then Return My.Resources._AISPosGen_Gering
            If intPositionAccuracy = 1 Then Return My.Resources._AISPosGen_Hoch
            Return "-------"
        End Function

        Public Function Schiffstyp_Text() As String
            ' Values of 100 and above are reported as reserved, 0 as no information, and
            ' negatives, including the default -1, fall through to dashes.
            If intSchiffstyp >= 100 Then Return My.Resources._AISSchifftyp_WertReserviert & ": " & intSchiffstyp.ToString
            If intSchiffstyp = 0 Then Return My.Resources._AISSchifftyp_KeineAngabe

            If intSchiffstyp > 0 And intSchiffstyp <= 99 Then
                ' Int(n / 10) is the tens digit. For example, 57 gives 5.7, which truncates to 5,
                ' and then falls into the reserved case 56, 57, 59.
                If Int(intSchiffstyp / 10) = 5 Then
                    Select Case intSchiffstyp
                        Case 50
                            Return My.Resources._AISSchifftyp_Lotsenschiff
                        Case 51
                            Return My.Resources._AISSchifftyp_Bergungsfahrzeug
                        Case 52
                            Return My.Resources._AISSchifftyp_Schlepper
                        Case 53
                            Return My.Resources._AISSchifftyp_HafenTender
                        Case 54
                            Return My.Resources._AISSchifftyp_UmweltAnlagen
                        Case 55
                            Return My.Resources._AISSchifftyp_Strafverfolgung
                        Case 58
                            Return My.Resources._AISSchifftyp_MedizinischeTransporte
                        Case 56, 57, 59
                            Return My.Resources._AISSchifftyp_Reserve & " " & intSchiffstyp.ToString
                        Case Else
                            Return "???? " & intSchiffstyp.ToString
                    End Select
                ElseIf Int(intSchiffstyp / 10) = 6 Then
                    Return My.Resources._AISSchifftyp_Passagierschiff
                ElseIf Int(intSchiffstyp / 10) = 7 Then
                    Return My.Resources._AISSchifftyp_Frachter
                ElseIf Int(intSchiffstyp / 10) = 8 Then
                    Return My.Resources._AISSchifftyp_Tanker
                ElseIf Int(intSchiffstyp / 10) = 9 Then
                    ' For the 90s, the ones digit is appended. For example, 94 gives the "other"
                    ' text followed by ": 4".
                    Dim Info As Integer = intSchiffstyp Mod 10
                    Return My.Resources._AISSchifftyp_Sonstige & ": " & Info.ToString
                Else
                    ' Codes 1 to 49 have no mapping here and show question marks with the number.
                    Return "????: " & intSchiffstyp.ToString
                End If
            End If
            Return "-------"
        End Function

        Public Function synch_stat2(ByVal Wert As Integer) As String
            ' Maps sync state codes 0 to 3 to fixed text. Any other value returns "unbekannt".
            If Wert = 0 Then Return "UTC-Direct"
            If Wert = 1 Then Return "UTC-Indirect"
            If Wert = 2 Then Return "Base direct"
            If Wert = 3 Then Return "andere Mobile Station"
            Return "unbekannt"
        End Function

    End Class

End Namespace
