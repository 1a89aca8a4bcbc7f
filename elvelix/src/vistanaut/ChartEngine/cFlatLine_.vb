' Draws a straight line of adjustable width as a filled rectangle. A unit quad kept in a vertex
' buffer is scaled to the line's length and width, rotated by its angle, and then placed by the
' inherited world transform. Start point, angle and length are the stored state, and the end point
' in _posObject2 is recomputed whenever one of them changes. Setting the end point instead derives
' the angle and length back from it. Positions and lengths are held internally at one hundredth of
' their pixel values, and a color change marks the buffer for a rebuild that Draw performs.
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine
    Public NotInheritable Class cFlatLine_
        Inherits cPrimObject

#Region "members"
        ''' <summary>
        ''' Six PositionColored vertices forming the unit quad; the line color is baked into them,
        ''' so a color change needs InitDX to run again.
        ''' </summary>
        Private vbRect As Microsoft.DirectX.Direct3D.VertexBuffer

        'Endpunkt der Linie, kann über Props gesetzt oder evaluiert werden. Ist abhängig
        'von Pos_Pixel; bewegt sich Startpunkt, so bewegt sich der Endpunkt parallel verschoben
        Private _posObject2 As Vector3

        ''' <summary>
        ''' Angle in degrees, measured from the X axis; Cos gives the end's X offset and Sin its Y
        ''' offset.
        ''' </summary>
        Private sngAlpha As Single
        ''' <summary>
        ''' Length in internal units (pixels / 100); Draw uses it directly as the X scale of the
        ''' unit quad.
        ''' </summary>
        Private sngLen As Single

        Private colLine As Color

        ''' <summary>
        ''' Width in pixels; Draw divides it by 100, like the other sizes, before scaling the quad's
        ''' Y extent.
        ''' </summary>
        Private sngLineWidth As Single = 1

        'bei breiten Linien
        Private blnLinewidth_Anpassen As Boolean

#End Region

