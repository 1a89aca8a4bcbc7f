' Draws a straight bearing line on the chart that starts at a geographic position and runs a fixed
' 3500 pixels at a given angle. Setters for angle, course, position and activity recompute both
' pixel endpoints through UpdateLinie, then request a redraw with setUpdateFlag. The engine drives
' the rest: a change of reference tile re-runs UpdateLinie, because pixel coordinates depend on
' the current map. Each render pass draws the line only on layer 2 and only while the bearing is
' active.
Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine

    Public Class cPeilung

        Const cintEbene As Integer = 2          'grafische Ebene
        Const csngZ As Single = -0.1            'Z-Koordinate
        ''' <summary>
        ''' Fixed pixel length; it does not change with zoom.
        ''' </summary>
        Const csngLenLine As Single = 3500      'Länge der Linie in Pixeln

        Private oEngine As cEngine
        Private oFlatLine As cLine_3D

        ''' <summary>
        ''' Degrees as fed to Math.Cos and Math.Sin in UpdateLinie: 0 points along +x in pixel space
        ''' and 90 points along +y.
        ''' </summary>
        Private sngWinkel As Single = 90        'Winkel der Peilung 0-360
        Private posGeo As cGeoPos
        Private posPix As cPixPos              'Koord kopie von posGeo

        Private blnAktiv As Boolean = False
        Private colLine As System.Drawing.Color
        Private intLineWidth As Integer

        Sub New(ByVal engine As cEngine)

            MyBase.New()

            oEngine = engine
            colLine = System.Drawing.Color.Black
            intLineWidth = 2
            posGeo = New cGeoPos(0, 0)
            posPix = New cPixPos(0, 0)

            ' The line object is created before the handlers are attached, because both handlers
            ' use it.
            oFlatLine = New cLine_3D(oEngine, colLine, intLineWidth)

            'MapChanged-Event registrieren
            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

            'RenderEvent registrieren
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

        End Sub

        Property Aktiv() As Boolean
            Get
                Aktiv = blnAktiv
            End Get
            Set(ByVal Value As Boolean)

                blnAktiv = Value
                ' Switching off resets the angle to 90 degrees. UpdateLinie runs before the line's
                ' own Aktiv changes, so the endpoints match the stored state.
                If Not blnAktiv Then sngWinkel = 90
                Call UpdateLinie()
                oFlatLine.Aktiv = Value
                oEngine.setUpdateFlag()

            End Set
        End Property

        Property LineColor() As System.drawing.Color
            Get
                LineColor = colLine
            End Get
            Set(ByVal Value As System.drawing.Color)
                colLine = Value
                oFlatLine.LineColor = colLine
                oEngine.setUpdateFlag()

            End Set
        End Property

        WriteOnly Property LineColor(ByVal sngAlpha As Single) As System.drawing.Color
            Set(ByVal Value As System.drawing.Color)

                Dim intAlpha As Integer

                ' Alpha is given in percent of 255: 50 gives 127.5, which round-to-even conversion
                ' stores as 128. Results above 255 are capped; negative percentages are not
                ' clamped.
                intAlpha = sngAlpha / 100 * 255
                intAlpha = System.Math.Min(intAlpha, 255)
                colLine = System.drawing.Color.FromArgb(intAlpha, Value)

                oFlatLine.LineColor = colLine

                oEngine.setUpdateFlag()

            End Set
        End Property


        Property LineWidth() As Integer
            Get
                LineWidth = intLineWidth
            End Get
            Set(ByVal Value As Integer)
                intLineWidth = Value
                oFlatLine.LineWidth = intLineWidth
                oEngine.setUpdateFlag()

            End Set
        End Property

        Property Winkel() As Single

            Get
                'Winkel in Grad zurückgiben
                Winkel = sngWinkel
            End Get

            Set(ByVal Value As Single)

                'Winkelsetzung in Grad

                sngWinkel = Value
                Call UpdateLinie()
                oEngine.setUpdateFlag()

            End Set

        End Property

        Property RWK() As Single
            Get
                RWK = cGeoPos.RWK_von_Winkel(sngWinkel)
            End Get

            Set(ByVal Value As Single)

                sngWinkel = cGeoPos.Winkel_von_RWK(Value)

                Call UpdateLinie()
                oEngine.setUpdateFlag()

            End Set
        End Property

        Property Position() As cGeoPos

            Get
                'korrekten Pos-Vektor zurückgeben!!!
                Position = posGeo
            End Get

            Set(ByVal Value As cGeoPos)

                ' Coordinates are copied into the existing posGeo, so later changes to the
                ' caller's object do not move the line. The getter returns posGeo itself, and
                ' edits made through it show only after the next UpdateLinie.
                posGeo.x = Value.x
                posGeo.y = Value.y

                Call UpdateLinie()
                oEngine.setUpdateFlag()

            End Set

        End Property


        Function Schnittpunkt(ByVal oPeilung2 As cPeilung) As cGeoPos
            Return Nothing
        End Function

        Function Distanz(ByVal oGeoPos As cGeoPos) As Single
            Return 0
        End Function

        Private Sub UpdateLinie()

            Dim sngX As Single
            Dim sngY As Single

            ' The start point is mapped from geo to pixel coordinates with the engine's current
            ' mapping.
            posPix = oEngine.mapPix_Geo(posGeo)
            oFlatLine.Pos_Pixel = posPix

            ' Offset of the far end: 90 degrees gives about (0, 3500) and 0 degrees gives (3500,
            ' 0).
            sngX = csngLenLine * Math.Cos(sngWinkel / 180 * Math.PI)
            sngY = csngLenLine * Math.Sin(sngWinkel / 180 * Math.PI)

            oFlatLine.Pos_Pixel2 = New cPixPos(posPix.x + sngX, posPix.y + sngY)

        End Sub

        Private Sub On_MapChanged(ByVal sender As Object)
            Call UpdateLinie()
        End Sub

        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If intEbene <> cintEbene Then Exit Sub
            If blnAktiv Then
                oFlatLine.Draw()
            End If
        End Sub

    End Class

End Namespace
