' Draws overlay marks on a DirectX chart view: a crosshair or navigation square (cFadenkreuz),
' range rings (cDistanzringe), a heading line with two cross lines (cVorauspeilung) and a fan of
' turn-angle lines (cWendewinkel). Each class subscribes to the core's dxRender event in its
' constructor and draws only when the layer number passed in equals its own constant (90 for the
' crosshair, 2 for the others) and its Aktiv flag is set. The three marker classes keep a
' geographic position and convert it to pixels through mapPix_Geo again whenever
' Referenzkachel_Changed fires, because that mapping depends on the reference tile. Their setters
' store a value, push it into the child drawables and then call setUpdateFlag on the engine. The
' crosshair owns two Direct3D vertex buffers, rebuilds them on each CoreReset and builds its own
' world matrix on every draw.
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports elvelix.vistanaut.VistaCore
Imports BelneNix

Namespace vistanaut.ChartEngine

''' <summary>
''' Draws a red mark at the chart's reference pixel point, either as four arms drawn from one bar
''' buffer or as a small square, kept at a size that varies as one over Zoomfaktor and tilted and
''' turned with the chart.
''' </summary>
Public Class cFadenkreuz

#Region "Grunddefinition"

    '           Diese Klasse stellt ein Fadenkreuz im DirectX Mainfenster dar

    'Eigenschaften:     - Schnittpunkt in der Mitte des Hauptfensters
    '                   - Größe kann über Eigenschaften verändert werden.
    '                   - Farbe kann über Eigenschaften verändert werden.
    '                       (Punkt, Navigationsviereck und auch Kreuz)
    '                   - Aktivität des Punktes kann über Variable gesteuert werden
    '                   - Aktivität des Kreuzes kann über Eigenschaften gesteuert werden
    '                   - Alle Sonderobjekte werden auf Ebene 90 gerendert

    Private Const cintEbene As Integer = 90

    ''' <summary>
    ''' The vertex colours carry this alpha, but it shows no effect because Draw switches alpha
    ''' blending off.
    ''' </summary>
    Private Const cintAlphaTransparenz As Integer = 100 '(0-255)(ohne Wirkung)

    ''' <summary>
    ''' Every vertex of both buffers gets this depth; Draw keeps the z-buffer enabled, so the mark
    ''' is depth-tested at this Z.
    ''' </summary>
    Private Const csngZ As Single = CSng(-0.1)
    Private oEngine As cEngine

    ''' <summary>
    ''' Holds one arm of the cross as two triangles (six vertices); Draw renders it four times at 90
    ''' degree steps.
    ''' </summary>
    Private vbCrossbar As VertexBuffer
    ''' <summary>
    ''' Holds the navigation square as two triangles (six vertices).
    ''' </summary>
    Private vbRect As VertexBuffer

    ''' <summary>
    ''' Colours are read only inside Init, so they must be set before Init runs and take effect only
    ''' when the buffers are rebuilt.
    ''' </summary>
    Private colCrossbar As Color
    Private colRectangle As Color

    ''' <summary>
    ''' On_Render draws only while this is True.
    ''' </summary>
    Private blnAktiv As Boolean = True

    Private enTyp As enumFadenkreuztyp = enumFadenkreuztyp.Kreuz


    ''' <summary>
    ''' The colours are assigned before Init because Init bakes them into the vertex data.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine)

        oEngine = engine

        ' Buffers created in Pool.Default do not survive a device reset, so the reset event is
        ' wired to Init, which rebuilds them.
        AddHandler oEngine.dxCore.CoreReset, AddressOf On_CoreReset
        AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

        colCrossbar = Color.Red
        colRectangle = Color.Red

        Init()

    End Sub

    ''' <summary>
    ''' Builds both vertex buffers from scratch and can be called repeatedly: any existing,
    ''' undisposed buffers are released first.
    ''' </summary>
    Private Sub Init()

        If Not (vbCrossbar Is Nothing) AndAlso Not vbCrossbar.Disposed Then vbCrossbar.Dispose()
        If Not (vbRect Is Nothing) AndAlso Not vbRect.Disposed Then vbRect.Dispose()


        'Das Kreuz besteht 2 Rechtecken
        'Kreuz

        vbCrossbar = New VertexBuffer(GetType(CustomVertex.PositionColored), 6, oEngine.dxCore.Device, Usage.WriteOnly, CustomVertex.PositionColored.Format, Pool.Default)
        ' The locked array is written in place, and the data reaches the buffer only at Unlock.
        Dim arr() As CustomVertex.PositionColored
        arr = vbCrossbar.Lock(0, LockFlags.None)
        Dim i As Integer
        Dim sngHalfCrossbarLen As Single
        Dim sngHalfCrossbarRadius As Single

        ' The arm reaches from x = -0.15 to x = -0.025, with a height of 0.05 (y from -0.025 to
        ' 0.025). This leaves a 0.05 wide gap around the centre once the four rotated copies are
        ' drawn.
        sngHalfCrossbarLen = 0.15
        sngHalfCrossbarRadius = 0.05 / 2

        '(0,0) ist die Mitte

        'X im GegenUhrzeigersinn!
        arr(0).X = -sngHalfCrossbarLen
        arr(0).Y = -sngHalfCrossbarRadius
        ' The first triangle is (-0.15,-0.025), (-0.15,0.025), (-0.025,0.025). The second triangle
        ' is (-0.025,-0.025), (-0.15,-0.025), (-0.025,0.025). Together they fill the arm
        ' rectangle.
        arr(1).X = -sngHalfCrossbarLen
        arr(1).Y = sngHalfCrossbarRadius
        arr(2).X = -sngHalfCrossbarRadius
        arr(2).Y = sngHalfCrossbarRadius

        arr(3).X = -sngHalfCrossbarRadius
        arr(3).Y = -sngHalfCrossbarRadius
        arr(4).X = -sngHalfCrossbarLen
        arr(4).Y = -sngHalfCrossbarRadius
        arr(5).X = -sngHalfCrossbarRadius
        arr(5).Y = sngHalfCrossbarRadius


        For i = 0 To 5
            arr(i).Z = csngZ
            ' FromArgb(100, colour) keeps the RGB of colCrossbar and sets alpha to 100, and ToArgb
            ' packs it into the Integer the vertex format expects.
            arr(i).Color = Drawing.Color.FromArgb(cintAlphaTransparenz, colCrossbar).ToArgb
        Next
        vbCrossbar.Unlock()

        'Navigatationsviereck

        vbRect = New VertexBuffer(GetType(CustomVertex.PositionColored), 6, oEngine.dxCore.Device, Usage.WriteOnly, CustomVertex.PositionColored.Format, Pool.Default)
        arr = vbRect.Lock(0, LockFlags.None)
        Dim sngHalfRectLen As Single

        ' A half-side of 0.05 gives a 0.1 by 0.1 square centred on the origin.
        sngHalfRectLen = 0.1 / 2
        '(0,0) ist die Mitte

        'X im GegenUhrzeigersinn!
        arr(0).X = -sngHalfRectLen
        ' The two triangles share the diagonal from (-0.05,-0.05) to (0.05,0.05) and together
        ' cover the whole square.
        arr(0).Y = -sngHalfRectLen
        arr(1).X = -sngHalfRectLen
        arr(1).Y = sngHalfRectLen
        arr(2).X = sngHalfRectLen
        arr(2).Y = sngHalfRectLen


        arr(3).X = sngHalfRectLen
        arr(3).Y = -sngHalfRectLen
        arr(4).X = -sngHalfRectLen
        arr(4).Y = -sngHalfRectLen
        arr(5).X = sngHalfRectLen
        arr(5).Y = sngHalfRectLen

        For i = 0 To 5
            arr(i).Z = csngZ
            arr(i).Color = Drawing.Color.FromArgb(cintAlphaTransparenz, colRectangle).ToArgb

        Next

        vbRect.Unlock()

    End Sub


    Public Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal Value As Boolean)
            blnAktiv = Value
            ' Marks the engine for an update so the change shows even though nothing else moved.
            oEngine.setUpdateFlag()
        End Set
    End Property

    ''' <summary>
    ''' Selects the shape Draw renders: Navigation gives the square, and any other value gives the
    ''' four-arm cross.
    ''' </summary>
    Public Property Typ() As enumFadenkreuztyp
        Get
            Return enTyp
        End Get
        Set(ByVal Value As enumFadenkreuztyp)
            enTyp = Value
            oEngine.setUpdateFlag()
        End Set
    End Property


#End Region

#Region "Properties"

    ''' <summary>
    ''' Builds the world matrix by multiplying step by step; with Direct3D row vectors the left
    ''' matrix is applied first. The order is scale, then (for cross arms) the arm rotation, then
    ''' the tilt about X, then the chart rotation about Z, and last the move to the reference point.
    ''' </summary>
    Public Sub Draw()

        ' Culling is set on each call because the device render state is shared with every other
        ' drawer on the device.
        oEngine.dxCore.Device.RenderState.CullMode = Cull.CounterClockwise

        Dim i As Integer

        If enTyp = enumFadenkreuztyp.Navigation Then



            Dim m1, m2 As Matrix
            Dim sngWinkel As Single
            Dim sngRWK As Single
            Dim v2kuegG As Vector2

            m1 = Matrix.Identity

            m2 = Matrix.Identity
            Dim fZoom As Single
            fZoom = oEngine.dxCore.Zoomfaktor
            ' Scaling by the inverse zoom makes the mark's world size shrink as Zoomfaktor grows;
            ' for example, at zoom 2 the square's half-side becomes 0.025.
            m2.Scale(1 / fZoom, 1 / fZoom, 1)
            m1 = Matrix.Multiply(m1, m2)

            m2 = Matrix.Identity
            ' Degrees are converted to radians and negated; for example, ChartNeigung 45 gives
            ' about -0.785 rad about the X axis.
            sngRWK = -CSng(oEngine.dxCore.ChartNeigung / 180 * Math.PI)
            m2.RotateX(sngRWK)

            m1 = Matrix.Multiply(m1, m2)

            '---Rotation der Kurs zu oben Ausrichtung
            m2 = Matrix.Identity
            ' ChartRotation is taken in degrees; for example, 90 becomes about 1.571 rad about Z.
            sngWinkel = CSng(oEngine.dxCore.ChartRotation / 180 * Math.PI)
            m2.RotateZ(sngWinkel)

            m1 = Matrix.Multiply(m1, m2)
            m2 = Matrix.Identity


            '---X-Y-Koordinaten im Kartenraum (Referenz ist Kachel 1!---------
            With oEngine.dxCore
                ' The mark is placed at the core's reference point in pixel coordinates, not at
                ' any geographic position held here.
                v2kuegG = New Vector2(.pixPos_ReferenzPunkt.x, .pixPos_ReferenzPunkt.y)
            End With


            ' Pixel coordinates are divided by 100 to get world units; for example, a reference
            ' point at (1500, -800) moves the mark to (15, -8, 0).
            m2.Translate(New Vector3(v2kuegG.X / 100, v2kuegG.Y / 100, 0))
            m1 = Matrix.Multiply(m1, m2)


            oEngine.dxCore.Device.Transform.World = m1

            ' Alpha blending is switched off, so the baked-in alpha is ignored, and depth testing
            ' is switched on.
            oEngine.dxCore.Device.RenderState.AlphaBlendEnable = False
            oEngine.dxCore.Device.RenderState.ZBufferEnable = True

            oEngine.dxCore.Device.SetStreamSource(0, Me.vbRect, 0)
            oEngine.dxCore.Device.VertexFormat = CustomVertex.PositionColored.Format

            ' Two triangles from the start of the six-vertex buffer.
            oEngine.dxCore.Device.DrawPrimitives(PrimitiveType.TriangleList, 0, 2)


        Else
            '---Kreuz-------------------------------------------------------
            For i = 0 To 3
                Dim m1, m2 As Matrix
                Dim sngWinkel As Single
                Dim sngRWK As Single
                Dim v2kuegG As Vector2

                m1 = Matrix.Identity


                '---Zoom in die Deck-Orientierung, Not Rotated!
                m2 = Matrix.Identity
                Dim fZoom As Single
                fZoom = oEngine.dxCore.Zoomfaktor
                m2.Scale(1 / fZoom, 1 / fZoom, 1)
                m1 = Matrix.Multiply(m1, m2)

                '---Rotation in die jeweilige Ausrichtung
                'wir sind in der chart_orientation_up_direction!
                m2 = Matrix.Identity
                ' Arm i turns by i*90 degrees: the bar built on the negative X side is copied to
                ' the other three sides (0, 90, 180 and 270 degrees).
                m2.RotateZ(CSng(i * Math.PI / 2))
                m1 = Matrix.Multiply(m1, m2)

                m2 = Matrix.Identity

                '---Rotation um die 3d Ansichtsneigung letztlich unter 45 Grad
                sngRWK = -CSng(oEngine.dxCore.ChartNeigung / 180 * Math.PI)
                ' The tilt is applied after the arm rotation, so each arm turns in the chart plane
                ' before the whole cross is tilted with the view.
                m2.RotateX(sngRWK)

                m1 = Matrix.Multiply(m1, m2)

                '---Rotation der Kurs zu oben Ausrichtung
                m2 = Matrix.Identity
                sngWinkel = CSng(oEngine.dxCore.ChartRotation / 180 * Math.PI)
                m2.RotateZ(sngWinkel)

                m1 = Matrix.Multiply(m1, m2)
                m2 = Matrix.Identity


                '---X-Y-Koordinaten im Kartenraum (Referenz ist Kachel 1!---------
                With oEngine.dxCore
                    v2kuegG = New Vector2(.pixPos_ReferenzPunkt.x, .pixPos_ReferenzPunkt.y)
                End With


                m2.Translate(New Vector3(v2kuegG.X / 100, v2kuegG.Y / 100, 0))
                m1 = Matrix.Multiply(m1, m2)


                oEngine.dxCore.Device.Transform.World = m1

                oEngine.dxCore.Device.RenderState.AlphaBlendEnable = False
                oEngine.dxCore.Device.RenderState.ZBufferEnable = True

                oEngine.dxCore.Device.SetStreamSource(0, Me.vbCrossbar, 0)

                oEngine.dxCore.Device.VertexFormat = CustomVertex.PositionColored.Format

                ' The whole matrix chain is rebuilt for each arm; only the arm rotation differs
                ' between the four passes.
                oEngine.dxCore.Device.DrawPrimitives(PrimitiveType.TriangleList, 0, 2)
            Next

        End If

    End Sub
