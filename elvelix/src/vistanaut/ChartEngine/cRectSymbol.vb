' Draws an image as a textured rectangle, with an optional outline, that can be rotated and zoomed
' around its anchor point. The picture is cloned and kept so the texture can be rebuilt whenever
' the Direct3D resources are recreated, such as after a core reset or a size change. Both the
' textured quad and the outline use corners derived from the object's alignment and the same world
' matrix of rotation, zoom and inherited placement. Sizes are held at one hundredth of their pixel
' values.
Imports System.Drawing.Imaging
Imports System.Drawing
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine
    Public NotInheritable Class cRectSymbol
        Inherits cPrimObject

#Region "members"

        ''' <summary>
        ''' Outline drawer, used only while Line is on.
        ''' </summary>
        Private lineRect As Microsoft.DirectX.Direct3D.Line
        Private vbRect As Microsoft.DirectX.Direct3D.VertexBuffer

        ''' <summary>
        ''' Texture coordinates reached at the right and lower image edges; values below 1 show only
        ''' part of the image.
        ''' </summary>
        Private sngTu As Single = 1
        Private sngTv As Single = 1
        Private txSymbol As Microsoft.DirectX.Direct3D.Texture

        ''' <summary>
        ''' Owned clone of the assigned picture, kept with its format so InitDX can rebuild the
        ''' texture at any time.
        ''' </summary>
        Private img As Image
        Private imgFormat As ImageFormat

        ''' <summary>
        ''' Width and height in internal units (pixels / 100).
        ''' </summary>
        Private sizeRect As New SizeF

        Private blnLine As Boolean = False
        Private colLine As Color

        Private sngLineWidth As Single = 1

        ''' <summary>Rotation angle of the object in degrees</summary>
        Private sngAlpha As Single = 0 'rotation angle

        ''' <summary>Zoom factor of the object</summary>
        Private sngZoomfaktor As Single = 1


#End Region


        ''' <summary>
        ''' Size_Pixel sets ReInit, but the InitDX call at the end builds the line and the vertex
        ''' buffer at once and clears the flag; no texture exists until PictureSymbol is set.
        ''' </summary>
        Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef, ByVal size_Pix As SizeF)

            MyBase.New(oDXCore, pos_Pix, enCoordRef)
            Me.colLine = Color.Black
            Me.LineWidth = 1
            Me.Pos_Pixel = pos_Pix
            Me.Size_Pixel = size_Pix
            Me.InitDX()
        End Sub

        Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef, ByVal size_Pix As SizeF, ByVal colLine As Color, ByVal lineWidth As Single)

            MyBase.New(oDXCore, pos_Pix, enCoordRef)
            Me.colLine = colLine
            Me.LineWidth = lineWidth
            Me.Pos_Pixel = pos_Pix
            Me.Size_Pixel = size_Pix
            Me.InitDX()
        End Sub


