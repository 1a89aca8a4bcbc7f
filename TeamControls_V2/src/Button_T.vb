' Owner-drawn button that paints a rounded, lit face whose colors, opacity and border follow the
' mouse state and an optional checked state. The mouse overrides keep enmState (Normal, Hover,
' Down) up to date and call Invalidate. OnPaint turns that state and the Checked flag into
' button-state flags, colors and pens for the TeamKernel ControlPaint drawing routine. A left
' press can toggle Checked after a cancelable BeforCheckedChange event, and RadioButton mode keeps
' sibling buttons with the same RadioButtonKennung exclusive. With PressButton set, a timer
' repeats the Press event while the button is held down. The PressButton setter creates that
' timer, so _PressButton being true always comes with a live timer.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel.Design
Imports TeamKernel.TeamTools

Public Class Button_T
    Inherits Button


#Region "Contructor"
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Without this style, assigning a BackColor whose alpha is below 255 throws, so the
        ' control could not take a see-through background.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub
#End Region

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        _BorderWidth3D = 3
        _IlluminationAngle = 60
        _CornerRoundness = 50
        _Opacity = 100
        _OpacityOnMouseMove = 100
        _OpacityOnChecked = 100
        _Color1 = Color.Gray
        _Color2 = Color.White
        _CheckedColor1 = Color.FromArgb(0, 192, 192)
        _CheckedColor2 = Color.FromArgb(192, 255, 192)
        _ShowFocus = True
        _MouseOverColor = Color.DarkGray
        _MouseOverBorderSize = 1
        _BorderColor = Color.LightGray
        _BorderSize = 1
        _BlendMode = ControlPaint.enmBlendMode.Angle
        _ImageTransparentColor = Color.Transparent
        _CheckButton = False
        _Checked = False
        _PressButton = False
        _PressButtonIntervall = 100
        _PressButtonDelayFirstEvent = True
        _MenuElement = False
        _StandardForeColor = True
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Images are held here instead of in the base Image, so the base Button never draws them and
    ''' OnPaint centers them itself.
    ''' </summary>
    Private imgNormal As System.Drawing.Image
    Private imgChecked As System.Drawing.Image

    Public Shadows Property Image() As System.Drawing.Image
        Get
            Return imgNormal
        End Get
        Set(ByVal Value As System.Drawing.Image)
            ' Text is cleared only when an existing image is replaced, not on the first
            ' assignment. The base Image is kept empty so only OnPaint draws the picture.
            If Not imgNormal Is Nothing Then Me.Text = ""
            MyBase.Image = Nothing
            imgNormal = Value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' OnPaint uses this image instead of the normal one only while CheckButton and Checked are
    ''' both true.
    ''' </summary>
    Public Property ImageChecked() As System.Drawing.Image
        Get
            Return imgChecked
        End Get
        Set(ByVal Value As System.Drawing.Image)
            imgChecked = Value
            Me.Invalidate()
        End Set
    End Property

    Private _StandardForeColor As Boolean
    Public Property StandardForeColor() As Boolean
        Get
            Return _StandardForeColor
        End Get
        Set(ByVal Value As Boolean)
            _StandardForeColor = Value
        End Set
    End Property

    Private _PressButton As Boolean
    <Category("Team"), Description("Der Button sendet mit einem bestimmten Intervalll ein Press-Event solange gedrueckt")> _
    Overridable Property PressButton() As Boolean
        Get
            Return _PressButton
        End Get
        Set(ByVal Value As Boolean)
            _PressButton = Value
            If Value Then
                ' Each switch to True replaces the timer with a fresh one at the current interval.
                ' Because the field is WithEvents, the Tick handler is bound to the new instance
                ' automatically. Setting False leaves the existing timer in place.
                If Not timerPress Is Nothing Then timerPress.Dispose()
                timerPress = New Timer
                timerPress.Interval = _PressButtonIntervall
            End If
        End Set
    End Property

    Private _RadioButton As Boolean = False
    <Category("Team"), Description("Der Button verhält sich wie ein grafischer Radio-Button")> _
    Overridable Property RadioButton() As Boolean
        Get
            Return _RadioButton
        End Get
        Set(ByVal Value As Boolean)
            _RadioButton = Value
        End Set
    End Property

    ''' <summary>
    ''' RadioButtonsKontrolle compares this with = against sibling buttons. With the default empty
    ''' value, every radio-mode button in one container that has no group set belongs to the same
    ''' group.
    ''' </summary>
    Private _RadioButtonKennung As String = ""
    <Category("Team"), Description("Gruppen-Kennung Kennung für mehrere Radio-Buttons in einem Container")> _
    Overridable Property RadioButtonKennung() As String
        Get
            Return _RadioButtonKennung
        End Get
        Set(ByVal Value As String)
            _RadioButtonKennung = Value
        End Set
    End Property

    Private _PressButtonIntervall As Integer
    <Category("Team"), Description("Intervalll für den Press-Event")> _
    Overridable Property PressButtonIntervall() As Integer
        Get
            Return _PressButtonIntervall
        End Get
        Set(ByVal Value As Integer)
            _PressButtonIntervall = Value
            ' If no timer exists yet, the value is still stored and is applied when PressButton
            ' next creates the timer.
            If Not timerPress Is Nothing Then
                timerPress.Interval = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' When true, the first timer tick raises no Press event. See timerPress_Tick.
    ''' </summary>
    Private _PressButtonDelayFirstEvent As Boolean

    <Category("Team"), Description("Nach dem ersten Press-Event verzoegern")> _
    Overridable Property PressButtonDelayFirstEvent() As Boolean
        Get
            Return _PressButtonDelayFirstEvent
        End Get
        Set(ByVal Value As Boolean)
            _PressButtonDelayFirstEvent = Value
        End Set
    End Property

    Private _CheckButton As Boolean
    <Category("Team"), Description("Der Button unterstützt 2 Zustände")> _
    Overridable Property CheckButton() As Boolean
        Get
            Return _CheckButton
        End Get
        Set(ByVal Value As Boolean)
            _CheckButton = Value
        End Set
    End Property

    Private _Checked As Boolean
    <Category("Team"), Description("Zustand")> _
    Overridable Property Checked() As Boolean
        Get
            Return _Checked
        End Get
        Set(ByVal Value As Boolean)
            ' Assignments are ignored unless CheckButton is on, and assigning the current value
            ' does nothing, so CheckedChange fires only on a real change.
            If Not CheckButton Then Return
            If _Checked = Value Then Return
            _Checked = Value
            Me.Invalidate()
            ' This event also fires for siblings that RadioButtonsKontrolle unchecks, because they
            ' go through this same setter.
            RaiseEvent CheckedChange(Me, _Checked)
        End Set
    End Property

    Private _BorderWidth3D As Integer
    <Description("Definiert die Randbreite des Buttons"), DefaultValue(3), Category("Team")> _
    Overridable Property BorderWidth3D() As Integer
        Get
            Return _BorderWidth3D
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth3D = Value
            Me.Invalidate()
        End Set
    End Property

    Private _BlendMode As ControlPaint.enmBlendMode
    <Category("Team"), DefaultValue(GetType(ControlPaint.enmBlendMode), "Angle"), Description("Beleuchtungsmodus")> _
    Overridable Property BlendMode() As ControlPaint.enmBlendMode
        Get
            Return _BlendMode
        End Get
        Set(ByVal Value As ControlPaint.enmBlendMode)
            _BlendMode = Value
            Me.Invalidate()
        End Set
    End Property

    Private _OpenSide As ControlPaint.enmOpenSide
    <DefaultValue(GetType(ControlPaint.enmOpenSide), "None"), Category("Team"), Description("Offene Seite der Taste")> _
    Overridable Property OpenSide() As ControlPaint.enmOpenSide
        Get
            Return _OpenSide
        End Get
        Set(ByVal Value As ControlPaint.enmOpenSide)
            _OpenSide = Value
            Me.Invalidate()
        End Set
    End Property

    Private _IlluminationAngle As Integer
    <Category("Team"), Description("Beleuchtungswinkel (0° bis 360°)"), DefaultValue(60)> _
    Overridable Property IlluminationAngle() As Integer
        Get
            Return _IlluminationAngle
        End Get
        Set(ByVal Value As Integer)
            ' The value is clamped, not rejected: 400 becomes 360 and -5 becomes 0.
            If Value < 0 Then
                _IlluminationAngle = 0
            ElseIf Value > 360 Then
                _IlluminationAngle = 360
            Else
                _IlluminationAngle = Value
            End If
            Me.Invalidate()
        End Set
    End Property

    Private _CornerRoundness As Integer
    <Description("Rundung der Ecken in %"), DefaultValue(50), Category("Team")> _
    Overridable Property CornerRoundness() As Integer
        Get
            Return _CornerRoundness
        End Get
        Set(ByVal Value As Integer)
            ' The value is clamped to 0..100, so 150 is stored as 100.
            If Value > 100 Then
                _CornerRoundness = 100
            ElseIf Value < 0 Then
                _CornerRoundness = 0
            Else
                _CornerRoundness = Value
            End If
            Me.Invalidate()
        End Set
    End Property

    Private _Opacity As Integer
    <Description("Prozentsatz der Durchlässigkeit der Steuerelements"), Category("Team"), DefaultValue(100)> _
    Overridable Property Opacity() As Integer
        Get
            Return _Opacity
        End Get
        Set(ByVal Value As Integer)
            ' Unlike the clamped properties, an out-of-range value is discarded and the previous
            ' opacity is kept. For example, assigning 150 leaves 100 in place.
            If Value < 0 Or Value > 100 Then Return
            _Opacity = Value
            Me.Invalidate()
        End Set
    End Property

    Private _OpacityOnMouseMove As Integer
    <Category("Team"), Description("Prozentsatz der Durchlssigkeit der Steuerelements beim Fokus"), DefaultValue(100)> _
    Overridable Property OpacityOnMouseMove() As Integer
        Get
            Return _OpacityOnMouseMove
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Or Value > 100 Then Return
            _OpacityOnMouseMove = Value
            Me.Invalidate()
        End Set
    End Property

    Private _OpacityOnChecked As Integer
    <Category("Team"), Description("Prozentsatz der Durchlssigkeit der Steuerelements beim Klicken"), DefaultValue(100)> _
    Overridable Property OpacityOnChecked() As Integer
        Get
            Return _OpacityOnChecked
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Or Value > 100 Then Return
            _OpacityOnChecked = Value
            Me.Invalidate()
        End Set
    End Property

    Private _Color1 As Color
    <Category("Team"), Description("Farbe 1"), DefaultValue(GetType(Color), "Gray")> _
    Overridable Property Color1() As Color
        Get
            Return _Color1
        End Get
        Set(ByVal Value As Color)
            _Color1 = Value
            Me.Invalidate()
        End Set
    End Property

    Private _Color2 As Color
    <Description("Farbe 2"), Category("Team"), DefaultValue(GetType(Color), "White")> _
    Overridable Property Color2() As Color
        Get
            Return _Color2
        End Get
        Set(ByVal Value As Color)
            _Color2 = Value
            Me.Invalidate()
        End Set
    End Property

    Private _ImageTransparentColor As Color
    <Category("Team"), Description(" Transparent Farbe")> _
    Overridable Property ImageTransparentColor() As Color
        Get
            Return _ImageTransparentColor
        End Get
        Set(ByVal Value As Color)
            _ImageTransparentColor = Value
            Me.Invalidate()
        End Set
    End Property

    Private _CheckedColor1 As Color
    <Description("Checked Farbe 1"), DefaultValue(GetType(Color), "0,192,192"), Category("Team")> _
    Overridable Property CheckedColor1() As Color
        Get
            Return _CheckedColor1
        End Get
        Set(ByVal Value As Color)
            _CheckedColor1 = Value
            Me.Invalidate()
        End Set
    End Property

    Private _CheckedColor2 As Color
    <Category("Team"), Description("Checked Farbe 2"), DefaultValue(GetType(Color), "192,255,192")> _
    Overridable Property CheckedColor2() As Color
        Get
            Return _CheckedColor2
        End Get
        Set(ByVal Value As Color)
            _CheckedColor2 = Value
            Me.Invalidate()
        End Set
    End Property

    Private _BorderSize As Integer
    <Description("Randbreite"), DefaultValue(1), Category("Team")> _
    Overridable Property BorderSize() As Integer
        Get
            Return _BorderSize
        End Get
        Set(ByVal Value As Integer)
            _BorderSize = Value
            Me.Invalidate()
        End Set
    End Property

    Private _BorderColor As Color
    <Description("Umrandungsfarbe"), Category("Team"), DefaultValue(GetType(Color), "LightGray")> _
    Overridable Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Value As Color)
            _BorderColor = Value
            Me.Invalidate()
        End Set
    End Property

    Private _MouseOverBorderSize As Integer
    <Description("Randbreite, wenn der Mauscursor sich ber dem Button befindet"), Category("Team"), DefaultValue(1)> _
    Overridable Property MouseOverBorderSize() As Integer
        Get
            Return _MouseOverBorderSize
        End Get
        Set(ByVal Value As Integer)
            _MouseOverBorderSize = Value
            Me.Invalidate()
        End Set
    End Property

    Private _MouseOverColor As Color
    <Description("Umrandungsfarbe, wenn der Mauscursor sich ber dem Button befindet"), DefaultValue(GetType(Color), "DarkGray"), Category("Team")> _
    Overridable Property MouseOverColor() As Color
        Get
            Return _MouseOverColor
        End Get
        Set(ByVal Value As Color)
            _MouseOverColor = Value
            Me.Invalidate()
        End Set
    End Property

    Private _ShowFocus As Boolean
    <Description("Anzeige einer gepunkteten Randlinie, wenn der Button Focus erhält"), Category("Team"), DefaultValue(True)> _
    Overridable Property ShowFocus() As Boolean
        Get
            Return _ShowFocus
        End Get
        Set(ByVal Value As Boolean)
            _ShowFocus = Value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the designer. Reads always return Flat and writes are discarded, so the base
    ''' style cannot be changed through this property.
    ''' </summary>
    <Browsable(False)> _
    Public Shadows Property FlatStyle() As System.Windows.Forms.FlatStyle
        Get
            Return System.Windows.Forms.FlatStyle.Flat
        End Get
        Set(ByVal Value As System.Windows.Forms.FlatStyle)
        End Set
    End Property

    ''' <summary>
    ''' The face is inset by MouseOverBorderSize, or by FlatAppearance.BorderSize when that is
    ''' larger and has a color. A 100x40 client area with inset 1 gives (1,1,97,37). With an inset
    ''' of 3 it gives (3,3,93,33).
    ''' </summary>
    Private ReadOnly Property ButtonRectangle() As Rectangle
        Get
            Dim rec As Rectangle = Me.ClientRectangle
            Dim BorderSize As Integer = MouseOverBorderSize
            If Me.FlatAppearance.BorderSize > BorderSize Then
                If Not Me.FlatAppearance.BorderColor.IsEmpty Then
                    BorderSize = Me.FlatAppearance.BorderSize
                End If
            End If
            Return New Rectangle(BorderSize, BorderSize, rec.Width - 2 * BorderSize - 1, rec.Height - 2 * BorderSize - 1)
        End Get
    End Property

    Private _MenuElement As Boolean
    <Category("Team")> _
    Overridable Property MenuElement() As Boolean
        Get
            Return _MenuElement
        End Get
        Set(ByVal Value As Boolean)
            _MenuElement = Value
        End Set
    End Property


    ''' <summary>
    ''' The settings are copied through the public setters, so clamping, range checks and
    ''' invalidation apply as usual. OpenSide, images, radio settings, StandardForeColor and
    ''' PressButtonDelayFirstEvent are not copied.
    ''' </summary>
    Public Sub CopyPropertysFrom(ByVal Btn As Button_T)
        Me.SuspendLayout()
        Me.BorderWidth3D = Btn.BorderWidth3D
        Me.IlluminationAngle = Btn.IlluminationAngle
        Me.CornerRoundness = Btn.CornerRoundness
        Me.Opacity = Btn.Opacity
        Me.OpacityOnMouseMove = Btn.OpacityOnMouseMove
        Me.OpacityOnChecked = Btn.OpacityOnChecked
        Me.Color1 = Btn.Color1
        Me.Color2 = Btn.Color2
        Me.CheckedColor1 = Btn.CheckedColor1
        Me.CheckedColor2 = Btn.CheckedColor2
        Me.ShowFocus = Btn.ShowFocus
        Me.MouseOverColor = Btn.MouseOverColor
        Me.MouseOverBorderSize = Btn.MouseOverBorderSize
        Me.BorderColor = Btn.BorderColor
        Me.BorderSize = Btn.BorderSize
        Me.BlendMode = Btn.BlendMode
        Me.ImageTransparentColor = Btn.ImageTransparentColor
        ' CheckButton must be copied before Checked, because the Checked setter ignores values
        ' while CheckButton is false.
        Me.CheckButton = Btn.CheckButton
        Me.Checked = Btn.Checked
        ' PressButton is copied first so that its timer exists. The interval copied on the next
        ' line is then written into that timer.
        Me.PressButton = Btn.PressButton
        Me.PressButtonIntervall = Btn.PressButtonIntervall
        Me.MenuElement = Btn.MenuElement
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Called from OnMouseDown with the proposed new state. Unchecking is allowed only when another
    ''' sibling in the same group is already checked, so the group cannot be left with nothing
    ''' checked. Checking unchecks every other sibling in the group. Only direct children of Parent
    ''' are searched.
    ''' </summary>
    Private Sub RadioButtonsKontrolle(ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean)

        ' With no parent there is no group, so the toggle goes ahead uncancelled.
        If Me.Parent Is Nothing Then Return

        If blnCheckedNew = False Then

            Dim ctr As Control
            Dim btnTmp As Button_T
            Dim i As Integer
            For i = 0 To Me.Parent.Controls.Count - 1
                ctr = Me.Parent.Controls(i)
                If TypeOf ctr Is Button_T Then
                    btnTmp = Me.Parent.Controls(i)
                    ' AndAlso binds looser than And, so this reads: not itself, AndAlso (in radio
                    ' mode And in the same group), AndAlso checked.
                    If ctr IsNot Me AndAlso btnTmp.RadioButton And btnTmp.RadioButtonKennung = Me._RadioButtonKennung AndAlso btnTmp.Checked Then
                        Return
                    End If
                End If
            Next i
            ' No other checked member was found, so the click must not uncheck the last one.
            blnCancel = True
        Else
            Dim ctr As Control
            Dim btnTmp As Button_T
            Dim i As Integer
            For i = 0 To Me.Parent.Controls.Count - 1
                ctr = Me.Parent.Controls(i)
                If TypeOf ctr Is Button_T Then
                    btnTmp = Me.Parent.Controls(i)
                    ' These siblings go through their own Checked setter, which has no effect on
                    ' siblings whose CheckButton is off.
                    If ctr IsNot Me AndAlso btnTmp.RadioButton And btnTmp.RadioButtonKennung = Me._RadioButtonKennung Then _
                        btnTmp.Checked = False
                End If
            Next i
        End If
    End Sub