#End Region


#Region "Handler"

    Private Sub On_CoreReset(ByVal sender As Object)
        Init()
    End Sub

    ''' <summary>
    ''' The render event fires for each layer, and the crosshair answers only for layer 90.
    ''' </summary>
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        If intEbene = cintEbene Then
            If blnAktiv Then
                Draw()
            End If
        End If

    End Sub

#End Region

#Region "Destructor"

    ''' <summary>
    ''' Releases both vertex buffers; each buffer is checked for Nothing and for an earlier dispose.
    ''' </summary>
    Protected Sub Dispose()
        ' Clean up unmanaged resources here.
        If Not (vbCrossbar Is Nothing) AndAlso Not vbCrossbar.Disposed Then vbCrossbar.Dispose()
        If Not (vbRect Is Nothing) AndAlso Not vbRect.Disposed Then vbRect.Dispose()
    End Sub


#End Region

#Region "Enumurations"
    ''' <summary>
    ''' Kreuz draws the four arms and Navigation draws the square.
    ''' </summary>
    Public Enum enumFadenkreuztyp As Byte
        Kreuz = 0
        Navigation = 1
    End Enum

#End Region

End Class

''' <summary>
''' Draws a set of concentric line circles around a geographic position on layer 2. Ring i has a
''' radius of (i+1) times Abstand_sm, measured in sm through the engine's geo-to-pixel mapping.
''' </summary>
Public Class cDistanzringe
#Region "Felder"

    Private Const cintEbene As Integer = 2

    Private Const cintColorAlpha As Integer = 70 '255 = 100%

    Private oEngine As cEngine

    ''' <summary>
    ''' The circles are created at Z = -0.5 in chart coordinates.
    ''' </summary>
    Private Const csngZCoord As Single = 0.5   'Zwischen Charthintergrund und Flughöhen!

