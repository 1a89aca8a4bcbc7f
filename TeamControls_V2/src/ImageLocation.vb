' Describes an adjustment applied to a RectangleF: a shift plus a change in width and height that
' is centred on the original rectangle. The + operator works with the adjustment on either side
' and always returns a new rectangle, leaving its inputs unchanged. ImageSizeState is stored and
' exposed, but neither operator reads it.
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D
Imports TeamKernel.enumKernel
Public Structure ImageLocation
    Private _ShiftHorizontal As Single
    Private _ShiftVertical As Single
    ''' <summary>
    ''' Width change applied by the + operator; half of it is taken off X so growth is split evenly
    ''' left and right.
    ''' </summary>
    Private _DelatWidth As Single
    Private _DeltaHeight As Single
    Public Enum enmImageSizeState As Integer
        OriginalSize = 0
        Stretch = 1
        Ratio = 2
    End Enum
    Private _ImageSizeState As enmImageSizeState

    Public Sub New(ByVal ImageSizeState As enmImageSizeState, ByVal ShiftHorizontal As Single, ByVal ShiftVertical As Single, ByVal DelatWidth As Single, ByVal DeltaHeight As Single)
        Me.New()
        Me._ShiftHorizontal = ShiftHorizontal
        Me._ShiftVertical = ShiftVertical
        Me._DelatWidth = DelatWidth
        Me._DeltaHeight = DeltaHeight
        Me._ImageSizeState = ImageSizeState
    End Sub

    Public Property ImageSizeState() As enmImageSizeState
        Get
            Return _ImageSizeState
        End Get
        Set(ByVal Value As enmImageSizeState)
            _ImageSizeState = Value
        End Set
    End Property
    Public Property ShiftHorizontal() As Single
        Get
            Return _ShiftHorizontal
        End Get
        Set(ByVal Value As Single)
            _ShiftHorizontal = Value
        End Set
    End Property
    Public Property ShiftVertical() As Single
        Get
            Return _ShiftVertical
        End Get
        Set(ByVal Value As Single)
            _ShiftVertical = Value
        End Set
    End Property

    Public Property DelatWidth() As Single
        Get
            Return _DelatWidth
        End Get
        Set(ByVal Value As Single)
            _DelatWidth = Value
        End Set
    End Property

    Public Property DeltaHeight() As Single
        Get
            Return _DeltaHeight
        End Get
        Set(ByVal Value As Single)
            _DeltaHeight = Value
        End Set
    End Property

    ''' <summary>
    ''' Example: rect (10,10,100,50), shift (5,0), deltas (20,-10) gives width 120 and height 40. X
    ''' becomes 10+5-10=5 and Y becomes 10+0+5=15, so the result is (5,15,120,40).
    ''' </summary>
    Public Shared Overloads Operator +(ByVal NewLocation As ImageLocation, ByVal RectF As RectangleF) As RectangleF
        Dim NewWidth As Single = RectF.Width + NewLocation.DelatWidth
        Dim NewHeigth As Single = RectF.Height + NewLocation.DeltaHeight
        Dim Newx As Single = RectF.X + NewLocation.ShiftHorizontal - NewLocation.DelatWidth / 2
        Dim NewY As Single = RectF.Y + NewLocation.ShiftVertical - NewLocation.DeltaHeight / 2
        ' If the deltas shrink either side to zero or below, Nothing is returned. For RectangleF
        ' that is the all-zero rectangle, which callers can detect with IsEmpty.
        If NewWidth <= 0 Or NewHeigth <= 0 Then
            Return Nothing
        Else
            Return New RectangleF(Newx, NewY, NewWidth, NewHeigth)
        End If

    End Operator

    ''' <summary>
    ''' Lets the rectangle come first; it delegates to the operator above, so both orders give the
    ''' same result.
    ''' </summary>
    Public Shared Overloads Operator +(ByVal RectF As RectangleF, ByVal Offset As ImageLocation) As RectangleF
        Return Offset + RectF
    End Operator

End Structure