#Region "Events"

    Public Event CheckedChange(ByVal sender As Button_T, ByVal blnChecked As Boolean)
    ''' <summary>
    ''' Handlers can set blnCancel through the ByRef parameter to stop the toggle. It is raised
    ''' before the radio-group check.
    ''' </summary>
    Public Event BeforCheckedChange(ByVal sender As Button_T, ByVal blnCheckedNew As Boolean, ByRef blnCancel As Boolean)
    ''' <summary>
    ''' intTickCount is 0 for the event raised on mouse down, then the timer's running count for
    ''' later events.
    ''' </summary>
    Public Event Press(ByVal sender As Button_T, ByVal intTickCount As Integer)

    Private WithEvents timerPress As Timer
    ''' <summary>
    ''' enmState is the mouse state that OnPaint reads. bCanClick records that a left press began
    ''' and has not been released or dragged off the control.
    ''' </summary>
    Private enmState As ControlPaint.ControlState = ControlPaint.ControlState.Normal
    Private bCanClick As Boolean = False

#End Region

#Region "MouseEvents"
    ''' <summary>
    ''' Returns Nothing when the size is zero or negative, so no border pen is passed to the drawing
    ''' routine. MouseOverPen below follows the same rule.
    ''' </summary>
    Private Function BorderPen() As ControlPen
        If _BorderSize > 0 Then
            Return New ControlPen(_BorderColor, _BorderSize, System.Drawing.Drawing2D.DashStyle.Solid)
        Else
            Return Nothing
        End If
    End Function

    Private Function MouseOverPen() As ControlPen
        If _MouseOverBorderSize > 0 Then
            Return New ControlPen(_MouseOverColor, _MouseOverBorderSize, System.Drawing.Drawing2D.DashStyle.Solid)
        Else
            Return Nothing
        End If
    End Function

    Protected Overrides Sub OnClick(ByVal ea As EventArgs)
        Me.Capture = False
        bCanClick = False
        ' After a click the state depends on where the cursor is now, so a click released over the
        ' button shows Hover rather than Normal.
        If Me.ClientRectangle.Contains(Me.PointToClient(Control.MousePosition)) Then
            enmState = ControlPaint.ControlState.Hover
        Else
            enmState = ControlPaint.ControlState.Normal
        End If
        ' Releasing stops the repeat and resets the count, so the next press starts again at 0.
        If _PressButton Then
            timerPress.Enabled = False
            intTickCount = 0
        End If
        Me.Invalidate()
        MyBase.OnClick(ea)
    End Sub

    ''' <summary>
    ''' Entering stops any running repeat. A repeat is restarted only by a new press.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(ByVal ea As EventArgs)
        MyBase.OnMouseEnter(ea)
        enmState = ControlPaint.ControlState.Hover
        If _PressButton Then timerPress.Enabled = False
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Counts timer ticks since the current press. Every path that stops the timer resets it to 0,
    ''' except OnMouseEnter.
    ''' </summary>
    Dim intTickCount As Integer = 0
    ''' <summary>
    ''' Only the left button toggles. The order is: raise BeforCheckedChange, check the radio group,
    ''' flip Checked, then start Press. A cancel at either check returns before the toggle and
    ''' before Press. The state has already been set to Down by then.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal mea As MouseEventArgs)
        MyBase.OnMouseDown(mea)
        If mea.Button = MouseButtons.Left Then
            bCanClick = True
            enmState = ControlPaint.ControlState.Down

            Dim blnCancel As Boolean = False
            RaiseEvent BeforCheckedChange(Me, Not Checked, blnCancel)
            If blnCancel Then Return

            If _RadioButton Then
                RadioButtonsKontrolle(Not Checked, blnCancel)
                If blnCancel Then Return
            End If

            ' With CheckButton off, this assignment does nothing, but Press handling below still
            ' runs.
            Checked = Not Checked
            If _PressButton Then
                ' The first Press event is raised at once with count 0. Later events come from
                ' timerPress_Tick.
                RaiseEvent Press(Me, 0)
                timerPress.Enabled = True
            End If
            Me.Invalidate()
        End If

    End Sub

    Protected Overrides Sub OnMouseMove(ByVal mea As MouseEventArgs)
        MyBase.OnMouseMove(mea)
        If Me.ClientRectangle.Contains(mea.X, mea.Y) Then
            ' Dragging back inside while the mouse is still captured from the press restores the
            ' Down look and the click flag.
            If enmState = ControlPaint.ControlState.Hover AndAlso Me.Capture AndAlso Not bCanClick Then
                bCanClick = True
                enmState = ControlPaint.ControlState.Down
                Me.Invalidate()
            End If
        Else
            ' Dragging off while pressed shows Hover and stops the repeat, so Press events stop
            ' until the next press.
            If enmState = ControlPaint.ControlState.Down Then
                bCanClick = False
                enmState = ControlPaint.ControlState.Hover
                If _PressButton Then
                    intTickCount = 0
                    timerPress.Enabled = False
                End If
                Me.Invalidate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving always resets to Normal and stops the repeat.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(ByVal ea As EventArgs)
        MyBase.OnMouseLeave(ea)
        enmState = ControlPaint.ControlState.Normal
        If _PressButton Then
            intTickCount = 0
            timerPress.Enabled = False
        End If
        Me.Invalidate()
    End Sub