#End Region

#Region " Eigenschaften"
    ''' <summary>
    ''' Starts with one empty slot; the constructor replaces it through AnzahlKreise before any
    ''' drawing happens.
    ''' </summary>
    Private oCircles(0) As cCircle
    Private intCircles As Integer = 1

    Private blnAktiv As Boolean = False

    Private colLine As Color
    Private intLineWidth As Integer

    ''' <summary>
    ''' Spacing between neighbouring rings in sm, and also the innermost ring's radius.
    ''' </summary>
    Private sngDistanz_sm As Single = 1
    Private posGeo As cGeoPos
    Private posPix As cPixPos

    'Zur Dokumentation der Startdistanz
    Private txt3d As cText3D
    '-----------------------------------

#End Region

#Region "Konstukor Initialisierung"
    ''' <summary>
    ''' The order matters here: colLine, intLineWidth and posGeo must exist before AnzahlKreise is
    ''' set, because its setter builds circles from them and calls UpdateCircles.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine)
        oEngine = engine

        colLine = System.Drawing.Color.Black
        intLineWidth = 2
        posGeo = New cGeoPos(0, 0)
        posPix = New cPixPos(0, 0)

        ' A change of reference tile changes the geo-to-pixel mapping, so the centre and radii are
        ' recomputed.
        AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
        AddHandler oEngine.dxCore.dxRender, AddressOf On_Render


        AnzahlKreise = 6
        UpdateCircles()

        Init()
    End Sub

    Private Sub Init()
        'Dokumentation der Startdistanz
        If txt3d Is Nothing Then
            Dim myFont As Drawing.Font = DrawTools.Font3D(10, Drawing.FontStyle.Bold)
            ' The label is created only once; later changes to Abstand_sm update only its text.
            txt3d = New cText3D(oEngine.dxCore, New Vector3(0, 0, 0), ObjCoordRef.chart_coord, myFont, 9, " ", Color.Black, 0.1)
            txt3d.AlphaRotation = ObjAlphaRotation.chartUpDirection
            txt3d.GammaRotation = ObjGammaRotation.flatOnChart
            txt3d.alignObject = Drawing.ContentAlignment.MiddleCenter
            ' With the default spacing of 1 this gives "1.0 " followed by DKText.sm.
            txt3d.Text = sngDistanz_sm.ToString("0.0") + " " + DKText.sm

        End If

    End Sub