#Region "Device management"
        ''' <summary>
        ''' All three resources belong to one device, so they are released and rebuilt on the device
        ''' the core now holds; the texture is rebuilt from the kept image.
        ''' </summary>
        Protected Overrides Sub On_CoreReset(ByVal sender As Object)

            ''reassign Device (new Instance player might has changed resolution)
            Me._device = Me._dxCore.Device
            Me.DisposeDX()
            Me.InitDX()

        End Sub

        Protected Overrides Sub InitDX()

            'Dispose Line
            If Not Me.lineRect Is Nothing Then
                If Not Me.lineRect.Disposed Then Me.lineRect.Dispose()
            End If
            Me.lineRect = New Microsoft.DirectX.Direct3D.Line(Me._dxCore.Device)


            'symbol
            If Not Me.txSymbol Is Nothing Then
                If Not Me.txSymbol.Disposed Then Me.txSymbol.Dispose()
            End If

            ' The image is written to a memory stream in its stored format and read back as a
            ' texture; without an image, no texture is made and Draw skips the quad.
            If Not Me.img Is Nothing Then

                Dim mem As New System.IO.MemoryStream
                Me.img.Save(mem, Me.imgFormat)
                Dim w As Integer = Me.img.Width
                Dim h As Integer = Me.img.Height
                ' Rewinding is required because Save leaves the position at the end of the stream,
                ' where reading would find no data.
                mem.Position = 0
                Me.txSymbol = TextureFromStream(mem, Me.img.Width, Me.img.Height)
                mem.Close()
                mem.Dispose()
            End If

            'vb erzeugen
            If Not Me.vbRect Is Nothing Then
                If Not Me.vbRect.Disposed Then Me.vbRect.Dispose()
            End If

            Me.vbRect = New Microsoft.DirectX.Direct3D.VertexBuffer(GetType(Microsoft.DirectX.Direct3D.CustomVertex.PositionTextured), 6, Me._device, Direct3D.Usage.WriteOnly, Microsoft.DirectX.Direct3D.CustomVertex.PositionTextured.Format, Direct3D.Pool.Default)
            Dim vArray() As Direct3D.CustomVertex.PositionTextured = CType(Me.vbRect.Lock(0, Direct3D.LockFlags.None), Direct3D.CustomVertex.PositionTextured())

            Dim x0, y0, x1, y1 As Single
            ' The corners depend on alignment and size, so the buffer must be rebuilt whenever
            ' either changes.
            Me.getRectPoints(x0, y0, x1, y1)
            Dim z As Single = 0
            ' u runs from 0 at x0 to Tu at x1 and v from 0 at y1 to Tv at y0, so the image's
            ' top-left corner lands at (x0, y1); triangles (0,1,2) and (3,4,5) cover the quad.
            vArray(0).X = x0 : vArray(0).Y = y0 : vArray(0).Z = z : vArray(0).Tu = 0 : vArray(0).Tv = Me.sngTv
            vArray(1).X = x0 : vArray(1).Y = y1 : vArray(1).Z = z : vArray(1).Tu = 0 : vArray(1).Tv = 0
            vArray(2).X = x1 : vArray(2).Y = y1 : vArray(2).Z = z : vArray(2).Tu = Me.sngTu : vArray(2).Tv = 0
            vArray(3).X = x1 : vArray(3).Y = y0 : vArray(3).Z = z : vArray(3).Tu = Me.sngTu : vArray(3).Tv = Me.sngTv
            vArray(4).X = x0 : vArray(4).Y = y0 : vArray(4).Z = z : vArray(4).Tu = 0 : vArray(4).Tv = Me.sngTv
            vArray(5).X = x1 : vArray(5).Y = y1 : vArray(5).Z = z : vArray(5).Tu = Me.sngTu : vArray(5).Tv = 0

            Me.vbRect.Unlock()

            Me.ReInit = False

        End Sub

        Protected Overrides Sub DisposeDX()

            If Not Me.lineRect Is Nothing Then
                If Not Me.lineRect.Disposed Then Me.lineRect.Dispose()
                Me.lineRect = Nothing
            End If

            If Not Me.vbRect Is Nothing Then
                If Not Me.vbRect.Disposed Then Me.vbRect.Dispose()
                Me.vbRect = Nothing
            End If

            If Not Me.txSymbol Is Nothing Then
                If Not Me.txSymbol.Disposed Then Me.txSymbol.Dispose()
                Me.txSymbol = Nothing
            End If

        End Sub

        Public Overrides Sub Dispose()
            Me.DisposeDX()
            ' The image is a clone owned by this object, so it is released here together with the
            ' device resources.
            If Not Me.img Is Nothing Then Me.img.Dispose()

            Me.blnDisposed = True

        End Sub


#End Region

