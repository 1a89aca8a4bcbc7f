' A WinForms panel that keeps its own window hidden and is instead drawn as a DirectX rectangle
' over the engine's viewport in render layer 100, using its bounds, border and back color.
' Assigning Engine passes the engine to child dxLabel and dxPanel controls, creates the rectangle,
' and subscribes to the engine's render and mouse-move events. Size, location and color changes
' resync the rectangle through Update_Panel. Moving the mouse onto the panel switches the fill
' from the OpacityBack alpha to the full back color.
Imports elvelix.jalsatra.dxCore
Imports Microsoft.DirectX
Imports VistaCore
Imports BelneNix

Namespace jalsatra.ChartEngine

    Public Class dxPanel
        Inherits Panel

#Region "Declaration"
        Const cintEbene = 100

        Const csngZ_Pos As Single = -0.0
        Private blnVisible As Boolean
        Private oEngine As cEngine = Nothing
        Private intOpacityBack As Integer

        Private oRect As cRectangle = Nothing
        Private enStatus As enumStatus = enumStatus.inaktiv
        Private intLevel As Integer
        ''' <summary>
        ''' Mouse state that Update_Panel uses to pick the fill.
        ''' </summary>
        Private Enum enumStatus As Long
            inaktiv
            mouseover
        End Enum

        Private blnMouseMoveEvent As Boolean

#End Region
        ''' <summary>
        ''' The base window stays hidden for good. Me.Visible goes through the shadowed property,
        ''' which keeps the window hidden and only records the logical visibility. Setting BackColor
        ''' runs Update_Panel, which returns at once while no engine is set.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            MyBase.Visible = False
            Me.Visible = True
            intOpacityBack = 0
            blnMouseMoveEvent = True
            Me.BackColor = DKConst.BackColorForm
            intLevel = 0
        End Sub

        Public Property Level() As Integer
            Get
                Return intLevel
            End Get
            Set(ByVal Value As Integer)
                intLevel = Value
            End Set
        End Property

        ''' <summary>
        ''' Detaches from any previous engine first, so no handlers are left on an old one;
        ''' assigning Nothing only detaches. Child controls receive the engine before this panel's
        ''' rectangle is built.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public WriteOnly Property Engine() As cEngine
            Set(ByVal Value As cEngine)
                Detach_Engine()
                oEngine = Value
                If oEngine Is Nothing = False Then
                    Dim newCtl As Control
                    For Each newCtl In Me.Controls
                        If TypeOf newCtl Is dxLabel Then
                            CType(newCtl, dxLabel).Engine = oEngine
                        ElseIf TypeOf newCtl Is dxPanel Then
                            CType(newCtl, dxPanel).Engine = oEngine
                        End If
                    Next
                    Init_Panel()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Percent value clamped to 0..100, with the cap reusing cintEbene. For example, 150 is
        ''' stored as 100 and -5 as 0.
        ''' </summary>
        <System.ComponentModel.Browsable(True)> _
        Public Property OpacityBack() As Integer
            Get
                Return intOpacityBack
            End Get
            Set(ByVal Value As Integer)
                If intOpacityBack = Value Then Exit Property
                intOpacityBack = Math.Min(cintEbene, Value)
                intOpacityBack = Math.Max(intOpacityBack, 0)
                Update_Panel()
            End Set
        End Property

        ''' <summary>
        ''' Read only when Init_Panel runs, so changing it later does not add or remove the
        ''' mouse-move handler.
        ''' </summary>
        Public Property MouseMoveEvent() As Boolean
            Get
                Return blnMouseMoveEvent
            End Get
            Set(ByVal Value As Boolean)
                blnMouseMoveEvent = Value
            End Set
        End Property

        ''' <summary>
        ''' Edges are excluded, and the result is False while hidden. Viewport mouse coordinates are
        ''' compared directly with Left/Top, so the panel's location is taken to be in viewport
        ''' pixels.
        ''' </summary>
        Public Function IsPanelPosition(ByVal xPos As Integer, ByVal yPos As Integer) As Boolean
            If blnVisible = False Then Exit Function
            If xPos > Me.Left And xPos < Me.Left + Me.Width And _
               yPos > Me.Top And yPos < Me.Top + Me.Height Then
                Return True
            End If
        End Function