#End Region

#Region "Funktionen"

    ''' <summary>
    ''' Setting a new count throws away the existing circles and builds a fresh set from the current
    ''' colour, width and Aktiv state.
    ''' </summary>
    Public Property AnzahlKreise() As Integer
        Get
            Return intCircles
        End Get
        Set(ByVal Value As Integer)
            Dim i As Integer
            For i = 0 To intCircles - 1

                oCircles(i) = Nothing
            Next

            intCircles = Value

            ' Value 6 gives indices 0 to 5. Value 0 gives an empty array, so the loops here, in
            ' UpdateCircles and in On_Render do nothing.
            ReDim oCircles(intCircles - 1)

            For i = 0 To intCircles - 1

                ' New rings start at the origin with radius i*50 as placeholders. UpdateCircles
                ' below sets the real centre and radii.
                oCircles(i) = New cCircle(oEngine.dxCore, New Vector3(0, 0, -csngZCoord), ObjCoordRef.chart_coord, i * 50, colLine, intLineWidth)
                oCircles(i).Line = True
                oCircles(i).GammaRotation = ObjGammaRotation.flatOnChart
                oCircles(i).Transparency = ObjTransparency.alphablend
                oCircles(i).Culling = ObjCulling.front_only
                oCircles(i).Fill = False
                ' New rings copy the current Aktiv state, so a count change made while hidden
                ' keeps them hidden.
                oCircles(i).Visible = blnAktiv

            Next
            UpdateCircles()
            oEngine.setUpdateFlag()
        End Set

    End Property

