' Draws a CheckBox as a push button with a rounded gradient face, using separate colours, blend
' mode and text colour for the checked state. The mouse handlers move a private state between
' Normal, Hover and Down and invalidate after each change. OnPaint combines that state with
' Checked, Enabled and Focused into flags. It then passes those flags, the inset ButtonRectangle
' and fresh pens to DrawRoundedSmoothButton. Property setters store the value and repaint,
' clamping the angle and the roundness. Appearance, AutoSize and FlatStyle are pinned so callers
' cannot switch the control out of button look.
Option Strict On
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Design
Imports System.ComponentModel

Public Class CheckButton_T
    Inherits CheckBox

#Region "Declarations and Properties"

    ''' <summary>
    ''' Backing fields for the "Team" properties; each public setter writes its field and calls
    ''' Invalidate, so any change is visible on the next paint.
    ''' </summary>
    Private _BlendMode As enmBlendMode
    Private _OpenSide As enmOpenSide
    Private _BorderWidth As Integer
    Private _IlluminationAngle As Integer
    Private _CornerRoundness As Integer
    Private _Color1 As Color
    Private _Color2 As Color
    ''' <summary>
    ''' The checked-state counterparts below are used by OnPaint only while Checked is True,
    ''' replacing BlendMode, ForeColor, Color1 and Color2.
    ''' </summary>
    Private _BlendModeChecked As enmBlendMode
    Private _ForeColorChecked As Color
    Private _CheckedColor1 As Color
    Private _CheckedColor2 As Color
    Private _MouseOverColor As Color
    Private _MouseOverBorderSize As Integer
    Private _TextAlign As ContentAlignment


    ''' <summary>
    ''' Mouse-driven look, read only by OnPaint; reset to Normal by OnMouseLeave and
    ''' OnEnabledChanged.
    ''' </summary>
    Private enmState As ControlState = ControlState.Normal

    ''' <summary>
    ''' Set when the left button goes down or the cursor re-enters while captured, cleared on click
    ''' or when dragging out; OnMouseMove checks it so re-entry switches to Down once.
    ''' </summary>
    Private bCanClick As Boolean = False

#End Region

#Region "Create and Destroy"

    Public Sub New()
        MyBase.New()

        ' Defaults are written to the fields directly, skipping the setters' clamping and
        ' Invalidate; ForeColorChecked copies ForeColor as it is now, so later ForeColor changes
        ' do not follow.
        Me.InitializeComponent()

    End Sub

#End Region

#Region "Vendor Generated stuff, DO NOT USE THE DESIGNER OR MOVE THIS CODE"

    Private Sub InitializeComponent()
        '
        'Ensure the control keeps its appearance...
        '
        SuspendLayout()
        AutoSize = False
        Appearance = Windows.Forms.Appearance.Button

        _BorderWidth = 3
        _IlluminationAngle = 60
        _CornerRoundness = 50
        _Color1 = Color.Gray
        _Color2 = Color.White
        _MouseOverColor = Color.DarkGray
        _MouseOverBorderSize = 1
        _CheckedColor1 = Color.FromArgb(0, 192, 192)
        _CheckedColor2 = Color.FromArgb(192, 255, 192)
        _BlendMode = enmBlendMode.Angle
        _BlendModeChecked = enmBlendMode.Angle
        _ForeColorChecked = Me.ForeColor
        _TextAlign = ContentAlignment.MiddleCenter

        ResumeLayout(False)


    End Sub


#End Region

