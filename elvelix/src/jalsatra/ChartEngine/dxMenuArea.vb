' Draws four frame paths over the engine's viewport in render layer 100 and tests whether a
' viewport point falls inside any visible frame. Each frame's settings live in a cRamen entry that
' GetRahmen finds by enumMenuBereich value. The indexed properties read or change one entry, while
' the color and line-width properties apply to all four. Shape-related setters call Update(), but
' zoom and visibility setters only set the engine's update flag. On_Render draws each visible
' frame through DrawRahmen, Contains mirrors path points into viewport coordinates for each frame
' type, and Dispose releases the paths and detaches from the render event.
Imports elvelix.jalsatra.dxCore
Imports Microsoft.DirectX
Imports VistaCore
Imports BelneNix
Imports BelneNix.DKConst
Imports TeamKernel

Namespace jalsatra.ChartEngine
    Partial Public NotInheritable Class dxMenuArea
        Inherits cDXBase

#Region "Declaration"

#Region "internal class"
        ''' <summary>
        ''' Holds the state of one frame: the rotation angles passed to the path, a draw position
        ''' (Core) and a hit-test position (Ctl), zoom factors, visibility, the path itself and its
        ''' shape settings.
        ''' </summary>
        Private Class cRamen
            Public sngAlpha As Single = 0.0
            Public sngBetta As Single = 0.0
            Public sngGamma As Single = 0.0
            ''' <summary>
            ''' The Core position is where DrawRahmen places the path. The Ctl position is the
            ''' top-left corner of the rectangle that Contains uses for its quick hit test.
            ''' </summary>
            Public sngPosX_Core As Single = 0.0
            Public sngPosY_Core As Single = 0.0
            Public sngPosX_Ctl As Single = 0.0
            Public sngPosY_Ctl As Single = 0.0
            Public udtTyp As enumMenuBereich
            Public sngFaktorWidth As Single = 1.0
            Public sngFaktorHeight As Single = 1.0
            Public blnVisisble As Boolean = True
            Public oPath As c2DObject
            Public sz As Size

            Public intRW As Integer = 20
            Public intRH As Integer = 20

            Public sngR As Single
            Public sngA As Single
            Public sngB As Single
            Public sngRoundnessFH As Single = 100
            Public sngRoundnessFW As Single = 100
            Public intCurvePoints As Integer = 3
            ''' <summary>
            ''' Releases the owned path and clears the reference, so a second call does nothing.
            ''' </summary>
            Public Sub Dispose()
                If oPath Is Nothing = False Then
                    oPath.Dispose()
                    oPath = Nothing
                End If
            End Sub
        End Class