#End Region

#Region "Funktionen"

    ''' <summary>
    ''' The setter copies x and y into the existing posGeo instead of keeping the caller's object.
    ''' The getter returns that internal instance, and changes made through it are not shown until
    ''' UpdateCircles runs again.
    ''' </summary>
    Public Property Position() As cGeoPos
        Get
            Return posGeo
        End Get
        Set(ByVal Value As cGeoPos)
            posGeo.x = Value.x
            posGeo.y = Value.y
            UpdateCircles()

            oEngine.setUpdateFlag()
        End Set
    End Property
#End Region

#Region "Simple Effects"

    Public Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal Value As Boolean)
            blnAktiv = Value
            Dim i As Integer
            For i = 0 To intCircles - 1
                ' Visibility is set on each circle in addition to the blnAktiv check in On_Render.
                oCircles(i).Visible = Value
            Next
            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Property LineColor() As Color
        Get
            Return colLine
        End Get
        Set(ByVal Value As Color)
            ' The incoming alpha is replaced by 255, so this overload always gives opaque lines.
            colLine = Drawing.Color.FromArgb(255, Value)
            Dim i As Integer
            For i = 0 To intCircles - 1
                oCircles(i).LineColor = colLine
            Next
            oEngine.setUpdateFlag()
        End Set
    End Property
    ''' <summary>
    ''' Sets the colour with an opacity given in percent instead of 0-255.
    ''' </summary>
    Public WriteOnly Property LineColor(ByVal sngAlpha As Single) As Color

        Set(ByVal Value As Color)
            Dim intA As Integer
            ' The percentage is scaled to 0-255; for example, 50 gives 127.5, which CInt rounds to
            ' 128.
            intA = CInt(sngAlpha / 100 * 255)
            ' Only the upper end is clamped (120 gives 306, then 255). A negative percentage gives
            ' a negative alpha, which Color.FromArgb rejects.
            intA = Math.Min(intA, 255)

            colLine = Drawing.Color.FromArgb(intA, Value)
            Dim i As Integer
            For i = 0 To intCircles - 1
                oCircles(i).LineColor = colLine
            Next
            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Property LineWidth() As Integer
        Get
            Return intLineWidth
        End Get
        Set(ByVal Value As Integer)
            intLineWidth = Value
            Dim i As Integer
            For i = 0 To intCircles - 1
                oCircles(i).LineWidth = intLineWidth
            Next

            oEngine.setUpdateFlag()
        End Set
    End Property
#End Region

    Public Property Abstand_sm() As Single
        Get
            Return sngDistanz_sm
        End Get
        Set(ByVal Value As Single)
            sngDistanz_sm = Value
            'Dokumentation Startabstand
            If Not txt3d Is Nothing Then
                ' The label text is refreshed only if Init has already created it.
                txt3d.Text = sngDistanz_sm.ToString("0.0") + " " + DKText.sm
            End If
            UpdateCircles()

            oEngine.setUpdateFlag()
        End Set
    End Property

#Region "Funktionen"

    ''' <summary>
    ''' Computes the pixel centre once, then for each ring a point (i+1)*Abstand_sm sm away along
    ''' the Y direction. The ring's pixel radius is the signed pixel Y distance between that point
    ''' and the centre.
    ''' </summary>
    Private Sub UpdateCircles()
        posPix = oEngine.mapPix_Geo(posGeo)

        'Äußerer Punkt
        Dim i As Integer
        ' One working position is reused for every ring and reset from posGeo at the start of each
        ' pass, so offsets do not add up.
        Dim posGeoWP As New cGeoPos()
        Dim posPixWP As New cPixPos()

        For i = 0 To intCircles - 1

            'Äußerer Punkt
            posGeoWP.x = posGeo.x
            posGeoWP.y = posGeo.y
            ' For example, with a spacing of 1 sm, ring 0 uses a point 1 sm away and ring 5 uses a
            ' point 6 sm away.
            posGeoWP.Add_Sm(New Vector2(0, (i + 1) * sngDistanz_sm))
            posPixWP = oEngine.mapPix_Geo(posGeoWP)

            oCircles(i).Pos_Pixel = New Vector3(posPix.x, posPix.y, 0)
            ' If the centre maps to pixel y 400 and the 1 sm point maps to y 460, ring 0 gets a
            ' radius of 60 pixels.
            oCircles(i).radius_Pixel = posPixWP.y - posPix.y
        Next
    End Sub

    Private Sub On_MapChanged(ByVal sender As Object)
        UpdateCircles()
    End Sub

#End Region

#Region "Handler"

    ''' <summary>
    ''' The circles draw only on layer 2 and only while Aktiv is set.
    ''' </summary>
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        If intEbene = cintEbene Then
            If blnAktiv Then
                Dim i As Integer
                For i = 0 To intCircles - 1
                    oCircles(i).Draw()
                Next
            End If
        End If
    End Sub

