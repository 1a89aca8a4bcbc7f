' Draws a rectangle around an anchor point as an optional filled quad and an optional outline,
' both using corners derived from the object's alignment and size. The fill is a colored vertex
' buffer that exists only while Fill is on; it is rebuilt when fill, fill color or size changes.
' The outline is drawn each frame by a Line object through the combined world, view and projection
' matrix. By default only a black outline is drawn, and dim gray is preset as the fill color.
' Sizes are kept at one hundredth of their pixel values.
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine
    Public NotInheritable Class cRectangle
        Inherits cPrimObject


#Region "members"

        Private lineRect As Microsoft.DirectX.Direct3D.Line
        ''' <summary>
        ''' Created only when InitDX runs with Fill on, and bound by Draw only in that case.
        ''' </summary>
        Private vbRect As Microsoft.DirectX.Direct3D.VertexBuffer

        Private sizeRect As New SizeF

        Private blnLine As Boolean = True
        Private colLine As Color

        Private sngLineWidth As Single = 1

        Private blnFill As Boolean = False
        Private colFill As Color

#End Region

        ''' <summary>
        ''' Builds the Line object at once; the fill buffer follows only when Fill is switched on
        ''' later, through ReInit.
        ''' </summary>
        Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef, ByVal size_Pix As SizeF)
            MyBase.New(oDXCore, pos_Pix, enCoordRef)
            Me.colLine = Color.Black
            Me.colFill = Color.DimGray
            Me.LineWidth = 1
            Me.Pos_Pixel = pos_Pix
            Me.Size_Pixel = size_Pix
            Me.InitDX()
        End Sub

        Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef, ByVal size_Pix As SizeF, ByVal colLine As Color, ByVal lineWidth As Single)

            MyBase.New(oDXCore, pos_Pix, enCoordRef)
            Me.colLine = colLine
            Me.colFill = Color.DimGray
            Me.LineWidth = lineWidth
            Me.Pos_Pixel = pos_Pix
            Me.Size_Pixel = size_Pix
            Me.InitDX()
        End Sub

#Region "Device management"
        ''' <summary>
        ''' The line and the buffer belong to one device, so they are released and rebuilt on the
        ''' device the core now holds.
        ''' </summary>
        Protected Overrides Sub On_CoreReset(ByVal sender As Object)

            ''reassign Device (new Instance player might has changed resolution)
            Me._device = Me._dxCore.Device
            Me.DisposeDX()
            Me.InitDX()

        End Sub

        Protected Overrides Sub InitDX()

            If Not Me.lineRect Is Nothing Then
                If Not Me.lineRect.Disposed Then Me.lineRect.Dispose()
            End If
            Me.lineRect = New Microsoft.DirectX.Direct3D.Line(Me._device)

            ' Because the buffer is skipped while Fill is off, turning Fill on must set ReInit,
            ' which the Fill setter does.
            If Me.blnFill Then
                If Not Me.vbRect Is Nothing Then
                    If Not Me.vbRect.Disposed Then Me.vbRect.Dispose()
                End If
                Dim vFormat As Direct3D.VertexFormats = Microsoft.DirectX.Direct3D.CustomVertex.PositionColored.Format
                Me.vbRect = New Microsoft.DirectX.Direct3D.VertexBuffer(GetType(Microsoft.DirectX.Direct3D.CustomVertex.PositionColored), 6, Me._device, Direct3D.Usage.WriteOnly, vFormat, Direct3D.Pool.Default)

                Dim vArray() As Direct3D.CustomVertex.PositionColored = CType(Me.vbRect.Lock(0, Direct3D.LockFlags.None), Direct3D.CustomVertex.PositionColored())

                Dim x0, y0, x1, y1 As Single
                Me.getRectPoints(x0, y0, x1, y1)
                Dim z As Single = 0
                ' Two triangles sharing the diagonal from (x0,y0) to (x1,y1) cover the rectangle.
                vArray(0).X = x0 : vArray(0).Y = y0 : vArray(0).Z = z
                vArray(1).X = x0 : vArray(1).Y = y1 : vArray(1).Z = z
                vArray(2).X = x1 : vArray(2).Y = y1 : vArray(2).Z = z
                vArray(3).X = x1 : vArray(3).Y = y0 : vArray(3).Z = z
                vArray(4).X = x0 : vArray(4).Y = y0 : vArray(4).Z = z
                vArray(5).X = x1 : vArray(5).Y = y1 : vArray(5).Z = z

                ' The fill color is baked into each vertex, so changing FillColor has to trigger a
                ' rebuild.
                For i As Integer = 0 To 5
                    vArray(i).Color = colFill.ToArgb
                Next
                Me.vbRect.Unlock()

            End If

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

        End Sub

        Public Overrides Sub Dispose()

            Me.DisposeDX()

            Me.blnDisposed = True

        End Sub

#End Region

#Region "allgemeine Funktionen"

        ''' <summary>
        ''' Middle alignments center the rectangle on Y, Top alignments span -height to 0, and all
        ''' others 0 to height. Center alignments center it on X, Left alignments span 0 to width,
        ''' and all others -width to 0. E.g. 100 × 50 px at MiddleRight gives x -1 to 0 and y -0.25
        ''' to 0.25.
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

        Public Shadows Property Size_Pixel() As SizeF
            Get

                Dim tmpSize As New SizeF(sizeRect.Width, sizeRect.Height)

                tmpSize.Width *= 100
                tmpSize.Height *= 100

                Return tmpSize
            End Get
            Set(ByVal Value As SizeF)

                ' Stored at 1/100; the corners move, so ReInit asks Draw to rebuild the fill.
                sizeRect.Width = Value.Width / 100
                sizeRect.Height = Value.Height / 100

                Me.ReInit = True


            End Set
        End Property

        ''' <summary>
        ''' Line, LineColor and LineWidth are read in Draw each frame and need no rebuild.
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

        Public Property Fill() As Boolean
            Get
                Return Me.blnFill
            End Get
            Set(ByVal Value As Boolean)
                Me.blnFill = Value
                Me.ReInit = True
            End Set
        End Property


        Public Property FillColor() As Color
            Get
                Return Me.colFill
            End Get
            Set(ByVal Value As Color)
                Me.colFill = Value
                Me.ReInit = True
            End Set
        End Property