#End Region

        ''' <summary>
        ''' Render layer number. On_Render ignores every dxRender call for any other layer.
        ''' </summary>
        Private Const cintEbene = 100
        Const csngZ_Pos As Single = -0.0
        Private oEngine As cEngine = Nothing
        Private blnVisible As Boolean = True
        ''' <summary>
        ''' Four entries, index 0 to 3, mapped to frame types by GetRahmen. Every loop in this class
        ''' assumes exactly these four indices.
        ''' </summary>
        Private aoRahmen(3) As cRamen

        ''' <summary>
        ''' Height in pixels reserved at the bottom of the viewport, used by KurspilotHeight and
        ''' SpiegelnY.
        ''' </summary>
        Private intKPHeight As Integer = 50
        Private blnEnabled As Boolean = True
#End Region
        ''' <summary>
        ''' InitDX, Init and Update all run before the render handler is attached, so they complete
        ''' before the first layer-100 draw can reach On_Render.
        ''' </summary>
        Public Sub New(ByVal engine As cEngine)
            MyBase.New(engine.dxCore)
            oEngine = engine
            InitDX()
            Init()
            Update()
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
        End Sub

#Region "Properties"
        ''' <summary>
        ''' Default indexed property. An unknown type yields Nothing, and a set on it is ignored.
        ''' Assigning swaps the reference only; Dispose later disposes whichever path is held at
        ''' that time.
        ''' </summary>
        Default Public Property Path(ByVal udtTyp As enumMenuBereich) As c2DObject
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.oPath
            End Get
            Set(ByVal value As c2DObject)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.oPath = value
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return blnEnabled
            End Get
            Set(ByVal Value As Boolean)
                blnEnabled = Value
            End Set
        End Property

        ''' <summary>
        ''' For an unknown type, the getter's Return Nothing yields 0 for an Integer and the setter
        ''' does nothing. The other indexed properties follow the same pattern, and Size yields an
        ''' empty Size. A successful set calls Update().
        ''' </summary>
        Overloads Property CurvePoints(ByVal udtTyp As enumMenuBereich) As Integer
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.intCurvePoints
            End Get
            Set(ByVal Value As Integer)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.intCurvePoints = Value
                Update()
            End Set
        End Property
        Overloads Property Size(ByVal udtTyp As enumMenuBereich) As Size
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.sz
            End Get
            Set(ByVal Value As Size)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.sz = Value
                Update()
            End Set
        End Property

        Overloads Property R_Width(ByVal udtTyp As enumMenuBereich) As Integer
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.intRW
            End Get
            Set(ByVal Value As Integer)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.intRW = Value
                Update()
            End Set
        End Property

        Overloads Property R_Height(ByVal udtTyp As enumMenuBereich) As Integer
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.intRH
            End Get
            Set(ByVal Value As Integer)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.intRH = Value
                Update()
            End Set
        End Property


        ''' <summary>
        ''' The getter reads frame 0 only, while the setter writes all four paths, so the value
        ''' stays shared as long as it is set through here. Every entry and its path must already
        ''' exist.
        ''' </summary>
        Public Property FillColor() As System.Drawing.Color
            Get
                Return aoRahmen(0).oPath.FillColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                Dim intNr As Integer
                For intNr = 0 To 3
                    aoRahmen(intNr).oPath.FillColor = Value
                Next
            End Set
        End Property


        Public Property LineColor() As System.Drawing.Color
            Get
                Return aoRahmen(0).oPath.LineColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                Dim intNr As Integer
                For intNr = 0 To 3
                    aoRahmen(intNr).oPath.LineColor = Value
                Next
            End Set
        End Property


        Public Property LineWidth() As Single
            Get
                Return aoRahmen(0).oPath.LineWidth
            End Get
            Set(ByVal Value As Single)
                Dim intNr As Integer
                For intNr = 0 To 3
                    aoRahmen(intNr).oPath.LineWidth = Value
                Next
            End Set
        End Property

        ''' <summary>
        ''' Moves only the enUntenLinks and enUntenRechs frames. With a 600 px viewport and a height
        ''' of 50, sngPosY_Core becomes 550; with sz.Height 120, sngPosY_Ctl becomes 430. Other
        ''' frames keep their positions, and only the engine's update flag is set.
        ''' </summary>
        Public Property KurspilotHeight() As Integer
            Get
                Return intKPHeight
            End Get
            Set(ByVal Value As Integer)
                intKPHeight = Value
                Dim intNr As Integer
                For intNr = 0 To 3
                    With aoRahmen(intNr)
                        If .udtTyp = enumMenuBereich.enUntenLinks Or _
                           .udtTyp = enumMenuBereich.enUntenRechs Then
                            .sngPosY_Core = oEngine.ctlViewport.Height - intKPHeight
                            .sngPosY_Ctl = .sngPosY_Core - .sz.Height
                        End If
                    End With
                Next
                oEngine.setUpdateFlag()
            End Set
        End Property

        Overloads Property RoundnessFaktorWidth(ByVal udtTyp As enumMenuBereich) As Single
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.sngRoundnessFW
            End Get
            Set(ByVal Value As Single)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.sngRoundnessFW = Value
                Update()
            End Set
        End Property
        Overloads Property RoundnessFaktorHeight(ByVal udtTyp As enumMenuBereich) As Single
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.sngRoundnessFH
            End Get
            Set(ByVal Value As Single)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.sngRoundnessFH = Value
                Update()
            End Set
        End Property


        ''' <summary>
        ''' Zoom values reach the path through DrawRahmen at the next render, so only a redraw is
        ''' requested here instead of Update().
        ''' </summary>
        Overloads Property ZoomfaktorWidth(ByVal udtTyp As enumMenuBereich) As Single
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.sngFaktorWidth
            End Get
            Set(ByVal Value As Single)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.sngFaktorWidth = Value
                oEngine.setUpdateFlag()
            End Set
        End Property

        Overloads Property ZoomfaktorHeight(ByVal udtTyp As enumMenuBereich) As Single
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return Nothing
                Return oRahmen.sngFaktorHeight
            End Get
            Set(ByVal Value As Single)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.sngFaktorHeight = Value
                oEngine.setUpdateFlag()
            End Set
        End Property

        ''' <summary>
        ''' Per-frame visibility. On_Render and Contains both skip hidden frames.
        ''' </summary>
        Overloads Property Visible(ByVal udtTyp As enumMenuBereich) As Boolean
            Get
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Return False
                Return oRahmen.blnVisisble
            End Get
            Set(ByVal Value As Boolean)
                Dim oRahmen = GetRahmen(udtTyp)
                If oRahmen Is Nothing Then Exit Property
                oRahmen.blnVisisble = Value
                oEngine.setUpdateFlag()
            End Set
        End Property
        ''' <summary>
        ''' Overall switch, checked by On_Render and Contains before any frame.
        ''' </summary>
        Overloads Property Visible() As Boolean
            Get
                Return blnVisible
            End Get
            Set(ByVal Value As Boolean)
                blnVisible = Value
                oEngine.setUpdateFlag()
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Hit test in viewport pixels. A point counts only if it lies in a visible frame's Ctl
        ''' rectangle and the segment from it to the viewport centre crosses that frame's path an
        ''' odd number of times. Frames are checked in index order, and the first hit returns True.
        ''' </summary>
        Public Function Contains(ByVal x As Single, ByVal y As Single) As Boolean
            Dim VecPoints() As Vector2
            Dim intNr, intNr_in, ptNr As Integer
            Dim sc As New Geometrie2D.Vektor2D
            Dim Ref_finded As Geometrie2D.Gerade2D
            Dim CtrlRef As Geometrie2D.Gerade2D
            Dim RefRect As RectangleF
            Dim punktRect As RectangleF
            Dim chartmitte_X As Single = oEngine.ctlViewport.Width / 2
            Dim chartmitte_Y As Single = oEngine.ctlViewport.Height / 2
            Dim rectTest As RectangleF
            If blnVisible = False Then Return False

            For intNr = 0 To 3
                With aoRahmen(intNr)
                    If .blnVisisble = False Then Continue For
                    Dim oPath As c2DObject = .oPath
                    ReDim VecPoints(oPath.NoPoints - 1)
                    rectTest = New RectangleF(.sngPosX_Ctl, .sngPosY_Ctl, _
                                .sz.Width, .sz.Height)

                    'Get the RectPoint and Rect
                    If rectTest.Contains(x, y) = True Then
                        ' Bounding box of the segment from the point to the centre. An
                        ' intersection outside this box lies on the extended line rather than the
                        ' segment, so it is not counted.
                        RefRect = New RectangleF(Math.Min(x, chartmitte_X), _
                                                 Math.Min(y, chartmitte_Y), _
                                                 Math.Abs(x - chartmitte_X), _
                                                 Math.Abs(y - chartmitte_Y))
                        Ref_finded = New Geometrie2D.Gerade2D(x, y, chartmitte_X, chartmitte_Y)
                        For intNr_in = 0 To VecPoints.GetUpperBound(0)
                            ' Path points are stored with Y negated. Each type flips Y back, and
                            ' SpiegelnX/SpiegelnY place the others on the opposite sides. For
                            ' example, path point (40, -30) in an 800x600 viewport with height 50
                            ' becomes (40, 30) for enObenLinks and (760, 520) for enUntenRechs.
                            Select Case .udtTyp
                                Case enumMenuBereich.enObenLinks
                                    VecPoints(intNr_in).X = oPath(intNr_in).X
                                    VecPoints(intNr_in).Y = oPath(intNr_in).Y * -1
                                Case enumMenuBereich.enObenRechts
                                    VecPoints(intNr_in).X = SpiegelnX(oPath(intNr_in).X * 1)
                                    VecPoints(intNr_in).Y = oPath(intNr_in).Y * -1
                                Case enumMenuBereich.enUntenLinks
                                    VecPoints(intNr_in).X = oPath(intNr_in).X * 1
                                    VecPoints(intNr_in).Y = SpiegelnY(oPath(intNr_in).Y * -1)
                                Case enumMenuBereich.enUntenRechs
                                    VecPoints(intNr_in).X = SpiegelnX(oPath(intNr_in).X * 1)
                                    VecPoints(intNr_in).Y = SpiegelnY(oPath(intNr_in).Y * -1)
                            End Select
                        Next
                        ptNr = 0
                        ' Each pair of consecutive points forms one edge. The intersection of the
                        ' two infinite lines counts as a crossing only if it lies inside both the
                        ' edge's bounding box and RefRect.
                        For intNr_in = 0 To VecPoints.GetUpperBound(0) - 1
                            'Ref_find
                            CtrlRef = New Geometrie2D.Gerade2D(VecPoints(intNr_in).X, VecPoints(intNr_in).Y, _
                                                    VecPoints(intNr_in + 1).X, VecPoints(intNr_in + 1).Y)
                            Geometrie2D.GeradenSchnittpunkt(Ref_finded, CtrlRef, sc)
                            If RefRect.Contains(CSng(sc.x), CSng(sc.y)) = True Then
                                punktRect = New RectangleF(Math.Min(VecPoints(intNr_in).X, VecPoints(intNr_in + 1).X), _
                                                           Math.Min(VecPoints(intNr_in).Y, VecPoints(intNr_in + 1).Y), _
                                                           Math.Abs(VecPoints(intNr_in).X - VecPoints(intNr_in + 1).X), _
                                                           Math.Abs(VecPoints(intNr_in).Y - VecPoints(intNr_in + 1).Y))
                                If punktRect.Contains(CSng(sc.x), CSng(sc.y)) = True Then
                                    ptNr = ptNr + 1
                                End If
                            End If
                        Next
                        ' An odd crossing count means the point is inside this frame; otherwise
                        ' the next frame is tried.
                        If ptNr Mod 2 = 1 Then Return True
                    End If
                End With
            Next
            Return False
        End Function

        ''' <summary>
        ''' Mirrors across the viewport width: with a width of 800, 40 becomes 760.
        ''' </summary>
        Private Function SpiegelnX(ByVal sngX As Single) As Single
            Return oEngine.ctlViewport.Width - sngX
        End Function

        ''' <summary>
        ''' Mirrors within the area above the reserved bottom height: 600 - 50 - 30 gives 520.
        ''' </summary>
        Private Function SpiegelnY(ByVal sngY As Single) As Single
            Return oEngine.ctlViewport.Height - KurspilotHeight - sngY
        End Function