#End Region

End Class

''' <summary>
''' Draws a heading line from a geographic position plus two cross lines at right angles to it. The
''' heading line's length is scaled by the ratio of the speed to the reference speed.
''' </summary>
Public Class cVorauspeilung
#Region "Felder"
    Private Const cintEbene As Integer = 2

    Private Const cintColorAlpha_Default As Integer = 128  '(0-255)

    Private oEngine As cEngine

    ''' <summary>
    ''' The heading line's full length in pixels, reached when VuegG equals V_Bezug.
    ''' </summary>
    Private Const csngLen_Voraus_Pix As Single = 512
    ''' <summary>
    ''' Fixed length of each cross line; speed does not change it.
    ''' </summary>
    Private Const csngLen_Quer_Pix As Single = 170
#End Region

#Region " Eigenschaften"
    Private oLine_Voraus As cLine_3D
    Private oLine_Quer_1 As cLine_3D
    Private oLine_Quer_2 As cLine_3D


    Private blnAktiv As Boolean = False

    Private colLine As Color
    Private intLineWidth As Integer
    ''' <summary>
    ''' Reference speed: a speed equal to this value draws the full 512 pixel heading line.
    ''' </summary>
    Private sngV_Bezug As Single = 25
    Private sngVueG As Single = 0 '*20 sm voraus
    Private sngKueG As Single = 0

    Private posGeo As cGeoPos


#End Region

#Region "Konstukor Initialisierung"
    ''' <summary>
    ''' The three lines are given their pixel position only when Position is set or the reference
    ''' tile changes, not in the constructor.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine)
        oEngine = engine

        colLine = System.Drawing.Color.Black
        ' The default colour is black at alpha 128, about half opaque.
        colLine = Drawing.Color.FromArgb(cintColorAlpha_Default, colLine)
        intLineWidth = 2

        AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
        AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

        ' The lines are created after colLine and intLineWidth are set, because both are passed in
        ' here.
        oLine_Voraus = New cLine_3D(oEngine, colLine, intLineWidth)
        With oLine_Voraus
            .Linewidth_Anpassen = True
        End With

        oLine_Quer_1 = New cLine_3D(oEngine, colLine, intLineWidth)
        With oLine_Quer_1
            .Linewidth_Anpassen = True
        End With

        oLine_Quer_2 = New cLine_3D(oEngine, colLine, intLineWidth)
        With oLine_Quer_2

            .Linewidth_Anpassen = True
        End With


        posGeo = New cGeoPos(0, 0)
        With oLine_Voraus
            ' The heading line starts at full length; UpdateVoraus rescales it once VuegG or
            ' V_Bezug is set.
            .Len_Pixel = csngLen_Voraus_Pix
        End With

        With oLine_Quer_1
            .Len_Pixel = csngLen_Quer_Pix
        End With

        With oLine_Quer_2
            .Len_Pixel = csngLen_Quer_Pix
        End With
    End Sub

#End Region

