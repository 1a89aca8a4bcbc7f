' Shows a route on the chart and decides when a moving position has reached the waypoint being
' steered to. Waypoints are cPunkt_map objects held in the inherited aoWegpunkte array. Changes to
' them, to colours, to the optimal track or to the reference tile lead to UpdateLines. On render
' layer 3 the route polygon is drawn, and the optimal-track polygon too when it has points.
' Setting a target through AnsteuernWegpunkt primes blnInvertiere with one CheckPoint call. Each
' later CheckPoint call with the current position returns True once the target counts as reached.
Option Strict Off
Option Explicit On

Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine

    Partial Public Class cRoute_map
        Inherits cRoute

        Const cintEbene As Integer = 3
        Const cintColorAlpha_Default As Integer = 128

        Private oEngine As cEngine
        Private oPolygon As cPolygon_3D
        Private colLines As System.Drawing.Color
        Private oPolygon_OptTrack As cPolygon_3D        '-> Optimaler Track
        Private intLineWidth As Integer
        Private oModelFahne3D As cModelWPFahne3D = Nothing
        Private oModelStockRouteOpt As cModelStockRouteOpt = Nothing
        Private oModelMarkierung3D As cModelWPMarkierung3D = Nothing
        Private blnAnsteuerungAktiv As Boolean = False
        ''' <summary>
        ''' Index of the waypoint being steered to. -1 means none; Aktiv = False, Delete and
        ''' DeleteAll fall back to it.
        ''' </summary>
        Private intAnsteuernWegpunkt As Integer = -1

        ''' <summary>
        ''' Latch used by CheckPoint. In distance-only mode it remembers that entering the circle
        ''' was already reported. In line mode it reverses the side test once, after
        ''' AnsteuernWegpunkt found the position already on the reached side.
        ''' </summary>
        Private blnInvertiere As Boolean = False        ' = ausgelöst
        ''' <summary>
        ''' True only while the AnsteuernWegpunkt setter runs its own CheckPoint call; other
        ''' CheckPoint calls in that window return False.
        ''' </summary>
        Private blnSetAnsteuernWegpunkt As Boolean = False
        ''' <summary>
        ''' Bearing from the position where the target was set to the target; only a single-waypoint
        ''' route uses it.
        ''' </summary>
        Private sngRWKAnsteuerung As Single = 0         ' RWK beim Setzen des Ziels

        Private blnCheckWPEreichtOrtho As Boolean = False
        Private blnCheckWPEreichtDistanz As Boolean = False
        ''' <summary>
        ''' Radius for the distance checks, in the unit of cGeoPos.Distanz_Sm.
        ''' </summary>
        Private sngWPErreichtDistanz_sm As Single = 0

        Sub New(ByVal engine As cEngine, ByVal oModelFahne3DInit As cModelWPFahne3D, ByVal oModelMarkierung3DInit As cModelWPMarkierung3D)

            MyBase.New()

            oEngine = engine
            oModelFahne3D = oModelFahne3DInit
            oModelMarkierung3D = oModelMarkierung3DInit
            oModelStockRouteOpt = New cModelStockRouteOpt(oEngine)

            intLineWidth = 2

            colLines = System.Drawing.Color.Black
            colLines = System.Drawing.Color.FromArgb(cintColorAlpha_Default, colLines)
            oPolygon = New cPolygon_3D(engine, colLines, intLineWidth)
            oPolygon.Linewidth_Anpassen = True

            oPolygon_OptTrack = New cPolygon_3D(engine, System.Drawing.Color.AliceBlue, 2)
            oPolygon_OptTrack.Aktiv = False

            ' 128 is read here as percent: 128 / 100 * 255 = 326.4, capped to 255. The route
            ' therefore starts opaque black, and the optimal track gets the inverse colour. This
            ' runs before the event handlers are attached.
            Me.LineColor(128) = colLines

            'MapChanged-Event registrieren
            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

            'RenderEvent registrieren
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

        End Sub

        Readonly Property Engine() As cEngine
            Get
                Engine = oEngine
            End Get
        End Property

        Property CheckWPEreichtOrtho() As Boolean
            Get
                CheckWPEreichtOrtho = blnCheckWPEreichtOrtho
            End Get
            Set(ByVal Value As Boolean)
                blnCheckWPEreichtOrtho = Value
            End Set
        End Property

        Property CheckWPEreichtDistanz() As Boolean
            Get
                CheckWPEreichtDistanz = blnCheckWPEreichtDistanz
            End Get
            Set(ByVal Value As Boolean)
                blnCheckWPEreichtDistanz = Value
            End Set
        End Property

        Property WPErreichtDistanz_sm() As Single
            Get
                WPErreichtDistanz_sm = sngWPErreichtDistanz_sm
            End Get
            Set(ByVal Value As Single)
                sngWPErreichtDistanz_sm = Value
            End Set
        End Property

        Property AnsteuerungAktiv(ByVal oGeoPos As cGeoPos, ByVal blnCheckOrtho As Boolean, ByVal blnCheckDistanz As Boolean, Optional ByVal sngWPErreichtDistanz_sm As Single = 0) As Boolean
            Get
                AnsteuerungAktiv = blnAnsteuerungAktiv
            End Get
            Set(ByVal Value As Boolean)

                blnAnsteuerungAktiv = Value
                ' On activation with no target yet, steering starts at the first waypoint. The
                ' index always passes through the AnsteuernWegpunkt setter, so the selection and
                ' the latch are rebuilt.
                If blnAnsteuerungAktiv And intAnsteuernWegpunkt = -1 AndAlso AnzahlWegpunkte > 0 Then intAnsteuernWegpunkt = 0

                Me.AnsteuernWegpunkt(oGeoPos) = intAnsteuernWegpunkt

            End Set
        End Property

        ReadOnly Property AnsteuernWegpunkt() As Integer
            Get
                AnsteuernWegpunkt = intAnsteuernWegpunkt
            End Get
        End Property

        WriteOnly Property AnsteuernWegpunkt(ByVal oGeoPos As cGeoPos) As Integer
            Set(ByVal Value As Integer)

                Dim i As Integer

                ' The latch is cleared first so the priming CheckPoint call below starts from the
                ' plain side test.
                blnInvertiere = False
                intAnsteuernWegpunkt = Value

                ' Every waypoint is deselected first, so an out-of-range value such as -1 leaves
                ' none marked.
                For i = 0 To Me.AnzahlWegpunkte - 1
                    Me.Wegpunkt(i).Selected = False
                Next i

                If intAnsteuernWegpunkt < 0 Or intAnsteuernWegpunkt >= Me.AnzahlWegpunkte Then Exit Property
                Me.Wegpunkt(intAnsteuernWegpunkt).Selected = blnAnsteuerungAktiv
                sngRWKAnsteuerung = oGeoPos.Rwk(Me.Wegpunkt(intAnsteuernWegpunkt).Position)

                ' CheckPoint with blnCheckFirst True is the only call let through while this flag
                ' is set. If the position already lies on the reached side, the call returns True
                ' and the latch is stored as True.
                blnSetAnsteuernWegpunkt = True
                blnInvertiere = Me.CheckPoint(oGeoPos, True)
                blnSetAnsteuernWegpunkt = False
                Exit Property

            End Set
        End Property

        Function CheckPoint_Umkreis(ByVal oGeoPos As cGeoPos) As Boolean

            Try

                ' A negative index makes Wegpunkt return Nothing. The exception from reading its
                ' Position then ends in the Catch, which returns False.
                If AnzahlWegpunkte = 0 Or intAnsteuernWegpunkt >= Me.AnzahlWegpunkte Then Return False

                If oGeoPos.Distanz_Sm(Me.Wegpunkt(intAnsteuernWegpunkt).Position) <= sngWPErreichtDistanz_sm Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                Return False

            End Try 

        End Function

        Function CheckPoint(ByVal oGeoPos As cGeoPos, Optional ByVal blnCheckFirst As Boolean = False) As Boolean

            Dim sngRWKBahnsteig1 As Single
            Dim sngRWKBahnsteig2 As Single
            Dim fltAnstieg As Double
            Dim vecDelta As Vector2         ' Vektor cursor zu WP
            Dim strSektor As String
            Dim blnTest As Boolean

            ' Leaving here, before CheckPoint is assigned, returns the Boolean default False.
            If AnzahlWegpunkte = 0 Or intAnsteuernWegpunkt >= Me.AnzahlWegpunkte Then Exit Function

            CheckPoint = False

            If blnSetAnsteuernWegpunkt = True And blnCheckFirst = False Then Exit Function

            ' With no target yet, the first waypoint becomes the target and this call reports
            ' False.
            If intAnsteuernWegpunkt < 0 Then Me.AnsteuernWegpunkt(oGeoPos) = 0 : Exit Function
            blnTest = False
            ' Distance mode without ortho: entering the radius returns True once, and leaving it
            ' clears the latch. With ortho: outside the radius nothing is reached, and inside it
            ' the line test below decides.
            If blnCheckWPEreichtDistanz = True Then
                If blnCheckWPEreichtOrtho = True Then
                    If oGeoPos.Distanz_Sm(Me.Wegpunkt(intAnsteuernWegpunkt).Position) > sngWPErreichtDistanz_sm Then
                        Exit Function
                    End If
                Else
                    If oGeoPos.Distanz_Sm(Me.Wegpunkt(intAnsteuernWegpunkt).Position) <= sngWPErreichtDistanz_sm Then
                        If blnInvertiere = False Then
                            blnInvertiere = True
                            Return True
                        End If
                    Else
                        blnInvertiere = False
                        Return False
                    End If
                End If
            End If

            ' Rechtwinkliges KoordSys
            sngRWKBahnsteig1 = Me.RWK(intAnsteuernWegpunkt)
            ' Me.RWK(n) is used as the course of the leg leaving waypoint n. vecDelta is the
            ' offset between the position and the target from cGeoPos.vecDelta_GeoSm.
            vecDelta = cGeoPos.vecDelta_GeoSm(oGeoPos, Me.Wegpunkt(intAnsteuernWegpunkt).Position)
            ' A route with a single waypoint has no leg, so the line is taken perpendicular to the
            ' bearing from the position where the target was set to the waypoint.
            If intAnsteuernWegpunkt = 0 And intAnsteuernWegpunkt = Me.AnzahlWegpunkte - 1 Then
                sngRWKBahnsteig1 = cGeoPos.Winkel_von_RWK(sngRWKAnsteuerung)
                sngRWKBahnsteig1 = sngRWKBahnsteig1 + 90
            ElseIf intAnsteuernWegpunkt = 0 Then        ' Currentnodenr Kursachse
                ' First waypoint: the crossing line is perpendicular to the outgoing leg, with +90
                ' turning the converted course into the line direction.
                sngRWKBahnsteig1 = cGeoPos.Winkel_von_RWK(sngRWKBahnsteig1)
                sngRWKBahnsteig1 = sngRWKBahnsteig1 + 90
            ElseIf intAnsteuernWegpunkt = Me.AnzahlWegpunkte - 1 Then   ' Currentnodenr = letzte Node
                ' Last waypoint: only the incoming leg exists, so the crossing line is
                ' perpendicular to it.
                sngRWKBahnsteig1 = Me.RWK(intAnsteuernWegpunkt - 1)
                sngRWKBahnsteig1 = cGeoPos.Winkel_von_RWK(sngRWKBahnsteig1)
                sngRWKBahnsteig1 = sngRWKBahnsteig1 + 90
            ElseIf intAnsteuernWegpunkt < Me.AnzahlWegpunkte - 1 Then   ' sonstige Ausrichtung Kursachse
                sngRWKBahnsteig2 = Me.RWK(intAnsteuernWegpunkt - 1)
                ' Intermediate waypoint: the line follows the mean of the incoming and outgoing
                ' courses. Across north the plain mean points backwards: 350 and 10 differ by 340,
                ' their mean 180 minus 180 gives 0. For 80 and 100 the mean 90 is used directly.
                If Math.Abs(sngRWKBahnsteig1 - sngRWKBahnsteig2) > 180 Then
                    sngRWKBahnsteig1 = (sngRWKBahnsteig1 + sngRWKBahnsteig2) / 2
                    sngRWKBahnsteig1 = sngRWKBahnsteig1 - 180
                Else
                    sngRWKBahnsteig1 = (sngRWKBahnsteig1 + sngRWKBahnsteig2) / 2
                End If
                sngRWKBahnsteig1 = cGeoPos.Winkel_von_RWK(sngRWKBahnsteig1)
                sngRWKBahnsteig1 = sngRWKBahnsteig1 + 90
            End If

            ' After +90 the angle can exceed 360, which falls into K; the slope repeats every 180
            ' degrees, so the test still holds. Exactly 90 or 270 means a vertical line with no
            ' finite slope, which the S cases handle.
            If sngRWKBahnsteig1 > 90 And sngRWKBahnsteig1 < 270 Then
                strSektor = "G"
            ElseIf sngRWKBahnsteig1 < 90 Or sngRWKBahnsteig1 > 270 Then
                strSektor = "K"
            Else
                If sngRWKBahnsteig1 < 180 Then
                    strSektor = "SR"
                Else
                    strSektor = "SL"
                End If
            End If

            If Left$(strSektor, 1) <> "S" Then
                sngRWKBahnsteig1 = sngRWKBahnsteig1 / 180 * Math.PI
                fltAnstieg = Math.Sin(sngRWKBahnsteig1) / Math.Cos(sngRWKBahnsteig1)        ' Anstieg
                ' And binds tighter than Or. Every sector tests the same side, the right of the
                ' direction (cos, sin): dividing by a negative cosine in G flips the inequality
                ' that K uses.
                If strSektor = "G" And vecDelta.Y > fltAnstieg * vecDelta.X Or strSektor = "K" And vecDelta.Y < fltAnstieg * vecDelta.X Then
                    blnTest = True
                End If
            Else
                ' Vertical line: only the sign of the x offset decides.
                If strSektor = "SR" And vecDelta.X > 0 Or strSektor = "SL" And vecDelta.X < 0 Then
                    blnTest = True
                End If
            End If

            ' With the latch set, the result is reversed: the side that would not count triggers
            ' and clears the latch, while the side that would count is ignored.
            If blnTest = False And blnInvertiere = True Then
                blnTest = True       ' invertieren = Ausgelöst
            Else
                blnTest = blnTest And Not blnInvertiere
            End If

            If blnTest = True Then
                CheckPoint = True
                blnInvertiere = False
            End If

        End Function

        Property LineColor() As System.drawing.Color
            Get
                LineColor = colLines
            End Get
            Set(ByVal Value As System.drawing.Color)

                ' This setter forces full opacity. The optimal track is drawn in the inverse
                ' colour, and its stock model in a darkened version of that.
                colLines = System.drawing.Color.FromArgb(255, Value)
                oPolygon.LineColor = colLines
                oPolygon_OptTrack.LineColor = TeamKernel.TeamTools.Color_Inverse(colLines)
                oModelStockRouteOpt.Color = TeamKernel.TeamTools.Color_Abdunkeln(oPolygon_OptTrack.LineColor, 30)

                Call UpdateLines()
                oEngine.setUpdateFlag()

            End Set
        End Property

        WriteOnly Property LineColor(ByVal sngAlpha As Single) As System.drawing.Color
            Set(ByVal Value As System.drawing.Color)

                Dim intAlpha As Integer

                ' Percent scaling as in the other overload users: 50 gives 128, and anything above
                ' 100 gives 255.
                intAlpha = sngAlpha / 100 * 255
                intAlpha = System.Math.Min(intAlpha, 255)
                colLines = System.drawing.Color.FromArgb(intAlpha, Value)
                oPolygon.LineColor = colLines
                oPolygon_OptTrack.LineColor = TeamKernel.TeamTools.Color_Inverse(colLines)
                oModelStockRouteOpt.Color = TeamKernel.TeamTools.Color_Abdunkeln(oPolygon_OptTrack.LineColor, 30)

                Call UpdateLines()
                oEngine.setUpdateFlag()
            End Set
        End Property

        Overrides Property Aktiv() As Boolean
            Get
                Return MyBase.Aktiv()
            End Get
            Set(ByVal Value As Boolean)

                MyBase.Aktiv() = Value

                ' Deactivating the route drops the steering target.
                If Value = False Then Me.intAnsteuernWegpunkt = -1

                oPolygon.Aktiv = Value
                oPolygon_OptTrack.Aktiv = Value

                oEngine.setUpdateFlag()

            End Set
        End Property

        Overrides Function Add(ByVal posGeo As cGeoPos, Optional ByVal intAlsIndexNr As Integer = -1) As Integer

            ' Wraps the position in a cPunkt_map that shares the flag and marker models, and
            ' returns the index from the cPunkt_map overload of Add.
            Add = Me.Add(New cPunkt_map(oEngine, posGeo, oModelFahne3D, oModelMarkierung3D), intAlsIndexNr)
            Call UpdateLines()
            oEngine.setUpdateFlag()

        End Function

        Overrides Sub Delete(ByVal intNr As Integer)

            If intNr < 0 Or intNr >= AnzahlWegpunkte Then Exit Sub
            ' The waypoint releases its own resources before the base removes it from the list.
            Me.Wegpunkt(intNr).Dispose()
            MyBase.Delete(intNr)
            ' Example: with 3 waypoints and target 2, deleting any one leaves 2, so the target
            ' resets to -1.
            If intAnsteuernWegpunkt >= AnzahlWegpunkte Then intAnsteuernWegpunkt = -1
            Call UpdateLines()
            oEngine.setUpdateFlag()

        End Sub

        Overrides Sub DeleteAll()

            Dim i As Integer
            For i = 0 To AnzahlWegpunkte - 1
                ' Each waypoint is disposed before the base clears the list.
                Me.Wegpunkt(i).Dispose()
            Next i
            MyBase.DeleteAll()
            intAnsteuernWegpunkt = -1
            Call UpdateLines()
            oEngine.setUpdateFlag()

        End Sub

        Overrides Property Position(ByVal intNr As Integer) As cGeoPos
            Get
                Position = MyBase.Position(intNr)
            End Get
            Set(ByVal value As cGeoPos)
                MyBase.Position(intNr) = value
                Call UpdateLines()
            End Set
        End Property

        'Optimaler Track
        Overrides Property OptimalTrack() As cRouteOptimiert
            Get
                OptimalTrack = MyBase.OptimalTrack()
            End Get
            Set(ByVal Value As cRouteOptimiert)

                MyBase.OptimalTrack() = Value
                ' With no track, the polygon is hidden and emptied. With a track, it is shown only
                ' if the route is active, and lines are rebuilt only when it is shown.
                If Value Is Nothing Then
                    oPolygon_OptTrack.Aktiv = False
                    oPolygon_OptTrack.NoPoints() = 0
                Else
                    oPolygon_OptTrack.Aktiv = MyBase.Aktiv
                End If
                If oPolygon_OptTrack.Aktiv = True Then Call UpdateLines()
                oEngine.setUpdateFlag()

            End Set
        End Property

        Property LineWidth() As Integer
            Get
                LineWidth = intLineWidth
            End Get
            Set(ByVal Value As Integer)
                intLineWidth = Value
                oPolygon.LineWidth = intLineWidth
                oEngine.setUpdateFlag()
            End Set
        End Property

        Shadows Property Wegpunkt(ByVal intNr As Integer) As cPunkt_map
            Get
                ' Typed access to the base array: out-of-range reads give Nothing and out-of-range
                ' writes are ignored.
                If intNr < 0 Or intNr >= intWegpunkte Then Return Nothing
                Return aoWegpunkte(intNr)
            End Get
            Set(ByVal Value As cPunkt_map)
                If intNr < 0 Or intNr >= intWegpunkte Then Exit Property
                aoWegpunkte(intNr) = Value
            End Set
        End Property

        Function Wegpunkt_PixelPos(ByVal posPix As cPixPos) As Integer

            Dim nNr As Integer

            If intWegpunkte < 1 Then Return -1
            For nNr = 0 To intWegpunkte - 1
                ' Returns the first waypoint, in list order, whose marker reports a hit at the
                ' pixel position.
                If Wegpunkt(nNr).isPixelPos(posPix) = True Then Return nNr
            Next nNr
            Return -1
        End Function

        Function Verbindung_PixelPos(ByVal posPix As cPixPos) As Integer

            Dim sngAnstieg As Single
            Dim sngA As Single
            Dim nNr As Integer
            Dim oPosPix1 As cPixPos
            Dim oPosPix2 As cPixPos
            Dim fltMaxX As Single
            Dim fltMinX As Single
            Dim fltMaxY As Single
            Dim fltMinY As Single
            Dim sngTestY As Single

            If AnzahlWegpunkte < 2 Then Return -1

            For nNr = 0 To AnzahlWegpunkte - 2

                oPosPix1 = Wegpunkt(nNr).PixPosition
                oPosPix2 = Wegpunkt(nNr + 1).PixPosition

                If oPosPix1.x < oPosPix2.x Then
                    fltMinX = oPosPix1.x
                    fltMaxX = oPosPix2.x
                Else
                    fltMinX = oPosPix2.x
                    fltMaxX = oPosPix1.x
                End If

                ' Segments less than one pixel wide count as vertical: x must lie within 5 pixels
                ' of them and y strictly between their ends.
                If fltMaxX - fltMinX < 1 Then       ' = senkrechte Linie
                    If (posPix.x >= fltMinX - 5 And posPix.x <= fltMaxX + 5) Then
                        If oPosPix1.y < oPosPix2.y Then
                            fltMinY = oPosPix1.y
                            fltMaxY = oPosPix2.y
                        Else
                            fltMinY = oPosPix2.y
                            fltMaxY = oPosPix1.y
                        End If
                        If posPix.y > fltMinY And posPix.y < fltMaxY Then Return nNr
                    End If
                Else
                    ' Otherwise the segment is treated as the line y = m x + a. A hit needs y
                    ' within 10 pixels of that line and x inside the segment's span. Example: ends
                    ' (0,0) and (100,50) give m 0.5 and a 0; the point (40,25) has a test y of 20,
                    ' inside 10 to 30, so segment 0 is returned.
                    sngAnstieg = (oPosPix2.y - oPosPix1.y) / (oPosPix2.x - oPosPix1.x)      ' Anstieg
                    sngA = oPosPix1.y - sngAnstieg * oPosPix1.x
                    sngTestY = sngAnstieg * posPix.x + sngA
                    If posPix.y > sngTestY - 10 And posPix.y < sngTestY + 10 Then
                        If posPix.x >= fltMinX And posPix.x <= fltMaxX Then
                            Return nNr
                        End If
                    End If
                End If

            Next nNr

            Return -1

        End Function

        Private Sub On_MapChanged(ByVal sender As Object)
            Call UpdateLines()
        End Sub

        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)

            If intEbene <> cintEbene Then Exit Sub
            If MyBase.Aktiv = False Then Exit Sub

            oPolygon.Draw()
            If oPolygon_OptTrack.NoPoints > 0 Then oPolygon_OptTrack.Draw()

        End Sub

        Overrides Sub Dispose()

            ' Repeated Dispose calls return at once.
            If Disposed = True Then Exit Sub

            ' Handlers are removed first so that no further render or map event reaches the
            ' polygons being released. Errors while unhooking are ignored.
            Try
                'MapChanged-Event deRegistrieren
                RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

                'RenderEvent deRegistrieren
                RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render

            Catch ex As Exception

            End Try

            If oPolygon Is Nothing = False Then oPolygon.Dispose() : oPolygon = Nothing
            If oPolygon_OptTrack Is Nothing = False Then oPolygon_OptTrack.Dispose() : oPolygon_OptTrack = Nothing

            oModelStockRouteOpt.Dispose()
            oModelStockRouteOpt = Nothing

            MyBase.Dispose()

        End Sub

    End Class

End Namespace