#Region "Our Properties"

    ''' <summary>
    ''' No range check here: the value goes unchanged to DrawRoundedSmoothButton.
    ''' </summary>
    <DefaultValue(3), _
    Category("Team"), _
    Description("Definiert die Randbreite des Buttons")> _
    Public Overridable Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth = Value
            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    '
    ' Brushing Style for Non-Checked State
    '--------------------------------------------------

    <DefaultValue(GetType(enmBlendMode), "Angle"), _
    Category("Team"), Description("Beleuchtungsmodus")> _
    Public Overridable Property BlendMode() As enmBlendMode
        Get
            Return _BlendMode
        End Get
        Set(ByVal Value As enmBlendMode)
            _BlendMode = Value
            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    '
    ' Brushing Style for Checked State
    '--------------------------------------------------

    <DefaultValue(GetType(enmBlendMode), "Angle"), _
    Category("Team"), Description("Beleuchtungsmodus für Checked")> _
    Public Overridable Property BlendModeChecked() As enmBlendMode
        Get
            Return _BlendModeChecked
        End Get
        Set(ByVal Value As enmBlendMode)
            _BlendModeChecked = Value
            Me.Invalidate()
        End Set
    End Property

    <Description("Textfarbe im gedrückten Zustand"), _
    Category("Team")> _
    Public Overridable Property ForeColorChecked() As Color
        Get
            Return _ForeColorChecked
        End Get
        Set(ByVal Value As Color)
            _ForeColorChecked = Value
            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    '
    ' The internal open Side Property.
    '--------------------------------------------------
    <DefaultValue(GetType(enmOpenSide), "None"), _
    Description("Offene Seite der Taste"), _
    Category("Team")> _
    Public Overridable Property OpenSide() As enmOpenSide
        Get
            Return _OpenSide
        End Get
        Set(ByVal Value As enmOpenSide)
            _OpenSide = Value
            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    ' The angle to blend the gradient.
    '--------------------------------------------------

    <DefaultValue(60), _
    Description("Beleuchtungswinkel (0° bis 360°)"), _
    Category("Team")> _
    Public Overridable Property IlluminationAngle() As Integer
        Get
            Return _IlluminationAngle
        End Get
        Set(ByVal Value As Integer)

            ' Clamped rather than wrapped: -15 becomes 0, 400 becomes 360, and 370 becomes 360,
            ' not 10.
            If Value < 0 Then
                _IlluminationAngle = 0
            Else
                If Value > 360 Then
                    _IlluminationAngle = 360
                Else
                    _IlluminationAngle = Value
                End If
            End If

            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    ' The roundness of the buttons corners.
    '--------------------------------------------------

    <DefaultValue(50), _
    Description("Rundung der Ecken in %"), _
    Category("Team")> _
    Public Overridable Property CornerRoundness() As Integer
        Get
            Return _CornerRoundness
        End Get
        Set(ByVal Value As Integer)

            ' Clamped to 0..100, e.g. 150 stores 100 and -5 stores 0; the result is passed as-is
            ' to DrawRoundedSmoothButton.
            If Value > 100 Then
                _CornerRoundness = 100
            Else
                If Value < 0 Then
                    _CornerRoundness = 0
                Else
                    _CornerRoundness = Value
                End If

            End If

            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    ' The Color 1 Property.
    '--------------------------------------------------

    <DefaultValue(GetType(Color), "Gray"), _
    Category("Team"), Description("Farbe 1")> _
    Public Overridable Property Color1() As Color
        Get
            Return _Color1
        End Get
        Set(ByVal Value As Color)
            _Color1 = Value
            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    ' The Color 2 Property.
    '--------------------------------------------------

    <DefaultValue(GetType(Color), "White"), _
    Category("Team"), Description("Farbe 2")> _
    Public Overridable Property Color2() As Color
        Get
            Return _Color2
        End Get
        Set(ByVal Value As Color)
            _Color2 = Value
            Me.Invalidate()
        End Set
    End Property

    <Description("Randbreite, wenn der Mauscursor sich über dem Button befindet"), _
    Category("Team"), DefaultValue(1)> _
    Public Overridable Property MouseOverBorderSize() As Integer
        Get
            Return _MouseOverBorderSize
        End Get
        Set(ByVal Value As Integer)
            _MouseOverBorderSize = Value
            Me.Invalidate()
        End Set
    End Property

    <Description("Umrandungsfarbe, wenn der Mauscursor sich über dem Button befindet"), _
    Category("Team"), DefaultValue(GetType(Color), "DarkGray")> _
    Public Overridable Property MouseOverColor() As Color
        Get
            Return _MouseOverColor
        End Get
        Set(ByVal Value As Color)
            _MouseOverColor = Value
            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    ' The Checked Color 1 Property.
    '--------------------------------------------------

    <DefaultValue(GetType(Color), "0,192,192"), _
    Description("Checked Farbe 1"), _
    Category("Team")> _
    Public Overridable Property CheckedColor1() As Color
        Get
            Return _CheckedColor1
        End Get
        Set(ByVal Value As Color)
            ' The DefaultValue strings on the two checked colours match the RGB values set in
            ' InitializeComponent.
            _CheckedColor1 = Value
            Me.Invalidate()
        End Set
    End Property

    '--------------------------------------------------
    ' The Checked Color 2 Property.
    '--------------------------------------------------

    <DefaultValue(GetType(Color), "192,255,192"), _
    Category("Team"), Description("Checked Farbe 2")> _
    Public Overridable Property CheckedColor2() As Color
        Get
            Return _CheckedColor2
        End Get
        Set(ByVal Value As Color)
            _CheckedColor2 = Value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The value is kept in _TextAlign and not handed to the base CheckBox, so only code reading
    ''' this property sees it.
    ''' </summary>
    <Browsable(True)> _
    Public Overrides Property TextAlign() As ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            _TextAlign = value
            Me.Invalidate()
        End Set
    End Property
#End Region

#Region "Appearance stuff"

    ''' <summary>
    ''' Always reports Flat and discards writes; because it is Shadows, code holding a
    ''' CheckBox-typed reference still reaches the base property.
    ''' </summary>
    <Browsable(False)> _
    Public Shadows Property FlatStyle() As FlatStyle
        Get
            Return FlatStyle.Flat
        End Get
        Set(ByVal Value As FlatStyle)
        End Set
    End Property

    ''' <summary>
    ''' Always False and the setter does nothing, so the control keeps the size it is given.
    ''' </summary>
    <Browsable(False)> _
    Public Overrides Property AutoSize() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            '---leave it---
        End Set
    End Property

    ''' <summary>
    ''' Always Button and writes are discarded; Shadows means only references typed as CheckButton_T
    ''' see this version.
    ''' </summary>
    <Browsable(False)> _
    Public Shadows Property Appearance() As Appearance
        Get
            Return Appearance.Button
        End Get
        Set(ByVal Value As Appearance)
            '---leave it---
        End Set
    End Property

    ''' <summary>
    ''' Insets the client area by the larger of MouseOverBorderSize and FlatAppearance.BorderSize,
    ''' the latter counting only when its BorderColor is set. The extra -1 keeps right and bottom
    ''' strokes inside. Example: client 100x30, hover size 1, flat size 0 gives (1,1,97,27); flat
    ''' size 2 with a colour gives (2,2,95,25).
    ''' </summary>
    Private ReadOnly Property ButtonRectangle() As Rectangle
        Get
            Dim rc As Rectangle = Me.ClientRectangle
            Dim MyBorderSize As Integer = Me.MouseOverBorderSize
            If FlatAppearance.BorderSize > MyBorderSize Then
                If Not FlatAppearance.BorderColor.IsEmpty Then MyBorderSize = FlatAppearance.BorderSize
            End If

            Return New Rectangle(MyBorderSize, MyBorderSize, rc.Width - 2 * (MyBorderSize) - 1, _
                        rc.Height - 2 * (MyBorderSize) - 1)
        End Get

    End Property