#End Region

        Public Sub Draw()


            If Not Me.Visible Then Exit Sub

            Me.initDraw()

            '----------------------------------
            ' Set up the world transform "Matrix"

            Me.calcWorldTransform(Microsoft.DirectX.Matrix.Identity)

            Me._device.Transform.World = Me.matWorldTransform

            If Me.blnFill Then

                ' The rebuild is checked only inside the fill branch, so changes made while Fill
                ' is off wait until Fill is switched on, which sets ReInit itself.
                If Me.ReInit Then
                    Me.InitDX()
                End If

                ' Texture stage 0 is cleared so the plain vertex colors are drawn untextured.
                Me._device.SetTexture(0, Nothing)
                Me._device.SetStreamSource(0, Me.vbRect, 0)
                Me._device.VertexFormat = Microsoft.DirectX.Direct3D.CustomVertex.PositionColored.Format

                Me._device.DrawPrimitives(Direct3D.PrimitiveType.TriangleList, 0, 2)

            End If

            '------------------------------------------
            If Me.blnLine Then

                Dim matLapMat As Microsoft.DirectX.Matrix

                Dim tmpArr_Lin(4) As Microsoft.DirectX.Vector3

                Dim x0, y0, x1, y1 As Single

                Me.getRectPoints(x0, y0, x1, y1)

                Dim z As Single = 0

                ' Five points return to the first corner to close the outline.
                tmpArr_Lin(0).X = x0 : tmpArr_Lin(0).Y = y0 : tmpArr_Lin(0).Z = z
                tmpArr_Lin(1).X = x1 : tmpArr_Lin(1).Y = y0 : tmpArr_Lin(1).Z = z
                tmpArr_Lin(2).X = x1 : tmpArr_Lin(2).Y = y1 : tmpArr_Lin(2).Z = z
                tmpArr_Lin(3).X = x0 : tmpArr_Lin(3).Y = y1 : tmpArr_Lin(3).Z = z
                tmpArr_Lin(4).X = x0 : tmpArr_Lin(4).Y = y0 : tmpArr_Lin(4).Z = z

                ' The Line object projects the points itself, so it needs world, view and
                ' projection combined; its width stays in pixels and does not scale with the
                ' rectangle.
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
