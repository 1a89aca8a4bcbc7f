' Draws an open polyline through a list of points using a Direct3D Line object. Points are stored
' at one hundredth of their pixel values. The first point also sets the object's own position, so
' the world transform anchors at point 0 and Draw passes the other points as offsets from it. Each
' frame, the points are projected through the combined world, view and projection matrix, with
' color and width read at draw time.
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine
    Public NotInheritable Class cPolygon
        Inherits cPrimObject

#Region "members"

        Private lineObj As Microsoft.DirectX.Direct3D.Line

        'punktefeld für mehrfachpoints
        Private _posObject() As Vector3

        Private colLine As Color

        Private sngLineWidth As Single = 1

#End Region

#Region "Device management"

        Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef)
            MyBase.New(oDXCore, pos_Pix, enCoordRef)
            Me.colLine = Color.Black
            Me.InitDX()
        End Sub


        ''' <summary>
        ''' The Line object is tied to the device, so it is released and recreated after a core
        ''' reset; _device is reassigned for later use in Draw.
        ''' </summary>
        Protected Overrides Sub On_CoreReset(ByVal sender As Object)

            'reassign Device (new Instance player might has changed resolution)
            Me._device = Me._dxCore.Device

            Me.DisposeDX()
            Me.InitDX()

        End Sub

        Protected Overrides Sub InitDX()

            If Not Me.lineObj Is Nothing Then
                If Not Me.lineObj.Disposed Then Me.lineObj.Dispose()
            End If
            Me.lineObj = New Microsoft.DirectX.Direct3D.Line(Me._dxCore.Device)

            Me.ReInit = False

        End Sub

        Protected Overrides Sub DisposeDX()

            If Not Me.lineObj Is Nothing Then
                If Not Me.lineObj.Disposed Then Me.lineObj.Dispose()
                Me.lineObj = Nothing
            End If

        End Sub

        Public Overrides Sub Dispose()

            Me.DisposeDX()

            Me.blnDisposed = True

        End Sub


#End Region


#Region "Properties"

        'Legt Anzahl der Punkte fest
        Public Property NoPoints() As Integer
            Get
                If Me._posObject Is Nothing Then Return 0
                Return _posObject.Length
            End Get
            Set(ByVal Value As Integer)
                ' Zero still leaves a one-element array, so NoPoints then reads 1 and Draw draws
                ' nothing; other values keep existing points that fit and add zero vectors.
                If Value = 0 Then
                    ReDim Me._posObject(0)
                Else
                    ReDim Preserve Me._posObject(Value - 1)
                End If
            End Set
        End Property

        ''' <summary>
        '''  Set or Get a point in the PlotAreaRef
        ''' </summary>
        ''' <param name="intIndex">index of point to set or get</param>
        Public Property Point_Pos_Pixel(ByVal intIndex As Integer) As Vector3
            Get
                ' For an index outside the array the property returns no value, so the caller
                ' receives a zero vector.
                If intIndex < Me._posObject.GetLowerBound(0) Or intIndex > Me._posObject.GetUpperBound(0) Then Exit Property

                Dim posPixel As Vector3 = Me._posObject(intIndex)
                posPixel.Scale(100)
                Return posPixel
            End Get
            Set(ByVal Value As Vector3)

                If intIndex < 0 Then Exit Property

                If Me._posObject Is Nothing Then ReDim Me._posObject(0)
                ' Writing past the end grows the array and keeps earlier points; e.g. writing
                ' index 3 into two points gives four, with index 2 left at zero.
                If intIndex > Me._posObject.GetUpperBound(0) Then ReDim Preserve Me._posObject(intIndex)
                Me._posObject(intIndex) = Value
                Me._posObject(intIndex).Scale(0.01)

                ' Point 0 also moves the object's position, which becomes the origin the other
                ' points are measured from in Draw.
                If intIndex = 0 Then Me.Pos_Pixel = Value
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

#End Region

        Public Sub Draw()

            If Not Me.Visible Then Exit Sub

            Dim posLap() As Vector3
            Dim ub As Integer
            Dim i As Integer

            If Me._posObject Is Nothing Then Exit Sub

            ub = Me._posObject.GetUpperBound(0)

            ' A segment needs at least two points; an upper bound below 1 means there are fewer.
            If ub < 1 Then Exit Sub

            Me.initDraw()

            '----------------------------------
            ' Set up the world transform "Matrix"
            Me.calcWorldTransform(Microsoft.DirectX.Matrix.Identity)
            Me._device.Transform.World = Me.matWorldTransform

            ReDim posLap(ub)
            Dim z As Single = 0

            ' Point 0 sits at the local origin because the world transform already places it
            ' there.
            posLap(0).X = 0
            posLap(0).Y = 0
            posLap(0).Z = z

            For i = 1 To ub
                posLap(i).X = Me._posObject(i).X - Me.posObject.X
                posLap(i).Y = Me._posObject(i).Y - Me.posObject.Y
                posLap(i).Z = z
            Next

            Dim matLineMat As Microsoft.DirectX.Matrix

            ' DrawTransform projects the points itself, so it needs world, view and projection
            ' combined into one matrix.
            matLineMat = Me._device.Transform.World * Me._device.Transform.View * Me._device.Transform.Projection

            ' The width goes to the Line object unscaled, while the points are in internal units.
            Me.lineObj.Width = Me.sngLineWidth
            Me.lineObj.Antialias = cDXCore.LineAntialias
            Me.lineObj.Begin()

            Me.lineObj.DrawTransform(posLap, matLineMat, Me.colLine.ToArgb())
            Me.lineObj.End()

        End Sub

    End Class
End Namespace