#End Region

#Region "Control Fires Events"

    ''' <summary>
    ''' Releases capture and picks Hover or Normal from where the cursor is now, so a click from the
    ''' keyboard or with the mouse still over the control repaints correctly. The base handler runs
    ''' last; that is where the CheckBox toggles its check state when AutoCheck is on and raises
    ''' Click.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal ea As EventArgs)
        Me.Capture = False
        bCanClick = False
        If Me.ClientRectangle.Contains(PointToClient(Control.MousePosition)) Then
            enmState = ControlState.Hover
        Else
            enmState = ControlState.Normal
        End If

        Me.Invalidate()

        MyBase.OnClick(ea)
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal ea As EventArgs)
        MyBase.OnMouseEnter(ea)
        enmState = ControlState.Hover
        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' Only the left button changes the look; other buttons still reach the base handler.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal mea As MouseEventArgs)
        MyBase.OnMouseDown(mea)
        If mea.Button = Windows.Forms.MouseButtons.Left Then
            bCanClick = True
            enmState = ControlState.Down
            Me.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Trace: pressing inside sets Down; dragging out turns Down into Hover and clears bCanClick.
    ''' Dragging back in while still captured turns Hover into Down again. Moving inside while
    ''' already Down changes nothing.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal mea As MouseEventArgs)
        MyBase.OnMouseMove(mea)
        If Me.ClientRectangle.Contains(mea.X, mea.Y) Then
            If enmState = ControlState.Hover Then
                If Me.Capture Then
                    If Not bCanClick Then
                        bCanClick = True
                        enmState = ControlState.Down
                        Me.Invalidate()
                    End If
                End If
            End If

        Else
            If enmState = ControlState.Down Then
                bCanClick = False
                enmState = ControlState.Hover
                Me.Invalidate()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Leaving always returns to Normal, whatever bCanClick holds.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(ByVal ea As EventArgs)
        MyBase.OnMouseLeave(ea)
        enmState = ControlState.Normal
        Me.Invalidate()
    End Sub


	''' <summary>
	''' The background is painted first so the rounded face is drawn over it.
	''' </summary>
	Protected Overrides Sub OnPaint(ByVal pea As PaintEventArgs)
		OnPaintBackground(pea)

		Dim buttonState As enmButtonState
		' Focus and Disabled flags arise only in the Normal state; Hover and Down contribute just
		' their own flag. IsDefault counts as focus.
		Select Case enmState
			Case ControlState.Normal
				If Me.Enabled Then
					If Me.Focused OrElse Me.IsDefault Then buttonState = buttonState Or _
						enmButtonState.Focus
				Else
					buttonState = buttonState Or enmButtonState.Disabled
				End If
			Case ControlState.Hover
				buttonState = buttonState Or enmButtonState.Hover
			Case ControlState.Down
				buttonState = buttonState Or enmButtonState.Down

		End Select

		' Checked forces Down and Checked on top of the mouse flags, e.g. hovering over a checked
		' button gives Hover, Down and Checked. This branch uses ForeColorChecked even when
		' disabled, and its last argument is False.
		If Me.Checked Then
			buttonState = buttonState Or enmButtonState.Down
			buttonState = buttonState Or enmButtonState.Checked
			DrawRoundedSmoothButton(pea.Graphics, ButtonRectangle, CornerRoundness, BorderWidth, _
				 BlendModeChecked, IlluminationAngle, CheckedColor1, CheckedColor2, Me, buttonState, BorderPen, FocusPen, MouseOverPen, ForeColorChecked, OpenSide, Not Checked)
		Else
			Dim textColor As Color
			If Me.Enabled Then
				textColor = Me.ForeColor
			Else
				' The unchecked disabled text keeps ForeColor's RGB at alpha 200.
				textColor = Color.FromArgb(200, Me.ForeColor)
			End If
			DrawRoundedSmoothButton(pea.Graphics, ButtonRectangle, CornerRoundness, BorderWidth, _
				BlendMode, IlluminationAngle, Color1, Color2, Me, buttonState, BorderPen, FocusPen, MouseOverPen, textColor, OpenSide, Not Checked)
		End If

	End Sub

	''' <summary>
	''' Resets to Normal so a leftover Hover or Down cannot hide the Disabled flag on the next
	''' paint.
	''' </summary>
	Protected Overrides Sub OnEnabledChanged(ByVal ea As EventArgs)
        MyBase.OnEnabledChanged(ea)
        enmState = ControlState.Normal
        Me.Invalidate()
    End Sub


    ''' <summary>
    ''' Chooses a contrasting dotted pen from the summed brightness of the unchecked colours, even
    ''' while checked. Defaults: Gray (about 0.5) plus White (1.0) is 1.5, above 1, so black.
    ''' </summary>
    Private Function FocusPen() As ControlPen
        Dim BackColor As Color = Me.Color2
        If BackColor.GetBrightness + Me.Color1.GetBrightness > 1 Then
            Return New ControlPen(Color.Black, 1, DashStyle.Dot)
        Else
            Return New ControlPen(Color.White, 1, DashStyle.Dot)
        End If

    End Function

    ''' <summary>
    ''' ControlPen is a Structure, so Nothing here yields a default pen with width 0 and an empty
    ''' colour, not a null reference.
    ''' </summary>
    Private Function BorderPen() As ControlPen

        If Me.FlatAppearance.BorderSize > 0 Then
            Return New ControlPen(Me.FlatAppearance.BorderColor, Me.FlatAppearance.BorderSize)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Built from the fields on every paint; a size of 0 or less yields the default, zero-width
    ''' pen, as in BorderPen.
    ''' </summary>
    Private Function MouseOverPen() As ControlPen

        If Me._MouseOverBorderSize > 0 Then
            Return New ControlPen(Me._MouseOverColor, Me._MouseOverBorderSize)
        Else
            Return Nothing
        End If

    End Function

#End Region

End Class
