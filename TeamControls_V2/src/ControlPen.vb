' Holds an outline's colour, width and dash style as a value type. CheckButton_T creates new ones
' on each paint for the border, focus and hover outlines and passes them to its drawing routine. A
' default instance, as produced by Nothing, has width 0, an empty colour and a solid style.
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D
Imports TeamKernel.enumKernel
Public Structure ControlPen

    Private _PenColor As Color
    Private _PenWidth As Int32
    Private _PenStyle As DashStyle

    Public Property PenColor() As Color
        Get
            Return _PenColor
        End Get
        Set(ByVal Value As Color)
            _PenColor = Value
        End Set
    End Property

    Public Property PenWidth() As Int32
        Get
            Return _PenWidth
        End Get
        Set(ByVal Value As Int32)
            _PenWidth = Value
        End Set
    End Property

    Public Property PenStyle() As DashStyle
        Get
            Return _PenStyle
        End Get
        Set(ByVal Value As DashStyle)
            _PenStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the colour is required; width defaults to 1 and the style to Solid.
    ''' </summary>
    Public Sub New(ByVal MyColor As Color, Optional ByVal MyWidth As Int32 = 1, Optional ByVal MyStyle As DashStyle = DashStyle.Solid)
        Me.New()
        Me.PenWidth = MyWidth
        Me.PenColor = MyColor
        Me.PenStyle = MyStyle
    End Sub

End Structure
