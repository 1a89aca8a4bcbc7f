' Draws a WinForms label through a DirectX engine instead of as a window: the base control stays
' hidden, and its position, size, colors, text and alignment are copied into a cRectangle and a
' cText2D drawn when the engine renders layer cintEbene. Assigning Engine builds these objects and
' subscribes to render and viewport mouse-move events; Release_Label undoes that on reassignment
' and on Dispose. Property and layout changes go through Update_Label, which pushes state into the
' scene objects and requests a redraw. Outside the mouse, fill and text are faded by the opacity
' percentages.
Imports BelneNix
Imports Microsoft.DirectX
Imports System.ComponentModel


Namespace vistanaut.ChartEngine
Public Class dxLabel
    Inherits Label

    ''' <summary>
    ''' On_Render draws only when the engine reports this layer value.
    ''' </summary>
    Private Const cintEbene As Integer = 99
    Const csngZ_Pos As Single = -0.0F

    Private blnVisible As Boolean
    Private oEngine As cEngine = Nothing
    ''' <summary>
    ''' Percentages kept within 0..100 and turned into alpha 0..255 in Update_Label; applied only
    ''' while enStatus is inaktiv.
    ''' </summary>
    Private intOpacityFore As Integer
    Private intOpacityBack As Integer
    Private oText As cText2D = Nothing
    Private oRect As cRectangle = Nothing
    ''' <summary>
    ''' Switched by Ctl_MouseMove; mouseover draws fill and text at full color, inaktiv applies the
    ''' opacity values.
    ''' </summary>
    Private enStatus As labelStatus = labelStatus.inaktiv
    Private intLevel As Integer
    Private blnMouseMoveEvent As Boolean

    Private Enum labelStatus As Long
        inaktiv = 0
        mouseover = 1
    End Enum
    Public Sub New()
        ' The base stays hidden; Me.Visible only sets the drawing flag, and with no engine yet no
        ' update is requested.
        MyBase.Visible = False
        Me.Visible = True
        intOpacityBack = 0
        intOpacityFore = 100
        blnMouseMoveEvent = True
        ' With no engine, the BackColor setter's Update_Label returns at once.
        Me.BackColor = BelneNix.DKConst.BackColorForm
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

    <Browsable(False)> _
    Public WriteOnly Property Engine() As cEngine
        Set(ByVal Value As cEngine)
            ' Each non-null assignment runs Init_Label, which builds new scene objects and
            ' subscribes the render and mouse handlers again; those of the previous engine are
            ' removed first.
            Release_Label()
            oEngine = Value
            If Not oEngine Is Nothing Then
                ' When the label sits in a container other than the viewport, that container's
                ' Left and Top are added to every drawn position, e.g. a parent at (20, 30) puts a
                ' label at (5, 5) at (25, 35).
                If Not Me.Parent Is oEngine.ctlViewport Then
                    intL = Me.Parent.Left
                    intT = Me.Parent.Top
                End If
                Init_Label()
            End If
        End Set
    End Property

    <Browsable(True)> _
    Public Property OpacityBack() As Integer
        Get
            Return intOpacityBack
        End Get
        Set(ByVal Value As Integer)
            ' The unchanged test compares the raw value before clamping; then 150 becomes 100 and
            ' -5 becomes 0.
            If intOpacityBack = Value Then Return
            intOpacityBack = System.Math.Min(100, Value)
            intOpacityBack = System.Math.Max(intOpacityBack, 0)
            Update_Label()
        End Set
    End Property

    <Browsable(True)> _
    Public Property OpacityFore() As Integer
        Get
            Return intOpacityFore
        End Get
        Set(ByVal Value As Integer)
            If intOpacityFore = Value Then Return
            ' Same clamping as OpacityBack.
            intOpacityFore = System.Math.Min(100, Value)
            intOpacityFore = System.Math.Max(intOpacityFore, 0)
            Update_Label()
        End Set
    End Property

    ''' <summary>
    ''' Read only when Engine is assigned: changing it later neither adds nor removes the mouse-move
    ''' handler until Engine is set again.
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
    ''' Parent offset added to all drawn and hit-tested positions; set by the Engine setter.
    ''' </summary>
    Dim intL As Integer = 0
    Dim intT As Integer = 0

    Public Function IsLabelPosition(ByVal xPos As Integer, ByVal yPos As Integer) As Boolean
        ' Hidden labels never count as hit, so they never switch to mouseover.
        If Not blnVisible Then Return False
        ' Strict comparisons exclude the edges: with Left 10, intL 0 and Width 50, x from 11 to 59
        ' is inside, 10 and 60 are not.
        If (xPos > Me.Left + intL) And (xPos < Me.Left + intL + Me.Width) _
            And (yPos > Me.Top + intT) And (yPos < Me.Top + intT + Me.Height) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Init_Label()
        oRect = New cRectangle(oEngine.dxCore, New Vector3(Me.Left + intL, Me.Top + intT, csngZ_Pos), ObjCoordRef.Viewport_Pixel, New SizeF(Me.Width, Me.Height), MyBase.BackColor, 1.0F)
        ' The text starts at the lower left corner in viewport_coord, but Update_Label, called at
        ' the end, sets its pixel position again.
        oText = New cText2D(oEngine.dxCore, New Vector3(Me.Left + intL, Me.Top + intT + Me.Height, csngZ_Pos), ObjCoordRef.viewport_coord, MyBase.Font, MyBase.Text)
        oRect.Transparency = ObjTransparency.alphablend
        oRect.AlignObject = ContentAlignment.TopLeft
        oRect.GammaRotation = ObjGammaRotation.flatOnScreen
        oRect.AlphaRotation = ObjAlphaRotation.chartUpDirection

        AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

        ' Subscribed only if MouseMoveEvent is True at this moment.
        If blnMouseMoveEvent Then AddHandler oEngine.ctlViewport.MouseMove, New MouseEventHandler(AddressOf Ctl_MouseMove)

        Update_Label()
    End Sub

    Private Sub Release_Label()
        If oEngine Is Nothing Then Return
        RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
        ' A new delegate to the same method and target compares equal, so this removes the handler
        ' added in Init_Label; if none was added, nothing happens.
        RemoveHandler oEngine.ctlViewport.MouseMove, New MouseEventHandler(AddressOf Ctl_MouseMove)
        If Not oRect Is Nothing Then oRect.Dispose()
        If Not oText Is Nothing Then oText.Dispose()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Release_Label()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub Update_Label()
        If oEngine Is Nothing Then Return
        Dim intX As Integer, intY As Integer
        ' Percent to alpha, rounded by CInt to the nearest even number on ties: 50 gives 127.5,
        ' which becomes 128.
        Dim intHintergrund As Integer = CInt((intOpacityBack * 255) / 100)
        Dim intForeSeit As Integer = CInt((intOpacityFore * 255) / 100)

        oRect.AlignObject = ContentAlignment.TopLeft
        oRect.Pos_Pixel = New Vector3(Me.Left + intL, Me.Top + intT, csngZ_Pos)
        oRect.Size_Pixel = New SizeF(Me.Width, Me.Height)
        oRect.Line = Not MyBase.BorderStyle = Windows.Forms.BorderStyle.None
        oRect.LineColor = Color.Black
        If enStatus = labelStatus.inaktiv Then
            oRect.FillColor = Color.FromArgb(intHintergrund, MyBase.BackColor)
        Else
            oRect.FillColor = MyBase.BackColor
        End If
        ' Transparent backgrounds get no fill, only the border if BorderStyle asks for one.
        oRect.Fill = Not MyBase.BackColor = Color.Transparent


        'Position von Rechteck und Text einstellen 

        oText.Size_Pixel = New SizeF(Me.Width, Me.Height)
        intX = 0
        intY = 0
        ' Text margin is half the font size, floored: size 9 gives 4, so TopLeft moves the text 4
        ' right and 4 down, BottomRight 4 left and 4 up, and MiddleCenter gets no offset.
        Dim intAbstand As Integer = CInt(Int(Me.Font.Size / 2))
        Select Case TextAlign
            Case ContentAlignment.BottomCenter
                intY = -intAbstand
            Case ContentAlignment.BottomLeft
                intX = intAbstand
                intY = -intAbstand
            Case ContentAlignment.BottomRight
                intX = -intAbstand
                intY = -intAbstand
            Case ContentAlignment.MiddleLeft
                intX = intAbstand
            Case ContentAlignment.MiddleRight
                intX = -intAbstand
            Case ContentAlignment.TopCenter
                intY = intAbstand
            Case ContentAlignment.TopLeft
                intY = intAbstand
                intX = intAbstand
            Case ContentAlignment.TopRight
                intY = intAbstand
                intX = -intAbstand
        End Select

        oText.Pos_Pixel = New Vector3(Me.Left + intL + intX, Me.Top + intT + intY, csngZ_Pos)

        If enStatus = labelStatus.inaktiv Then
            oText.Color = Color.FromArgb(intForeSeit, MyBase.ForeColor)
        Else
            oText.Color = MyBase.ForeColor
        End If
        oText.Text = MyBase.Text

        oText.TextAlign = MyBase.TextAlign

        ' Hidden labels update their objects without asking the engine for a redraw.
        If blnVisible Then
            If Not oEngine Is Nothing Then oEngine.setUpdateImmediate()
        End If

    End Sub

    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        If Not intEbene = cintEbene Then Return
        If Not blnVisible Then Return

        ' Rectangle first, so the text is drawn over it.
        oRect.Draw()
        oText.Draw()

    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)

        MyBase.OnSizeChanged(e)

        If oEngine Is Nothing Then Return
        Update_Label()

    End Sub
    Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)

        MyBase.OnLocationChanged(e)

        If oEngine Is Nothing Then Return
        Update_Label()

    End Sub

    Protected Overrides Sub OnTextAlignChanged(ByVal e As EventArgs)
        MyBase.OnTextAlignChanged(e)
        If oEngine Is Nothing Then Return
        Update_Label()
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        If oEngine Is Nothing Then Return
        Update_Label()
    End Sub

    Private Sub Ctl_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim enStatus2 As labelStatus = Me.enStatus
        ' e.X and e.Y are viewport client coordinates, matched against the label rectangle shifted
        ' by the parent offset.
        If IsLabelPosition(e.X, e.Y) Then
            enStatus2 = labelStatus.mouseover
        Else
            enStatus2 = labelStatus.inaktiv
        End If
        If Not enStatus2 = Me.enStatus Then  ' Kein SetUpdateFlag wenn Status sich nicht ändert
            Me.enStatus = enStatus2
            Update_Label()
        End If
    End Sub

    Public Shadows Property Visible() As Boolean
        Get
            Return blnVisible
        End Get
        Set(ByVal Value As Boolean)
            ' Unlike the other setters, this only flags the engine for a later redraw and does not
            ' call Update_Label.
            MyBase.Visible = False
            blnVisible = Value
            If Not oEngine Is Nothing Then
                oEngine.setUpdateFlag()
            End If
        End Set
    End Property

    Public Overrides Property BorderStyle() As Windows.Forms.BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal Value As System.Windows.Forms.BorderStyle)
            MyBase.BorderStyle = Value
            Update_Label()
        End Set
    End Property

    Public Overrides Property ForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.ForeColor = Value
            Update_Label()
        End Set
    End Property

    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
            Update_Label()
        End Set
    End Property

    Public Overrides Property TextAlign() As System.Drawing.ContentAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal Value As System.Drawing.ContentAlignment)
            ' No Update_Label here: the base setter raises OnTextAlignChanged when the value
            ' changes, and that override does the update.
            MyBase.TextAlign = Value
        End Set
    End Property

End Class
End Namespace
