' Records a position history as a ring buffer of at most 500 geographic points and draws it as a
' polygon on render layer 1. AddPoint compares each new position with the last stored point and
' then ignores it, stores it, or starts the history over. Each stored point and each Reset is
' followed by Update_PixelPos and an engine redraw request. A change of reference tile also calls
' Update_PixelPos. The polygon is drawn only while the track is active and holds points.
Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine

    'Positionshistory
    Partial Public Class cTrack

        Const cintEbene As Integer = 1          'grafische Ebene
        Const cintColorAlpha_Default As Integer = 128
        Const csngZCoord As Single = 0.5        'HackZ-Koord, damit die Positionshistory oberhalb der Karte angezeigt wird
        ''' <summary>
        ''' Capacity of the ring; once it is full, each new point overwrites the oldest.
        ''' </summary>
        Const cintMaxPunkte As Integer = 500        'Maximale Punkte

        Private oEngine As cEngine
        Private oPolygon As cPolygon_3D

        ''' <summary>
        ''' Number of valid points, from 0 to 500.
        ''' </summary>
        Private intPunkteAnzahl As Integer = 0
        ''' <summary>
        ''' Slot that receives the next point; the newest point sits one slot before it, with
        ''' wraparound.
        ''' </summary>
        Private intIdxNaechster As Integer = 0
        Private posGeo() As cGeoPos

        Private blnAktiv As Boolean = False

        Private sngDistanz_Min As Single = 0.1      'Abstand innerhalb den nicht schon wieder ein Punkt hinzugefügt wird
        Private sngDistanz_Jump As Single = 2       'Abstand, der auf einmal nicht erlaubt ist

        Private colLine As System.Drawing.Color
        Private intLineWidth As Integer


        Sub New(ByVal engine As cEngine)

            MyBase.New()

            oEngine = engine

            colLine = System.Drawing.Color.Black
            colLine = System.drawing.Color.FromArgb(cintColorAlpha_Default, colLine)
            intLineWidth = 3
            oPolygon = New cPolygon_3D(oEngine, colLine, intLineWidth)
            oPolygon.Linewidth_Anpassen = False

            ' 500 slots that start as Nothing and are created on first use.
            ReDim posGeo(cintMaxPunkte - 1)

            'MapChanged-Event registrieren
            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

            'RenderEvent registrieren
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

        End Sub

        Property Distanz_Min() As Single
            Get
                Distanz_Min = sngDistanz_Min
            End Get
            Set(ByVal Value As Single)
                sngDistanz_Min = Value

            End Set
        End Property

        Property Distanz_Jump() As Single
            Get
                Distanz_Jump = sngDistanz_Jump
            End Get
            Set(ByVal Value As Single)
                sngDistanz_Jump = Value

            End Set
        End Property

        Function AddPoint(ByVal geoPos As cGeoPos) As Boolean

            Dim blnErgebnis As Boolean
            Dim blnAddPoint As Boolean
            Dim posGeoLast As cGeoPos
            Dim intIdx As Integer
            Dim sngDistanz As Single

            blnAddPoint = False

            ' Nur aufnehmen, wenn entsprechender Abstand zum letzten Punkt
            If intPunkteAnzahl = 0 Then
                ' wenn noch kein Punkt aufgenommen => jetzt aufnehmen
                blnAddPoint = True
                intIdxNaechster = 0

            Else
                ' letzten Punkt bestimmen
                intIdx = intIdxNaechster - 1
                ' Example: with a full ring and the next index at 0, the last point is at -1 + 500
                ' = 499.
                If intIdx < 0 Then intIdx += cintMaxPunkte
                posGeoLast = posGeo(intIdx)

                sngDistanz = geoPos.Distanz_Sm(posGeoLast)
                ' A jump of Distanz_Jump or more discards the history. The recursive call then
                ' finds an empty track, always stores the point and returns True.
                If sngDistanz >= sngDistanz_Jump Then
                    ' wenn großer => History löschen nanch-aufnehmen
                    Call Me.Reset()
                    Return AddPoint(geoPos)
                ElseIf sngDistanz >= sngDistanz_Min Then
                    blnAddPoint = True
                End If

            End If


            blnErgebnis = False

            If (blnAddPoint) Then

                ' Slot objects are reused and only the coordinates are copied, so the caller's
                ' cGeoPos is not kept.
                If posGeo(intIdxNaechster) Is Nothing = True Then posGeo(intIdxNaechster) = New cGeoPos()

                posGeo(intIdxNaechster).x = geoPos.x
                posGeo(intIdxNaechster).y = geoPos.y
                intIdxNaechster += 1
                ' Wraparound: after slot 499 the next index becomes 0.
                If intIdxNaechster >= cintMaxPunkte Then
                    intIdxNaechster -= cintMaxPunkte
                End If

                intPunkteAnzahl += 1
                ' The count stops at 500 while the index keeps cycling, so the oldest points are
                ' overwritten.
                intPunkteAnzahl = System.Math.Min(intPunkteAnzahl, cintMaxPunkte)

                Call Update_PixelPos()
                oEngine.setUpdateFlag()

                blnErgebnis = True

            End If

            Return blnErgebnis

        End Function


        Sub Reset()
            ' Only the counters are cleared; the slot objects stay for reuse.
            intPunkteAnzahl = 0
            intIdxNaechster = 0

            oPolygon.NoPoints = 0

            Call Update_PixelPos()
            oEngine.setUpdateFlag()
        End Sub

        Property Aktiv() As Boolean
            Get
                Aktiv = blnAktiv
            End Get
            Set(ByVal Value As Boolean)
                blnAktiv = Value
                ' Pixel positions are refreshed on activation so the history lines up with the
                ' current map.
                If blnAktiv Then
                    Call Update_PixelPos()
                End If
                oEngine.setUpdateFlag()
            End Set
        End Property

        Property LineColor() As System.drawing.Color
            Get
                LineColor = colLine
            End Get
            Set(ByVal Value As System.drawing.Color)
                ' This setter forces full opacity; the percent overload below sets alpha instead.
                colLine = System.drawing.Color.FromArgb(255, Value)
                oPolygon.LineColor = colLine
                oEngine.setUpdateFlag()

            End Set
        End Property

        WriteOnly Property LineColor(ByVal sngAlpha As Single) As System.drawing.Color
            Set(ByVal Value As System.drawing.Color)

                Dim intAlpha As Integer

                ' Converts percent to 0..255: 50 gives 127.5, rounded to even as 128, and anything
                ' above 100 is capped at 255.
                intAlpha = sngAlpha / 100 * 255
                intAlpha = System.Math.Min(intAlpha, 255)
                colLine = System.drawing.Color.FromArgb(intAlpha, Value)
                oPolygon.LineColor = colLine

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


        Private Sub On_MapChanged(ByVal sender As Object)
            Call Update_PixelPos()
        End Sub

        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If intEbene <> cintEbene Then Exit Sub
            ' An empty history is never drawn.
            If intPunkteAnzahl = 0 Then Exit Sub
            If blnAktiv Then
                oPolygon.Draw()
            End If
        End Sub

    End Class


End Namespace