#End Region

    ''' <summary>
    ''' The background is painted first. The face is drawn next, then the image on top.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal pea As PaintEventArgs)
        Me.OnPaintBackground(pea)

        Dim enmButtonState As ControlPaint.enmButtonState
        Select Case enmState
            Case ControlPaint.ControlState.Normal
                'Cursor nicht über dem Control, kann auch Focus haben
                If Me.Enabled Then
                    If Me.Focused Then _
                        enmButtonState = enmButtonState Or ControlPaint.enmButtonState.Focus
                Else
                    enmButtonState = enmButtonState Or ControlPaint.enmButtonState.Disabled
                End If
            Case ControlPaint.ControlState.Hover
                'Cursor über dem Control, kann auch down sein
                enmButtonState = enmButtonState Or ControlPaint.enmButtonState.Hover
            Case ControlPaint.ControlState.Down
                enmButtonState = enmButtonState Or ControlPaint.enmButtonState.Down
        End Select

        ' The Checked flag is added only when the button is in check mode.
        If _Checked And _CheckButton Then enmButtonState = enmButtonState Or ControlPaint.enmButtonState.Checked

        Dim col1, col2, ct As Color
        If Me.Enabled Then
            ct = Me.ForeColor
        Else
            ' A disabled button draws its text with the fore color at alpha 200.
            ct = Color.FromArgb(200, Me.ForeColor)
        End If
        Dim inttransp As Integer
        ' Checked colors and OpacityOnChecked apply when a Checked or CheckedDown flag is set.
        If (enmButtonState And ControlPaint.enmButtonState.Checked) > 0 Or (enmButtonState And ControlPaint.enmButtonState.CheckedDown) > 0 Then
            col1 = CheckedColor1
            col2 = CheckedColor2
            inttransp = _OpacityOnChecked
        Else
            col1 = Color1
            col2 = Color2
            inttransp = _Opacity
        End If

        ' This needs the flags to equal Hover exactly. For example, Hover combined with Checked
        ' does not match, so a checked button keeps OpacityOnChecked while hovered.
        If enmButtonState = ControlPaint.enmButtonState.Hover Then
            inttransp = _OpacityOnMouseMove
        End If


        ControlPaint.DrawRoundedSmoothButton(pea.Graphics, Me.ButtonRectangle, Me.CornerRoundness, _BorderWidth3D, _
            Me.BlendMode, Me.IlluminationAngle, TeamKernel.TeamTools.GetTransparentColor(col1, inttransp), _
            TeamKernel.TeamTools.GetTransparentColor(col2, inttransp), Me, enmButtonState, Me.BorderPen, _
            Me.FocusPen, Me.MouseOverPen, TeamKernel.TeamTools.GetTransparentColor(ct, inttransp), OpenSide, False)

        Dim img As System.Drawing.Image = Nothing
        ' The checked image is used only when it has been set. Otherwise the normal image is used
        ' even while checked.
        If Me.CheckButton And Me.Checked And Not imgChecked Is Nothing Then
            img = imgChecked
        Else
            img = imgNormal
        End If

        If Not img Is Nothing Then
            ' The image is centered on the whole control. A 32-pixel image on a 100-pixel-wide
            ' button gets left = CInt(68 / 2) = 34.
            Dim left As Integer = CInt((Me.Width - img.Width) / 2)
            Dim top As Integer = CInt((Me.Height - img.Height) / 2)
            ' A copy is drawn instead of the stored image, so disposing it in Finally leaves
            ' imgNormal and imgChecked untouched.
            Dim btm As Bitmap = New Bitmap(img)
            Dim btmSrc As Bitmap = btm
            ' Color.Transparent has alpha 0, so any transparent color with a nonzero alpha turns
            ' on the SetTransparency step.
            If _ImageTransparentColor.A <> Color.Transparent.A Then
                btm = SetTransparency(btm, inttransp, _ImageTransparentColor)
            End If
            Try
                If Me.Enabled Then
                    pea.Graphics.DrawImage(btm, left, top)
                Else
                    System.Windows.Forms.ControlPaint.DrawImageDisabled(pea.Graphics, btm, left, top, MyBase.BackColor)
                End If
            Catch ex As Exception
            Finally
                ' Exceptions from drawing are caught and discarded. The working bitmap is
                ' disposed, and so is the copy when SetTransparency returned a different bitmap.
                If Not btm Is Nothing Then btm.Dispose()
                If btmSrc IsNot btm Then btmSrc.Dispose()
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Enabling or disabling drops any Hover or Down look until the mouse moves again.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(ByVal ea As EventArgs)
        MyBase.OnEnabledChanged(ea)
        enmState = ControlPaint.ControlState.Normal
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' The dotted focus pen contrasts with the face. If the two face brightnesses add up to more
    ''' than 1 it is black, otherwise white. Gray (about 0.5) plus White (1.0) gives 1.5, so the
    ''' default face gets a black pen.
    ''' </summary>
    Private Function FocusPen() As ControlPen

        If ShowFocus Then
            Dim col As Color = Color2
            If col.GetBrightness + Color1.GetBrightness > 1 Then
                Return New ControlPen(TeamKernel.TeamTools.GetTransparentColor(Color.Black, _Opacity), 1, System.Drawing.Drawing2D.DashStyle.Dot)
            Else
                Return New ControlPen(TeamKernel.TeamTools.GetTransparentColor(Color.White, _Opacity), 1, System.Drawing.Drawing2D.DashStyle.Dot)
            End If
        Else
            ' With ShowFocus off, a transparent pen is returned instead of Nothing.
            Return New ControlPen(Color.Transparent, 1, Drawing2D.DashStyle.Dot)
        End If
    End Function

    ''' <summary>
    ''' With the delay on and interval 100: Press(0) fires on mouse down, the tick at 100 ms only
    ''' raises the count to 1, Press(1) fires at 200 ms, Press(2) at 300 ms. With the delay off, the
    ''' first tick raises Press(0) again.
    ''' </summary>
    Private Sub timerPress_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerPress.Tick
        If intTickCount > 0 Or Not _PressButtonDelayFirstEvent Then
            RaiseEvent Press(Me, intTickCount)
        End If
        intTickCount = intTickCount + 1
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The timer is created by this class, so it is disposed here when disposing is true.
        If disposing AndAlso Not timerPress Is Nothing Then timerPress.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