#Region "increase alpha on mouse-over"
        Private Sub Init_Panel()

            ' The rectangle uses core coordinates at the panel's Left/Top, the same placement
            ' Update_Panel applies later.
            oRect = New cRectangle(oEngine.dxCore, New Vector3(Me.Left, Me.Top, csngZ_Pos), ObjCoordRef.coreCoords, New SizeF(Me.Width, Me.Height), Me.BackColor, 1)
            oRect.Transparency = ObjTransparency.alphablend
            oRect.alignObject = ContentAlignment.TopLeft
            oRect.GammaRotation = ObjGammaRotation.flatOnScreen
            oRect.AlphaRotation = ObjAlphaRotation.chartUpDirection
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

            If blnMouseMoveEvent = True Then _
                AddHandler oEngine.ctlViewport.MouseMove, AddressOf Ctl_MouseMove
            Update_Panel()
        End Sub

        Private Sub Detach_Engine()
            If oEngine Is Nothing = True Then Exit Sub
            RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
            RemoveHandler oEngine.ctlViewport.MouseMove, AddressOf Ctl_MouseMove
        End Sub

        ''' <summary>
        ''' Removes both engine handlers so the engine stops calling into a disposed panel.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Detach_Engine()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Update_Panel()
            If oEngine Is Nothing = True Then Exit Sub
            ' Converts the percentage to a 0..255 alpha: 50 gives 127.5, which CInt rounds to 128.
            Dim intAlpha As Integer = CInt(intOpacityBack * 255 / 100)
            oRect.alignObject = ContentAlignment.TopLeft
            oRect.Pos_Pixel = New Vector3(Me.Left, Me.Top, csngZ_Pos)
            oRect.Size_Pixel = New SizeF(Me.Width, Me.Height)
            oRect.Line = (Me.BorderStyle <> BorderStyle.None)
            oRect.LineColor = Color.Black
            ' Idle panels use the OpacityBack alpha; under the mouse, the back color is used with
            ' its own alpha.
            If enStatus = enumStatus.inaktiv Then
                oRect.FillColor = Color.FromArgb(intAlpha, Me.BackColor)
            Else
                oRect.FillColor = Me.BackColor
            End If
            ' A transparent back color turns the fill off entirely, leaving only the border if one
            ' is set.
            oRect.Fill = Me.BackColor <> Color.Transparent
            If blnVisible = True And oEngine Is Nothing = False Then _
                oEngine.setUpdateImmediate()
        End Sub
#End Region

#Region "draw rect"
        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If intEbene <> cintEbene Then Exit Sub
            If blnVisible = True Then oRect.Draw()
        End Sub

#End Region
#Region "Control Events"
        ''' <summary>
        ''' Keeps the rectangle's position and size in step with the control once an engine is set.
        ''' </summary>
        Protected Overloads Overrides Sub OnSizeChanged( _
             ByVal e As System.EventArgs)
            MyBase.OnSizeChanged(e)
            If oEngine Is Nothing = True Then Exit Sub
            Update_Panel()
        End Sub

        Protected Overloads Overrides Sub OnLocationChanged( _
            ByVal e As System.EventArgs)
            MyBase.OnLocationChanged(e)
            If oEngine Is Nothing = True Then Exit Sub
            Update_Panel()
        End Sub

        Private Sub Ctl_MouseMove(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.MouseEventArgs)
            Dim enStatus_new As enumStatus = enStatus
            If IsPanelPosition(e.X, e.Y) = True Then
                enStatus_new = enumStatus.mouseover
            Else
                enStatus_new = enumStatus.inaktiv
            End If
            ' Update_Panel runs only when the state changes, not on every mouse move.
            If enStatus_new <> enStatus Then
                enStatus = enStatus_new
                Update_Panel()
            End If
        End Sub

#End Region
#Region "redefine properties"

        ''' <summary>
        ''' The base window is forced hidden on every set. The value only decides whether On_Render
        ''' draws the rectangle and IsPanelPosition reports hits.
        ''' </summary>
        Public Shadows Property Visible() As Boolean
            Get
                Return blnVisible
            End Get
            Set(ByVal Value As Boolean)
                MyBase.Visible = False
                blnVisible = Value
                If oEngine Is Nothing = False Then
                    oEngine.setUpdateFlag()
                End If
            End Set
        End Property

        Public Overloads Property BorderStyle() As BorderStyle
            Get
                Return MyBase.BorderStyle
            End Get
            Set(ByVal Value As BorderStyle)
                MyBase.BorderStyle = Value
                Update_Panel()
            End Set
        End Property

        Public Overrides Property ForeColor() As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(ByVal Value As Color)
                MyBase.ForeColor = Value
                Update_Panel()
            End Set
        End Property

        Public Overrides Property BackColor() As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(ByVal Value As Color)
                MyBase.BackColor = Value
                Update_Panel()
            End Set
        End Property

#End Region

    End Class
End Namespace