#Region "allgemeine Funktionen"

        ''' <summary>
        ''' Middle alignments center the rectangle on Y, Top alignments span -height to 0, and all
        ''' others 0 to height. Center alignments center it on X, Left alignments span 0 to width,
        ''' and all others -width to 0. E.g. 40 × 20 px at TopLeft gives x 0 to 0.4 and y -0.2 to 0.
        ''' </summary>
        Private Sub getRectPoints(ByRef x0 As Single, ByRef y0 As Single, ByRef x1 As Single, ByRef y1 As Single)

            If Me.alignObject = ContentAlignment.MiddleCenter Or Me.alignObject = ContentAlignment.MiddleLeft Or Me.alignObject = ContentAlignment.MiddleRight Then
                y0 = -sizeRect.Height / 2
                y1 = sizeRect.Height / 2
            ElseIf Me.alignObject = ContentAlignment.TopCenter Or Me.alignObject = ContentAlignment.TopLeft Or Me.alignObject = ContentAlignment.TopRight Then
                y0 = -sizeRect.Height
                y1 = 0
            Else 'unten ausrichten
                y0 = 0
                y1 = sizeRect.Height
            End If

            If Me.alignObject = ContentAlignment.BottomCenter Or Me.alignObject = ContentAlignment.MiddleCenter Or Me.alignObject = ContentAlignment.TopCenter Then
                x0 = -sizeRect.Width / 2
                x1 = sizeRect.Width / 2
            ElseIf Me.alignObject = ContentAlignment.BottomLeft Or Me.alignObject = ContentAlignment.MiddleLeft Or Me.alignObject = ContentAlignment.TopLeft Then
                x0 = 0
                x1 = sizeRect.Width
            Else
                x0 = -sizeRect.Width
                x1 = 0
            End If

        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Clones the picture so the caller may dispose its own copy, frees any earlier clone,
        ''' shows the full image and rebuilds the texture immediately.
        ''' </summary>
        Public WriteOnly Property PictureSymbol(ByVal format As ImageFormat) As Image
            Set(ByVal Value As Image)

                Me.imgFormat = format
                If Not Me.img Is Nothing Then Me.img.Dispose()
                Me.img = CType(Value.Clone, Image)
                Me.sngTu = 1
                Me.sngTv = 1
                Me.InitDX()


            End Set
        End Property

        Public WriteOnly Property PictureSymbol(ByVal format As ImageFormat, ByVal sizeUsage As Size) As Image
            Set(ByVal Value As Image)

                Me.imgFormat = format
                If Not Me.img Is Nothing Then Me.img.Dispose()
                Me.img = CType(Value.Clone, Image)

                ' Tu and Tv are the used share of the image; e.g. 200 × 100 used of a 256 × 256
                ' image gives 0.78125 and 0.390625, so only that top-left region is stretched over
                ' the rectangle.
                Me.sngTu = CSng(sizeUsage.Width) / CSng(img.Width)
                Me.sngTv = CSng(sizeUsage.Height) / CSng(img.Height)

                Me.InitDX()

            End Set
        End Property

        Public Shadows Property Size_Pixel() As SizeF
            Get

                Dim tmpSize As New SizeF(sizeRect.Width, sizeRect.Height)

                tmpSize.Width *= 100
                tmpSize.Height *= 100

                Return tmpSize
            End Get
            Set(ByVal Value As SizeF)

                ' Stored at 1/100; the corners change, so ReInit makes Draw rebuild the vertex
                ' buffer.
                sizeRect.Width = Value.Width / 100
                sizeRect.Height = Value.Height / 100

                Me.ReInit = True

            End Set
        End Property

        ''' <summary>
        ''' Line, LineColor and LineWidth are read in Draw each frame and take effect without a
        ''' rebuild.
        ''' </summary>
        Public Property Line() As Boolean
            Get
                Return Me.blnLine
            End Get
            Set(ByVal Value As Boolean)
                Me.blnLine = Value
            End Set
        End Property

        Public Property LineColor() As Color
            Get
                Return Me.colLine
            End Get
            Set(ByVal Value As Color)
                Me.colLine = Value
            End Set
        End Property

        Public Property LineWidth() As Single
            Get
                Return Me.sngLineWidth
            End Get

            Set(ByVal Value As Single)
                Me.sngLineWidth = Value
            End Set
        End Property

        '' Set or Get the rotation angle in degrees of the obj
        Public Property Alpha() As Single
            Get
                Return Me.sngAlpha
            End Get
            Set(ByVal Value As Single)
                Me.sngAlpha = Value
            End Set
        End Property

        '' Set or get Zoomfaktor Value (0 to n) of the obj
        Public Property Zoomfaktor() As Single
            Get
                Return Me.sngZoomfaktor
            End Get
            Set(ByVal Value As Single)
                ' Draw applies this as a uniform scale; 1 keeps the size and 0 collapses the
                ' symbol.
                Me.sngZoomfaktor = Value
            End Set
        End Property

#End Region

        Public Sub Draw()

            If Not Me.Visible Then Exit Sub

            Me.initDraw()

            '----------------------------------
            ' Set up the world transform "Matrix"
            Dim matLap, matDum As Microsoft.DirectX.Matrix

            matDum = Microsoft.DirectX.Matrix.Identity
            ' Rotation is applied first and the zoom after, both about the anchor;
            ' calcWorldTransform combines them with the object's placement.
            matDum.RotateZ(Me.sngAlpha / 180 * Math.PI)
            matLap = matDum

            matDum = Microsoft.DirectX.Matrix.Identity
            matDum.Scale(Me.sngZoomfaktor, Me.sngZoomfaktor, Me.sngZoomfaktor)
            matLap = Microsoft.DirectX.Matrix.Multiply(matLap, matDum)

            Me.calcWorldTransform(matLap)

            Me._device.Transform.World = Me.matWorldTransform

            'symbol
            If Me.ReInit Then
                ' The rebuild runs before the buffer is bound, so size changes show in this same
                ' frame.
                Me.InitDX()
            End If
            If Not Me.txSymbol Is Nothing Then

                Me._device.SetTexture(0, Me.txSymbol)
                Me._device.SetStreamSource(0, Me.vbRect, 0)
                Me._device.VertexFormat = Microsoft.DirectX.Direct3D.CustomVertex.PositionTextured.Format
                Me._device.DrawPrimitives(Direct3D.PrimitiveType.TriangleList, 0, 2)
                ' The texture is unbound afterwards so later untextured draws are not affected by
                ' it.
                Me._device.SetTexture(0, Nothing)

            End If

            '------------------------------------------
            If Me.blnLine Then

                Dim matLapMat As Microsoft.DirectX.Matrix

                Dim tmpArr_Lin(4) As Microsoft.DirectX.Vector3

                Dim x0, y0, x1, y1 As Single

                Me.getRectPoints(x0, y0, x1, y1)

                Dim z As Single = 0

                ' Five points close the outline by returning to the first corner, using the same
                ' corners as the quad.
                tmpArr_Lin(0).X = x0 : tmpArr_Lin(0).Y = y0 : tmpArr_Lin(0).Z = z
                tmpArr_Lin(1).X = x1 : tmpArr_Lin(1).Y = y0 : tmpArr_Lin(1).Z = z
                tmpArr_Lin(2).X = x1 : tmpArr_Lin(2).Y = y1 : tmpArr_Lin(2).Z = z
                tmpArr_Lin(3).X = x0 : tmpArr_Lin(3).Y = y1 : tmpArr_Lin(3).Z = z
                tmpArr_Lin(4).X = x0 : tmpArr_Lin(4).Y = y0 : tmpArr_Lin(4).Z = z

                ' The combined matrix makes the outline rotate and zoom with the symbol, while the
                ' Line width stays in pixels.
                matLapMat = Me._device.Transform.World * Me._device.Transform.View * Me._device.Transform.Projection

                Me.lineRect.Width = Me.sngLineWidth
                Me.lineRect.Antialias = cDXCore.LineAntialias
                Me.lineRect.Begin()
                Me.lineRect.DrawTransform(tmpArr_Lin, matLapMat, Me.colLine.ToArgb())
                Me.lineRect.End()

            End If

        End Sub


    End Class
End Namespace