#Region "Funktionen"

    Public Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal Value As Boolean)

            blnAktiv = Value

            oLine_Voraus.Aktiv = Value
            oLine_Quer_1.Aktiv = Value
            oLine_Quer_2.Aktiv = Value

            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Property LineColor() As Color
        Get
            Return colLine
        End Get
        Set(ByVal Value As Color)
            ' The incoming alpha is replaced by 255, so this overload gives opaque lines.
            colLine = System.Drawing.Color.FromArgb(255, Value)
            oLine_Voraus.LineColor = colLine
            oLine_Quer_1.LineColor = colLine
            oLine_Quer_2.LineColor = colLine

            oEngine.setUpdateFlag()
        End Set
    End Property

    Public WriteOnly Property LineColor(ByVal sngAlpha As Single) As Color

        Set(ByVal Value As Color)
            Dim intA As Integer
            ' The percentage is scaled to 0-255 and capped at 255; for example, 50 gives 128.
            ' Negative values are not clamped here.
            intA = CInt(sngAlpha / 100 * 255)
            intA = Math.Min(intA, 255)

            colLine = Drawing.Color.FromArgb(intA, Value)
            oLine_Voraus.LineColor = colLine
            oLine_Quer_1.LineColor = colLine
            oLine_Quer_2.LineColor = colLine

            oEngine.setUpdateFlag()
        End Set
    End Property


    Public Property LineWidth() As Integer
        Get
            Return intLineWidth
        End Get
        Set(ByVal Value As Integer)

            intLineWidth = Value
            oLine_Voraus.LineWidth = intLineWidth
            oLine_Quer_1.LineWidth = intLineWidth
            oLine_Quer_2.LineWidth = intLineWidth

            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Property V_Bezug() As Single
        Get
            Return sngV_Bezug
        End Get
        Set(ByVal Value As Single)
            sngV_Bezug = Value
            UpdateVoraus()

            oEngine.setUpdateFlag()
        End Set
    End Property
    ''' <summary>
    ''' Sets the course and turns all three lines to match it.
    ''' </summary>
    Public WriteOnly Property KuegG() As Single
        Set(ByVal Value As Single)
            sngKueG = Value
            Dim sngAlphaR As Single
            ' The course is converted by cGeoPos.Winkel_von_RWK into the angle that the lines'
            ' Alpha uses.
            sngAlphaR = cGeoPos.Winkel_von_RWK(sngKueG)
            oLine_Voraus.Alpha = sngAlphaR
            ' The cross lines point 90 below and 90 above the heading angle, one to each side; for
            ' example, an angle of 30 gives -60 and 120.
            oLine_Quer_1.Alpha = sngAlphaR - 90
            oLine_Quer_2.Alpha = sngAlphaR + 90

            oEngine.setUpdateFlag()
        End Set
    End Property

    Public WriteOnly Property VuegG() As Single
        Set(ByVal Value As Single)
            sngVueG = Value
            UpdateVoraus()

            oEngine.setUpdateFlag()
        End Set
    End Property

#End Region

#Region "Funktionen"

    ''' <summary>
    ''' Length = 512 * VuegG / V_Bezug; for example, with V_Bezug 25 and VuegG 12.5 the rate is 0.5
    ''' and the line is 256 pixels.
    ''' </summary>
    Private Sub UpdateVoraus()
        Dim sngRate As Single = 0
        ' If V_Bezug is zero or negative, the rate stays 0 and the heading line gets length 0;
        ' this also avoids a division by zero.
        If sngV_Bezug > 0 Then
            sngRate = sngVueG / sngV_Bezug
        End If
        Dim sngLength As Single
        sngLength = cVorauspeilung.csngLen_Voraus_Pix * sngRate
        oLine_Voraus.Len_Pixel = sngLength

        oEngine.setUpdateFlag()
    End Sub

    ''' <summary>
    ''' The setter copies x and y into the existing posGeo; the getter returns that internal
    ''' instance.
    ''' </summary>
    Public Property Position() As cGeoPos
        Get
            Return posGeo
        End Get
        Set(ByVal Value As cGeoPos)
            posGeo.x = Value.x
            posGeo.y = Value.y
            UpdatePixelPos()

            oEngine.setUpdateFlag()
        End Set
    End Property

    ''' <summary>
    ''' Maps the stored geographic position once and gives the same pixel origin to all three lines.
    ''' </summary>
    Private Sub UpdatePixelPos()
        Dim posPix As cPixPos
        posPix = oEngine.mapPix_Geo(posGeo)
        oLine_Quer_1.Pos_Pixel = posPix
        oLine_Quer_2.Pos_Pixel = posPix
        oLine_Voraus.Pos_Pixel = posPix
    End Sub

    Private Sub On_MapChanged(ByVal sender As Object)
        UpdatePixelPos()
    End Sub

#End Region