#Region "Rendering"
        ''' <summary>
        ''' Pushes the frame's angles and zoom into the path, anchors it by its middle-right point
        ''' at the given pixel position and depth csngZ_Pos, and then draws it.
        ''' </summary>
        Private Sub DrawRahmen(ByVal oPath As c2DObject, _
                               ByVal sngAlpha As Single, _
                               ByVal sngBetta As Single, _
                               ByVal sngGamma As Single, _
                               ByVal posx As Single, _
                               ByVal posy As Single, _
                               ByVal sngFaktorWidth As Single, _
                               ByVal sngFaktorHeight As Single)
            oPath.Alpha = sngAlpha
            oPath.Gamma = sngGamma
            oPath.Betta = sngBetta
            oPath.ZoomfaktorWidth = sngFaktorWidth
            oPath.ZoomfaktorHeight = sngFaktorHeight
            oPath.alignObject = ContentAlignment.MiddleRight
            oPath.Pos_Pixel = New Vector3(posx, posy, csngZ_Pos)
            oPath.Draw()
        End Sub

#End Region

        ''' <summary>
        ''' Maps a frame type to its fixed slot. Any other value returns Nothing, which the indexed
        ''' properties treat as a no-op.
        ''' </summary>
        Private Function GetRahmen(ByVal udtTyp As enumMenuBereich) As cRamen
            Select Case udtTyp
                Case enumMenuBereich.enObenLinks
                    Return aoRahmen(0)
                Case enumMenuBereich.enObenRechts
                    Return aoRahmen(1)
                Case enumMenuBereich.enUntenLinks
                    Return aoRahmen(2)
                Case enumMenuBereich.enUntenRechs
                    Return aoRahmen(3)
            End Select
            Return Nothing
        End Function