#Region "Device management"

        Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef)
            MyBase.New(oDXCore, pos_Pix, enCoordRef)
            ' The color is assigned before InitDX because the vertices copy colLine when the
            ' buffer is filled.
            Me.colLine = Color.Black
            Me.InitDX()
        End Sub

        ''' <summary>
        ''' The vertex buffer lives in Pool.Default and belongs to one device, so after a core reset
        ''' it is released and rebuilt; _device must be reassigned first because InitDX creates the
        ''' buffer on Me._device.
        ''' </summary>
        Protected Overrides Sub On_CoreReset(ByVal sender As Object)

            'reassign Device (new Instance player might has changed resolution)
            Me._device = Me._dxCore.Device

            Me.DisposeDX()
            Me.InitDX()

        End Sub

        ''' <summary>
        ''' Fills a quad spanning 0 to 1 on X and -0.5 to 0.5 on Y, so the line starts at the local
        ''' origin with its width centered on the axis; Draw's scaling turns this into the final
        ''' rectangle.
        ''' </summary>
        Protected Overrides Sub InitDX()

            If Not Me.vbRect Is Nothing Then
                If Not Me.vbRect.Disposed Then Me.vbRect.Dispose()
            End If

            Dim vFormat As Direct3D.VertexFormats = Microsoft.DirectX.Direct3D.CustomVertex.PositionColored.Format
            Me.vbRect = New Microsoft.DirectX.Direct3D.VertexBuffer(GetType(Microsoft.DirectX.Direct3D.CustomVertex.PositionColored), 6, Me._device, Direct3D.Usage.WriteOnly, vFormat, Direct3D.Pool.Default)

            Dim vArray() As Direct3D.CustomVertex.PositionColored = CType(Me.vbRect.Lock(0, Direct3D.LockFlags.None), Direct3D.CustomVertex.PositionColored())

            Dim x0, x1, y0, y1 As Single

            Dim z As Single = 0
            x0 = 0
            y0 = -0.5
            x1 = 1
            y1 = 0.5

            ' Triangles (0,1,2) and (3,4,5) share the diagonal from (x0,y0) to (x1,y1) and
            ' together cover the whole quad.
            vArray(0).X = x0 : vArray(0).Y = y0 : vArray(0).Z = z
            vArray(1).X = x0 : vArray(1).Y = y1 : vArray(1).Z = z
            vArray(2).X = x1 : vArray(2).Y = y1 : vArray(2).Z = z
            vArray(3).X = x1 : vArray(3).Y = y0 : vArray(3).Z = z
            vArray(4).X = x0 : vArray(4).Y = y0 : vArray(4).Z = z
            vArray(5).X = x1 : vArray(5).Y = y1 : vArray(5).Z = z

            For i As Integer = 0 To 5
                vArray(i).Color = colLine.ToArgb
            Next


            Me.vbRect.Unlock()
            ' Clearing ReInit keeps Draw from rebuilding the buffer again on the next frame.
            Me.ReInit = False

        End Sub

        Protected Overrides Sub DisposeDX()

            If Not Me.vbRect Is Nothing Then
                If Not Me.vbRect.Disposed Then Me.vbRect.Dispose()
                Me.vbRect = Nothing
            End If

        End Sub

        Public Overrides Sub Dispose()
            Me.DisposeDX()

            Me.blnDisposed = True

        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Sets or Gets the start point of the line in the PlotAreaRef of the cChartBase.
        ''' </summary>
        ''' <remarks>The end point is moved along with the start point.</remarks>
        Public Overrides Property Pos_Pixel() As Vector3
            Get
                Return MyBase.Pos_Pixel
            End Get
            Set(ByVal Value As Vector3)
                ' The end is recomputed from the stored length and angle, so the line moves in
                ' parallel; e.g. length 2 (200 px) at 0° with a new start of (300, 100) px puts
                ' the end at (5, 1) internal.
                MyBase.Pos_Pixel = Value 'default set or get point

                Me._posObject2.X = Me.sngLen * CType(Math.Cos(Me.sngAlpha * Math.PI / 180), Single)
                Me._posObject2.Y = Me.sngLen * CType(Math.Sin(Me.sngAlpha * Math.PI / 180), Single)

                Me._posObject2.X = Me._posObject2.X + MyBase.Pos_Pixel.X / 100
                Me._posObject2.Y = Me._posObject2.Y + MyBase.Pos_Pixel.Y / 100

            End Set
        End Property

        ''' <summary>
        ''' Sets or Gets the end point of the line in the PlotAreaRef of the cChartBase. 
        ''' </summary>
        Public Property Pos_Pixel2() As Vector3
            Get

                ' Returns a copy scaled by 100, so callers get pixels while _posObject2 stays in
                ' internal units; Z is scaled too, but only the setter writes it.
                Dim posPixel2 As New Vector3(Me._posObject2.X, Me._posObject2.Y, Me._posObject2.Z)
                posPixel2.Scale(100)

                Return posPixel2
            End Get
            Set(ByVal Value As Vector3)
                Me._posObject2.X = Value.X
                Me._posObject2.Y = Value.Y
                Me._posObject2.Z = Value.Z

                ' Stored at 1/100 like every internal coordinate; e.g. (400, 300, 0) px becomes
                ' (4, 3, 0).
                Me._posObject2.Scale(0.01)

                'punkte aktualisieren
                Dim p2 As New VistaCore.cPixPos(Me._posObject2.X - MyBase.Pos_Pixel.X / 100, Me._posObject2.Y - MyBase.Pos_Pixel.Y / 100)

                ' The start-to-end offset in internal units yields the angle and length through
                ' cPixPos, keeping all three stored values consistent for later changes to start,
                ' angle or length.
                Me.sngAlpha = p2.Winkel
                Me.sngLen = p2.Len

            End Set
        End Property

        ''' <summary>
        ''' Set or get the angle of rotation of the line in degrees, length of line will not be changed
        ''' </summary>
        Public Property Alpha() As Single
            Get
                Return Me.sngAlpha
            End Get
            Set(ByVal Value As Single)
                Me.sngAlpha = Value

                ' The end is placed at the unchanged length along the new direction; e.g. length 1
                ' at 90° from start (0, 0) gives an end of about (0, 1).
                Me._posObject2.X = Me.sngLen * CType(Math.Cos(Me.sngAlpha * Math.PI / 180), Single)
                Me._posObject2.Y = Me.sngLen * CType(Math.Sin(Me.sngAlpha * Math.PI / 180), Single)

                Me._posObject2.X = Me._posObject2.X + MyBase.Pos_Pixel.X / 100
                Me._posObject2.Y = Me._posObject2.Y + MyBase.Pos_Pixel.Y / 100

            End Set
        End Property

        ''' <summary>
        ''' set or get length of line to end position, angle of rotation of object will not be changed
        ''' </summary>
        Public Property Len_Pixel() As Single
            Get
                Return Me.sngLen * 100
            End Get
            Set(ByVal Value As Single)
                ' Pixels are divided by 100, then the end moves along the unchanged angle; e.g.
                ' 150 px at 0° from start (100, 0) px gives an end of (2.5, 0).
                Me.sngLen = Value / 100

                Me._posObject2.X = Me.sngLen * CType(Math.Cos(Me.sngAlpha * Math.PI / 180), Single)
                Me._posObject2.Y = Me.sngLen * CType(Math.Sin(Me.sngAlpha * Math.PI / 180), Single)

                Me._posObject2.X = Me._posObject2.X + MyBase.Pos_Pixel.X / 100
                Me._posObject2.Y = Me._posObject2.Y + MyBase.Pos_Pixel.Y / 100
            End Set
        End Property

        Public Property LineColor() As Color
            Get
                Return Me.colLine
            End Get
            Set(ByVal Value As Color)
                Me.colLine = Value
                ' The color only takes effect when Draw sees ReInit and refills the buffer.
                Me.ReInit = True
            End Set
        End Property

        Public Property LineWidth() As Single
            Get
                Return Me.sngLineWidth
            End Get

            Set(ByVal Value As Single)
                Me.sngLineWidth = Value
                Me.ReInit = True

            End Set
        End Property

        'bei breiten Zylindern und Linien
        Public Property Linewidth_Anpassen() As Boolean
            Get
                Return Me.blnLinewidth_Anpassen
            End Get
            Set(ByVal Value As Boolean)
                ' When set, Draw divides the width by the core's Zoomfaktor.
                Me.blnLinewidth_Anpassen = Value
            End Set
        End Property

#End Region

        Public Sub Draw()

            Dim matLap, matDumy As Microsoft.DirectX.Matrix
            Dim pixDum As VistaCore.cPixPos
            Dim sngLen, sngWinkelRad, sngLineWidth, sngNeigung As Single

            If Not Me.Visible Then Exit Sub

            ' A pending rebuild from a color change runs before the buffer is bound.
            If Me.ReInit Then
                Me.InitDX()

            End If

            Me.initDraw()

            '----------------------------------
            ' Set up the world transform "Matrix"

            matDumy = Microsoft.DirectX.Matrix.Identity

            '--------------------
            'rahmen hinzugefügt: breite evaluieren
            Dim matSkal As Microsoft.DirectX.Matrix

            matSkal = Microsoft.DirectX.Matrix.Identity
            sngLineWidth = Me.sngLineWidth / 100

            If Me.blnLinewidth_Anpassen Then
                ' E.g. 4 px at zoom 2 becomes 0.04 / 2 = 0.02.
                sngLineWidth = sngLineWidth / Me._dxCore.Zoomfaktor
            End If
            'Breite anpassen, zumindest nicht verschmälern lassen
            sngNeigung = Me._dxCore.ChartNeigung
            ' ChartNeigung is in degrees, and the width is divided by its cosine, so a tilted
            ' chart gets a wider quad; e.g. 60° gives 0.5 and doubles the width. The floor of 0.1
            ' caps this at tenfold and avoids dividing by zero near 90°.
            sngNeigung = CType(Math.Cos(sngNeigung / 180 * Math.PI), Single)
            If sngNeigung < 0.1 Then sngNeigung = 0.1
            sngLineWidth = sngLineWidth / sngNeigung

            '----------------------
            ' length evaluate
            sngLen = Me.sngLen

            '------------------------
            ' now scale, then rotate, then translate
            matDumy = Microsoft.DirectX.Matrix.Identity
            matDumy.Scale(New Vector3(sngLen, sngLineWidth, 1))
            matSkal = Microsoft.DirectX.Matrix.Multiply(matSkal, matDumy)

            pixDum = New VistaCore.cPixPos
            pixDum.x = Me._posObject2.X - Me.posObject.X
            pixDum.y = Me._posObject2.Y - Me.posObject.Y

            sngWinkelRad = CType(Me.sngAlpha * Math.PI / 180, Single)

            matDumy = Microsoft.DirectX.Matrix.Identity
            matDumy.RotateZ(sngWinkelRad)
            ' With row vectors, Multiply applies the left matrix first, so the quad is scaled
            ' along its own axes before it is rotated.
            matSkal = Microsoft.DirectX.Matrix.Multiply(matSkal, matDumy)

            Me.calcWorldTransform(Microsoft.DirectX.Matrix.Identity)
            ' The identity adds no extra local transform; the inherited world transform is applied
            ' last, after scale and rotation.
            matSkal = Microsoft.DirectX.Matrix.Multiply(matSkal, Me.matWorldTransform)

            Me._device.Transform.World = matSkal

            ' Texture stage 0 is cleared so a texture left by another object does not affect the
            ' colored vertices.
            Me._device.SetTexture(0, Nothing)
            Me._device.SetStreamSource(0, Me.vbRect, 0)
            Me._device.VertexFormat = Microsoft.DirectX.Direct3D.CustomVertex.PositionColored.Format
            Me._device.DrawPrimitives(Direct3D.PrimitiveType.TriangleList, 0, 2)

        End Sub

    End Class
End Namespace