#Region "Handler"

    ''' <summary>
    ''' The three lines draw only on layer 2 and only while Aktiv is set.
    ''' </summary>
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        If intEbene = cintEbene Then
            If blnAktiv Then
                oLine_Voraus.Draw()
                oLine_Quer_1.Draw()
                oLine_Quer_2.Draw()
            End If
        End If

    End Sub

#End Region


End Class

''' <summary>
''' Draws four lines from a geographic position, at the course angle plus and minus RWK and plus and
''' minus twice RWK, each 170 pixels long.
''' </summary>
Public Class cWendewinkel
#Region "Felder"
    Private Const cintEbene As Integer = 2

    Private Const cintColorAlpha_Default As Integer = 128  '(0-255)

    Private oEngine As cEngine

    Private Const csngLen_Quer_Pix As Single = 170
#End Region

#Region " Eigenschaften"
    Private oLine_1R As cLine_3D
    Private oLine_1L As cLine_3D
    Private oLine_2R As cLine_3D
    Private oLine_2L As cLine_3D

    Private blnAktiv As Boolean = False

    Private colLine As Color
    Private intLineWidth As Integer
    ''' <summary>
    ''' The turn angle in the same units as the line Alpha. The default 45 puts the outer pair at
    ''' plus and minus 90 from the course.
    ''' </summary>
    Private sngRWK As Single = 45
    Private sngKueG As Single = 0
    Private posGeo As cGeoPos


#End Region

#Region "Konstukor Initialisierung"
    ''' <summary>
    ''' The colour and width must be set before CreateLine runs, because each line copies them when
    ''' it is created.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine)
        oEngine = engine

        colLine = System.Drawing.Color.Black
        colLine = Drawing.Color.FromArgb(cintColorAlpha_Default, colLine)
        intLineWidth = 2

        AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
        AddHandler oEngine.dxCore.dxRender, AddressOf On_Render


        oLine_1R = CreateLine()
        oLine_1L = CreateLine()
        oLine_2R = CreateLine()
        oLine_2L = CreateLine()

        posGeo = New cGeoPos(0, 0)
    End Sub
    ''' <summary>
    ''' Creates a line from the current colour and width with the fixed 170 pixel length.
    ''' </summary>
    Private Function CreateLine() As cLine_3D
        Dim l As New cLine_3D(oEngine, colLine, intLineWidth)

        With l
            .Linewidth_Anpassen = True
            .Len_Pixel = csngLen_Quer_Pix
        End With
        CreateLine = l
    End Function


#End Region

#Region "Funktionen"

    Public Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal Value As Boolean)

            blnAktiv = Value
            oLine_1R.Aktiv = Value
            oLine_1L.Aktiv = Value
            oLine_2R.Aktiv = Value
            oLine_2L.Aktiv = Value

            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Property LineColor() As Color
        Get
            Return colLine
        End Get
        Set(ByVal Value As Color)
            ' The incoming alpha is replaced by 255, so this overload gives opaque lines.
            colLine = System.Drawing.Color.FromArgb(255, Value)
            oLine_1R.LineColor = colLine
            oLine_1L.LineColor = colLine
            oLine_2R.LineColor = colLine
            oLine_2L.LineColor = colLine

            oEngine.setUpdateFlag()
        End Set
    End Property
    Public WriteOnly Property LineColor(ByVal sngAlpha As Single) As Color

        Set(ByVal Value As Color)
            Dim intA As Integer
            ' The percentage is scaled to 0-255 and capped at 255; for example, 50 gives 128.
            ' Negative values are not clamped here.
            intA = CInt(sngAlpha / 100 * 255)
            intA = Math.Min(intA, 255)

            colLine = Drawing.Color.FromArgb(intA, Value)
            oLine_1R.LineColor = colLine
            oLine_1L.LineColor = colLine
            oLine_2R.LineColor = colLine
            oLine_2L.LineColor = colLine

            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Property LineWidth() As Integer
        Get
            Return intLineWidth
        End Get
        Set(ByVal Value As Integer)

            intLineWidth = Value
            oLine_1R.LineWidth = intLineWidth
            oLine_1L.LineWidth = intLineWidth
            oLine_2R.LineWidth = intLineWidth
            oLine_2L.LineWidth = intLineWidth

            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Property RWK() As Single
        Get
            Return sngRWK
        End Get
        Set(ByVal Value As Single)

            ' The new angle is stored and the lines are turned to it around the current course.
            sngRWK = Value
            KuegG = sngKueG

            oEngine.setUpdateFlag()
        End Set
    End Property

    ''' <summary>
    ''' Stores the course and sets the angles of all four lines from it together with the current
    ''' RWK.
    ''' </summary>
    Public WriteOnly Property KuegG() As Single
        Set(ByVal Value As Single)
            sngKueG = Value
            Dim sngAlpha_RWK As Single
            sngAlpha_RWK = cGeoPos.Winkel_von_RWK(sngKueG)
            ' For example, a course angle of 10 with RWK 45 gives -35 and 55 for the inner pair
            ' and -80 and 100 for the outer pair.
            oLine_1L.Alpha = sngAlpha_RWK - sngRWK
            oLine_1R.Alpha = sngAlpha_RWK + sngRWK
            oLine_2L.Alpha = sngAlpha_RWK - 2 * sngRWK
            oLine_2R.Alpha = sngAlpha_RWK + 2 * sngRWK

            oEngine.setUpdateFlag()
        End Set
    End Property
    ''' <summary>
    ''' The setter copies x and y into the existing posGeo and then sets the pixel position of all
    ''' four lines again.
    ''' </summary>
    Public Property Position() As cGeoPos
        Get
            Return posGeo
        End Get
        Set(ByVal Value As cGeoPos)
            posGeo.x = Value.x
            posGeo.y = Value.y
            UpdatePixelPos()

            oEngine.setUpdateFlag()
        End Set
    End Property

    ''' <summary>
    ''' Maps the geographic position once and gives the same pixel origin to all four lines, so the
    ''' fan spreads out from one point.
    ''' </summary>
    Private Sub UpdatePixelPos()
        Dim posPix As cPixPos
        posPix = oEngine.mapPix_Geo(posGeo)
        oLine_1L.Pos_Pixel = posPix
        oLine_1R.Pos_Pixel = posPix
        oLine_2L.Pos_Pixel = posPix
        oLine_2R.Pos_Pixel = posPix
    End Sub

#End Region

#Region "Funktionen"

    Private Sub On_MapChanged(ByVal sender As Object)
        UpdatePixelPos()
    End Sub

#End Region


#Region "Handler"

    ''' <summary>
    ''' The four lines draw only on layer 2 and only while Aktiv is set.
    ''' </summary>
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        If intEbene = cintEbene Then
            If blnAktiv Then
                oLine_1L.Draw()
                oLine_1R.Draw()
                oLine_2L.Draw()
                oLine_2R.Draw()

            End If
        End If

    End Sub

#End Region

#Region "private und protected sub"

    ''' <summary>
    ''' ByRef lets this clear the caller's field after Dispose. A second call on the same field does
    ''' nothing, because of the Nothing check.
    ''' </summary>
    Private Sub DisposeFlatLine(ByRef oLine As cLine_3D)

        If Not oLine Is Nothing Then
            oLine.Dispose()
            oLine = Nothing
        End If
    End Sub

#End Region
End Class

End Namespace