#Region "Control Events"

        ''' <summary>
        ''' Draws only in layer cintEbene and only when the whole area is visible. Empty slots are
        ''' skipped.
        ''' </summary>
        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If intEbene <> cintEbene Then Exit Sub
            If blnVisible = False Then Exit Sub
            Dim intNr As Integer
            For intNr = 0 To 3
                If aoRahmen(intNr) Is Nothing = False Then
                    With aoRahmen(intNr)
                        If .blnVisisble = True Then _
                            DrawRahmen(.oPath, .sngAlpha, .sngBetta, .sngGamma, .sngPosX_Core, .sngPosY_Core, .sngFaktorWidth, .sngFaktorHeight)
                    End With
                End If
            Next
        End Sub
#End Region
#Region "Init/Reset DX-Core generic"
        ''' <summary>
        ''' After a device reset, the cached device is refreshed from the core, device resources are
        ''' rebuilt, and Update() runs again.
        ''' </summary>
        Protected Overrides Sub On_CoreReset(ByVal sender As Object)
            _device = _dxCore.Device
            DisposeDX()
            InitDX()
            Update()
        End Sub

        Protected Overrides Sub InitDX()
        End Sub

        Protected Overrides Sub DisposeDX()
        End Sub
#End Region
#Region "Dispose"
        ''' <summary>
        ''' Releases each frame's path and then detaches the render handler. A failure while
        ''' removing the handler is ignored, so blnDisposed is still set.
        ''' </summary>
        Public Overrides Sub Dispose()
            DisposeDX()
            Dim intNr As Integer
            For intNr = 0 To 3
                If aoRahmen(intNr) Is Nothing = False Then
                    With aoRahmen(intNr)
                        If .oPath Is Nothing = False Then
                            .oPath.Dispose()
                        End If
                        .oPath = Nothing
                    End With
                End If
            Next
            Try
                RemoveHandler _dxCore.dxRender, AddressOf On_Render
            Catch ex As Exception
            End Try
            blnDisposed = True
        End Sub
#End Region
    End Class
End Namespace
