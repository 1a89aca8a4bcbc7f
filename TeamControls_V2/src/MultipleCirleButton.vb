' Draws a CheckBox-derived control as an ellipse cut into ring sectors around an optional inner
' ellipse, and each part acts as a push button, toggle or radio choice. Per-part settings live in
' the Sector array, where index 0 is the inner ellipse and 1..SectorNumber are the ring. The Get*
' accessors fall back to the control-wide properties when a part's own value is empty. Geometry is
' cached: setters that affect size, margin, angle or count clear ES_Valid, and EllipseConstruct
' rebuilds it before painting or hit testing. Mouse and key handlers turn pointer positions into
' sector numbers and update the shared state fields, which GetSectorState combines into per-part
' draw states for OnPaint.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports TeamKernel.Geometrie2D
Imports TeamKernel.Matrix2D

''' <summary>
''' Combiniertes Control für CheckedListBox, CheckBox, RadioButton in form von Kreissektoren
''' </summary>
''' <remarks></remarks>
Partial Public Class MultipleCirleButton
    Inherits CheckBox

    ''' <summary>
    ''' None is the "not set" value for a sector entry, so GetButtonMode falls back to the
    ''' control-wide ButtonMode for it. Button only moves focus, Checked toggles a part, and Ratio
    ''' checks one part and unchecks every other one.
    ''' </summary>
    Public Enum enmButtonMode
        None
        Button
        Checked
        Ratio
    End Enum

    '''<summary>
    '''Funktionsweise
    '''</summary>
    <DefaultValue(GetType(enmButtonMode), "Button")> _
    <Category("Team")> _
    <Description("Funktionsweise")> _
    Public Overridable Property ButtonMode() As enmButtonMode
        Get
            ' This is the control-wide mode. Sector entries whose ButtonMode is None inherit it
            ' through GetButtonMode, so changing it can change the behaviour of many sectors at
            ' once.
            Return _ButtonMode
        End Get
        Set(ByVal Value As enmButtonMode)
            _ButtonMode = Value
            Invalidate()
        End Set
    End Property
    Private _ButtonMode As enmButtonMode

    '''<summary>
    '''Beleuchtungsmodus
    '''</summary>
    <Category("Team")>
    <Description("Beleuchtungsmodus")>
    <DefaultValue(GetType(ControlPaint.enmBlendMode), "Angle")>
    Public Overridable Property BlendMode() As ControlPaint.enmBlendMode
        Get
            ' This is the fallback used by GetSectorBlendMode for unchecked parts whose own
            ' BlendMode is None.
            Return _BlendMode
        End Get
        Set(ByVal Value As ControlPaint.enmBlendMode)
            _BlendMode = Value
            Me.Invalidate()
        End Set
    End Property
    Private _BlendMode As ControlPaint.enmBlendMode

    '''<summary>
    '''Beleuchtungsmodus für Checked
    '''</summary>
    <Category("Team")>
    <Description("Beleuchtungsmodus für Checked")>
    <DefaultValue(GetType(ControlPaint.enmBlendMode), "Angle")>
    Public Overridable Property BlendModeChecked() As ControlPaint.enmBlendMode
        Get
            ' This is the fallback used by GetSectorBlendModeChecked when OnPaint draws a checked
            ' part whose own BlendModeChecked is None.
            Return _BlendModeChecked
        End Get
        Set(ByVal Value As ControlPaint.enmBlendMode)
            _BlendModeChecked = Value
            Me.Invalidate()
        End Set
    End Property
    Private _BlendModeChecked As ControlPaint.enmBlendMode

    '''<summary>
    '''Definiert die Randbreite des Buttons
    '''</summary>
    <Category("Team")>
    <Description("Definiert die Randbreite des Buttons")>
    <DefaultValue(4)>
    Public Overridable Property BorderWidth() As Integer
        Get
            ' This value is passed unchanged to both drawing routines in OnPaint. Unlike
            ' SectorMargin, it does not clear ES_Valid, so it does not reshape the cached sectors.
            Return _BorderWidth
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth = Value
            Invalidate()
        End Set
    End Property
    Private _BorderWidth As Integer

    '''<summary>
    '''Beleuchtungswinkel (0° bis 360°)
    '''</summary>
    <Category("Team")>
    <Description("Beleuchtungswinkel (0° bis 360°)")>
    <DefaultValue(60)>
    Public Overridable Property IlluminationAngle() As Integer
        Get
            Return _IlluminationAngle
        End Get
        Set(ByVal Value As Integer)
            ' The value is clamped rather than wrapped: for example, 400 is stored as 360 and -20
            ' is stored as 0.
            If Value < 0 Then
                _IlluminationAngle = 0
            ElseIf Value > 360 Then
                _IlluminationAngle = 360
            Else
                _IlluminationAngle = Value
            End If
            Invalidate()
        End Set
    End Property
    Private _IlluminationAngle As Integer

    '''<summary>
    '''Außenrand der Kreissektoren
    '''</summary>
    <Category("Team")>
    <Description("Außenrand der Kreissektoren")>
    <DefaultValue(3)>
    Public Overridable Property SectorMargin() As Integer
        Get
            Return _SectorMargin
        End Get
        Set(ByVal Value As Integer)
            ' Negative margins become 0. The margin feeds EllipseConstruct, so the cached geometry
            ' is marked stale before the repaint.
            If Value < 0 Then
                _SectorMargin = 0
            Else
                _SectorMargin = Value
            End If
            ES_Valid = False
            Invalidate()
        End Set
    End Property
    Private _SectorMargin As Integer

    '''<summary>
    '''Farbe 1
    '''</summary>
    <Category("Team")>
    <Description("Farbe 1")>
    <DefaultValue(GetType(Color), "Gray")>
    Public Overridable Property Color1() As Color
        Get
            Return _Color1
        End Get
        Set(ByVal Value As Color)
            ' This is the fallback colour returned by GetSectorColor1 for a sector with an empty
            ' Color1, and for any out-of-range index. FocusPen also uses it to choose a
            ' contrasting focus colour.
            _Color1 = Value
            Invalidate()
        End Set
    End Property
    Private _Color1 As Color

    '''<summary>
    '''Farbe 2
    '''</summary>
    <Category("Team")>
    <Description("Farbe 2")>
    <DefaultValue(GetType(Color), "White")>
    Public Overridable Property Color2() As Color
        Get
            Return _Color2
        End Get
        Set(ByVal Value As Color)
            ' This is the fallback colour returned by GetSectorColor2. Together with Color1, it
            ' also decides whether FocusPen draws in black or white.
            _Color2 = Value
            Invalidate()
        End Set
    End Property
    Private _Color2 As Color

    '''<summary>
    '''Randbreite, wenn der Mauscursor sich über dem Button befindet
    '''</summary>
    <Category("Team")>
    <Description("Randbreite, wenn der Mauscursor sich über dem Button befindet")>
    <DefaultValue(1)>
    Public Overridable Property MouseOverBorderSize() As Integer
        Get
            Return _MouseOverBorderSize
        End Get
        Set(ByVal value As Integer)
            ' A size of 0 or less makes MouseOverPen return Nothing, so no hover outline is handed
            ' to the drawing routines.
            _MouseOverBorderSize = value
            Invalidate()
        End Set
    End Property
    Private _MouseOverBorderSize As Integer

    '''<summary>
    '''Umrandungsfarbe, wenn der Mauscursor sich über dem Button befindet
    '''</summary>
    <Category("Team")>
    <Description("Umrandungsfarbe, wenn der Mauscursor sich über dem Button befindet")>
    <DefaultValue(GetType(Color), "DarkGray")>
    Public Overridable Property MouseOverColor() As Color
        Get
            Return _MouseOverColor
        End Get
        Set(ByVal value As Color)
            _MouseOverColor = value
            Invalidate()
        End Set
    End Property
    Private _MouseOverColor As Color

    '''<summary>
    '''Checked Farbe 1
    '''</summary>
    <Category("Team")>
    <Description("Checked Farbe 1")>
    <DefaultValue(GetType(Color), "0,192,192")>
    Public Overridable Property CheckedColor1() As Color
        Get
            Return _CheckedColor1
        End Get
        Set(ByVal Value As Color)
            ' Checked parts are painted with this colour pair for every sector, because no
            ' per-sector checked colours exist.
            _CheckedColor1 = Value
            Invalidate()
        End Set
    End Property
    Private _CheckedColor1 As Color

    '''<summary>
    '''Checked Farbe 2
    '''</summary>
    <Category("Team")>
    <Description("Checked Farbe 2")>
    <DefaultValue(GetType(Color), "192,255,192")>
    Public Overridable Property CheckedColor2() As Color
        Get
            Return _CheckedColor2
        End Get
        Set(ByVal Value As Color)
            _CheckedColor2 = Value
            Invalidate()
        End Set
    End Property
    Private _CheckedColor2 As Color

    '''<summary>
    '''Größe des inneren Kreises in %
    '''</summary>
    <Category("Team")>
    <Description("Größe des inneren Kreises in %")>
    <DefaultValue(30.0F)>
    Public Overridable Property InsideCircle() As Single
        Get
            Return _InsideCircle
        End Get
        Set(ByVal value As Single)
            ' The value is a percentage of the outer semi-axes, clamped to 0..100. At 0 there is
            ' no inner part: index 0 is then rejected by the focus, hover and pressed accessors,
            ' and OnPaint does not draw it.
            If value < 0.0F Then
                _InsideCircle = 0.0F
            ElseIf value > 100.0F Then
                _InsideCircle = 100.0F
            Else
                _InsideCircle = value
            End If
            ES_Valid = False
            Invalidate()
        End Set
    End Property
    Private _InsideCircle As Single

    '''<summary>
    '''Startwinkel in Deg (im Uhrzeigersinn)
    '''</summary>
    <Category("Team")>
    <Description("Startwinkel in Deg (im Uhrzeigersinn)")>
    <DefaultValue(-90.0F)>
    Public Overridable Property StartAngle() As Single
        Get
            Return _StartAngle
        End Get
        Set(ByVal Value As Single)
            ' The angle is wrapped by one turn only. For example, 270 is stored as -90 and -200 is
            ' stored as 160.
            If Value < -180 Then
                _StartAngle = Value + 360
            ElseIf Value > 180 Then
                _StartAngle = Value - 360
            Else
                _StartAngle = Value
            End If
            ES_Valid = False
            Me.Invalidate()
        End Set
    End Property
    Private _StartAngle As Single

    '''<summary>
    '''Anzahl der Sektoren
    '''</summary>
    <Category("Team")>
    <Description("Anzahl der Sektoren")>
    <DefaultValue(3)>
    Public Property SectorNumber() As Integer
        Get
            Return _SectorNumber
        End Get
        Set(ByVal Value As Integer)
            ' The count is clamped to 2..60, so for example 100 is stored as 60.
            If Value < 2 Then
                _SectorNumber = 2
            ElseIf Value > 60 Then
                _SectorNumber = 60
            Else
                _SectorNumber = Value
            End If
            Dim i As Integer, UB As Integer
            ' The array holds SectorNumber+1 entries because slot 0 is the inner ellipse. Each new
            ' entry starts Enabled with all other fields empty, so it inherits the control-wide
            ' settings.
            If Sector Is Nothing Then
                ReDim Sector(_SectorNumber)
                For i = 0 To _SectorNumber
                    Sector(i) = New SectorData With {.Enabled = True}
                Next
            Else
                UB = Sector.GetUpperBound(0)
                ' The array only ever grows. When the count is lowered, the surplus entries keep
                ' their settings and come back if the count is raised again.
                If UB < _SectorNumber Then
                    ReDim Preserve Sector(_SectorNumber)
                    For i = UB + 1 To _SectorNumber
                        Sector(i) = New SectorData With {.Enabled = True}
                    Next
                End If
            End If
            ES_Valid = False
            Invalidate()
        End Set
    End Property
    Private _SectorNumber As Integer

    ''' <summary>
    ''' This is the host's ToolTip component. OnPaint assigns it the text of the hovered sector, and
    ''' no tooltip is set while this is Nothing.
    ''' </summary>
    <Category("Team")> _
    <Description("Formular Tooltip-Objekt")> _
    Public Overridable Property ToolTip() As ToolTip
        Get
            Return _ToolTipObject
        End Get
        Set(ByVal Value As ToolTip)
            _ToolTipObject = Value
        End Set
    End Property
    Private _ToolTipObject As ToolTip

    ''' <summary>
    ''' Holds per-sector settings. Color.Empty or enmBlendMode.None / enmButtonMode.None means
    ''' "inherit the control-wide value", so a new entry, zeroed but Enabled, behaves like the
    ''' control defaults.
    ''' </summary>
    Private Structure SectorData
        ''' <summary>
        ''' This is an entry's own mode. None means the control-wide ButtonMode applies.
        ''' </summary>
        Public ButtonMode As enmButtonMode
        Public Color1 As Color
        Public Color2 As Color
        Public ToolTip As String
        Public BlendMode As ControlPaint.enmBlendMode
        Public BlendModeChecked As ControlPaint.enmBlendMode
        Public Image As Image
        Public ImageLocation As ImageLocation
        ''' <summary>
        ''' The checked flag is kept per part and is changed by SetSectorChecked or by the
        ''' SectorChecked setter. The base CheckBox Checked value is not used for it.
        ''' </summary>
        Public [Checked] As Boolean
        Public Enabled As Boolean
        ''' <summary>
        ''' This holds the cached ring-sector geometry written by EllipseConstruct. It is set only
        ''' for indices 1..SectorNumber, because the inner part uses InsideEllipse instead.
        ''' </summary>
        Public ES As EllipsenSektor
    End Structure
    ''' <summary>
    ''' Because SectorData is a Structure, fields are changed in place through Sector(i).Field.
    ''' Copying an element to a local variable would only change the copy.
    ''' </summary>
    Private Sector() As SectorData
    ''' <summary>
    ''' Each of these is -1 for "none", 0 for the inner ellipse and 1..SectorNumber for a ring
    ''' sector. The public accessors map 0 to -1 when there is no inner circle.
    ''' </summary>
    Private _SectorFocus As Integer, _SectorHover As Integer
    Private _SectorPressed As Integer

    ''' <summary>
    ''' InsideEllipse and the ES fields are valid only while ES_Valid is True. Geometry-changing
    ''' setters, Padding and OnResize reset it.
    ''' </summary>
    Private InsideEllipse As Ellipse2D
    Private ES_Valid As Boolean

    ''' <summary>
    ''' This pointer state is shared across the control: the mouse handlers write it, and
    ''' GetSectorState reads it together with the hover and pressed indices.
    ''' </summary>
    Dim enmState As ControlPaint.ControlState = ControlPaint.ControlState.Normal
    ''' <summary>
    ''' The flag is set by a left button press and cleared by OnClick or by leaving the client area
    ''' while Down. OnMouseMove uses it to notice a return into the area while the mouse is still
    ''' captured.
    ''' </summary>
    Dim bCanClick As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' SectorNumber is set through its property so that the Sector array gets created. The
        ' other defaults go straight into the fields, so each one avoids a separate repaint or
        ' geometry reset.
        SuspendLayout()
        AutoSize = False
        SectorNumber = 3
        _BorderWidth = 4
        _IlluminationAngle = 60
        _SectorMargin = 3
        _StartAngle = -90
        _InsideCircle = 30
        _Color1 = Color.Gray
        _Color2 = Color.White
        _MouseOverColor = Color.DarkGray
        _MouseOverBorderSize = 1
        _CheckedColor1 = Color.FromArgb(0, 192, 192)
        _CheckedColor2 = Color.FromArgb(192, 255, 192)
        _ButtonMode = enmButtonMode.Button
        _BlendMode = ControlPaint.enmBlendMode.Angle
        _BlendModeChecked = ControlPaint.enmBlendMode.Angle
        Appearance = Windows.Forms.Appearance.Button
        Me.Padding = New System.Windows.Forms.Padding(2)
        ResumeLayout(False)
    End Sub

    <Browsable(False)> _
    Private Function BorderPen() As ControlPen
        ' The border comes from the inherited FlatAppearance settings. A border size of 0 yields
        ' Nothing, which is passed on to the drawing routines.
        If FlatAppearance.BorderSize > 0 Then
            Return New ControlPen(FlatAppearance.BorderColor, _
                                  FlatAppearance.BorderSize, System.Drawing.Drawing2D.DashStyle.Solid)
        Else
            Return Nothing
        End If
    End Function

    <Browsable(False)> _
    Public Property SectorFocus() As Integer
        Get
            ' And binds tighter than OrElse, so the value reads as -1 when it is negative, or when
            ' it is 0 while no inner circle exists. A value beyond the last sector also reads as
            ' -1.
            If _SectorFocus < 0 OrElse _SectorFocus = 0 And _InsideCircle = 0.0F Then
                Return -1
            ElseIf _SectorFocus > _SectorNumber Then
                Return -1
            Else
                Return _SectorFocus
            End If
        End Get
        Set(ByVal Value As Integer)
            ' The setter applies the same rules as the getter. For example, with InsideCircle = 0
            ' a value of 0 is stored as -1, and with 5 sectors a value of 7 is stored as -1.
            If Value < 0 OrElse Value = 0 And _InsideCircle = 0.0F Then
                _SectorFocus = -1
            ElseIf Value > _SectorNumber Then
                _SectorFocus = -1
            Else
                _SectorFocus = Value
            End If
            Invalidate()
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property SectorPressed() As Integer
        Get
            ' The raw _SectorPressed may hold a stale or out-of-range index. GetSectorState goes
            ' through this accessor, so such a value simply matches no part.
            If _SectorPressed < 0 OrElse _SectorPressed = 0 And _InsideCircle = 0.0F Then
                Return -1
            ElseIf _SectorPressed > _SectorNumber Then
                Return -1
            Else
                Return _SectorPressed
            End If
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property SectorHover() As Integer
        Get
            ' This applies the same filtering as SectorPressed to the last hit-tested hover index.
            If _SectorHover < 0 OrElse _SectorHover = 0 And _InsideCircle = 0.0F Then
                Return -1
            ElseIf _SectorHover > _SectorNumber Then
                Return -1
            Else
                Return _SectorHover
            End If
        End Get
    End Property

    <Browsable(False)> _
    Public Shadows Property FlatStyle() As System.Windows.Forms.FlatStyle
        Get
            ' The getter returns Flat whatever is assigned, because the setter discards the value.
            Return Windows.Forms.FlatStyle.Flat
        End Get
        Set(ByVal value As System.Windows.Forms.FlatStyle)

        End Set
    End Property

    <Browsable(False)> _
    Public Overrides Property AutoSize() As Boolean
        Get
            ' The getter reports False whatever is assigned, so layout never auto-sizes the
            ' control.
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Shadows Property Padding() As System.Windows.Forms.Padding
        Get
            Return MyBase.Padding
        End Get
        Set(ByVal value As System.Windows.Forms.Padding)
            ' Padding shrinks ButtonRectangle, so the cached sector geometry has to be rebuilt.
            MyBase.Padding = value
            ES_Valid = False
            Invalidate()
        End Set
    End Property

    <Browsable(False)> _
    Public Shadows Property Appearance() As System.Windows.Forms.Appearance
        Get
            ' The getter reports Button whatever is assigned.
            Return Windows.Forms.Appearance.Button
        End Get
        Set(ByVal value As System.Windows.Forms.Appearance)

        End Set
    End Property

    Private ReadOnly Property ButtonRectangle() As Rectangle
        Get
            Dim ClientR As Rectangle = ClientRectangle
            With Padding
                ' For example, a 100x80 client with a Padding of 2 on each side gives (2,2,95,75).
                ' The -1 keeps the right and bottom edges inside the client area.
                Dim R As New Rectangle(.Left, .Top, _
                                       ClientR.Width - .Left - .Right - 1, _
                                       ClientR.Height - .Top - .Bottom - 1)
                Return R
            End With
        End Get
    End Property

    ''' <summary>
    ''' This sets both colours through the single-colour setters, which ignore an index outside
    ''' 0..SectorNumber.
    ''' </summary>
    Public Sub SetSectorColor(ByVal Nr As Integer, ByVal SectorColor1 As Color, ByVal SectorColor2 As Color)
        SetSectorColor1(Nr, SectorColor1)
        SetSectorColor2(Nr, SectorColor2)
    End Sub

    Public Sub SetSectorColor1(ByVal Nr As Integer, ByVal SectorColor1 As Color)
        ' Assigning Color.Empty restores inheritance from Color1. No repaint is triggered here, so
        ' the change shows on the next paint.
        If Nr >= 0 And Nr <= _SectorNumber Then Sector(Nr).Color1 = SectorColor1
    End Sub

    Public Function GetSectorColor1(ByVal Nr As Integer) As Color
        If Nr >= 0 And Nr <= _SectorNumber Then
            ' An out-of-range index does not throw. It yields the control-wide colour, just like
            ' an entry that has no colour of its own.
            If Sector(Nr).Color1.IsEmpty Then Return _Color1 Else Return Sector(Nr).Color1
        Else
            Return _Color1
        End If
    End Function

    Public Sub SetSectorColor2(ByVal Nr As Integer, ByVal SectorColor2 As Color)
        If Nr >= 0 And Nr <= _SectorNumber Then Sector(Nr).Color2 = SectorColor2
    End Sub

    Public Function GetSectorColor2(ByVal Nr As Integer) As Color
        If Nr >= 0 And Nr <= _SectorNumber Then
            If Sector(Nr).Color2.IsEmpty Then Return _Color2 Else Return Sector(Nr).Color2
        Else
            Return _Color2
        End If
    End Function

    Public Sub SetButtonMode(ByVal Nr As Integer, ByVal SectorMode As enmButtonMode)
        ' Assigning None makes the sector follow the control-wide ButtonMode again.
        If Nr >= 0 And Nr <= _SectorNumber Then Sector(Nr).ButtonMode = SectorMode
    End Sub

    Public Function GetButtonMode(ByVal Nr As Integer) As enmButtonMode
        If Nr >= 0 And Nr <= _SectorNumber Then
            ' SetSectorChecked and OnPaint both go through this lookup, so an entry's own mode
            ' always overrides the control-wide mode.
            If Sector(Nr).ButtonMode = enmButtonMode.None Then Return _ButtonMode Else Return Sector(Nr).ButtonMode
        Else
            Return _ButtonMode
        End If
    End Function

    Public Sub SetSectorBlendMode(ByVal Nr As Integer, ByVal SectorBlendMode As ControlPaint.enmBlendMode)
        ' Assigning None makes the sector inherit the control-wide BlendMode.
        If Nr >= 0 And Nr <= _SectorNumber Then Sector(Nr).BlendMode = SectorBlendMode
    End Sub

    Public Function GetSectorBlendMode(ByVal Nr As Integer) As ControlPaint.enmBlendMode
        If Nr >= 0 And Nr <= _SectorNumber Then
            If Sector(Nr).BlendMode = ControlPaint.enmBlendMode.None Then Return _BlendMode Else Return Sector(Nr).BlendMode
        Else
            Return _BlendMode
        End If
    End Function

    Public Sub SetSectorBlendModeChecked(ByVal Nr As Integer, ByVal SectorBlendModeChecked As ControlPaint.enmBlendMode)
        ' Assigning None makes the sector inherit BlendModeChecked.
        If Nr >= 0 And Nr <= _SectorNumber Then Sector(Nr).BlendModeChecked = SectorBlendModeChecked
    End Sub

    Public Function GetSectorBlendModeChecked(ByVal Nr As Integer) As ControlPaint.enmBlendMode
        If Nr >= 0 And Nr <= _SectorNumber Then
            If Sector(Nr).BlendModeChecked = ControlPaint.enmBlendMode.None Then Return _BlendModeChecked Else Return Sector(Nr).BlendModeChecked
        Else
            Return _BlendModeChecked
        End If
    End Function

    Public Sub SetSectorToolTip(ByVal Nr As Integer, ByVal SectorToolTip As String)
        ' OnPaint hands this text to the ToolTip component while the sector is hovered, and
        ' sectors with no text are skipped.
        If Nr >= 0 And Nr <= _SectorNumber Then Sector(Nr).ToolTip = SectorToolTip
    End Sub

    Public Sub SetSectorImage(ByVal Nr As Integer, ByVal SectorImage As Image, ByVal ImageSizeState As ImageLocation.enmImageSizeState, _
                              Optional ByVal ShiftHorizontal As Single = 0.0F, Optional ByVal ShiftVertikal As Single = 0.0F, Optional ByVal DeltaWidth As Single = 0.0F, Optional ByVal DeltaHeight As Single = 0.0F)
        ' Passing Color.Transparent tells the full overload not to key out any colour.
        SetSectorImage(Nr, SectorImage, ImageSizeState, Color.Transparent, ShiftHorizontal, ShiftVertikal, DeltaWidth, DeltaHeight)
    End Sub

    ''' <summary>
    ''' Wie oben; TransparentColor (außer Color.Transparent) wird im Bitmap transparent gemacht.
    ''' </summary>
    Public Sub SetSectorImage(ByVal Nr As Integer, ByVal SectorImage As Image, ByVal ImageSizeState As ImageLocation.enmImageSizeState, ByVal TransparentColor As Color, _
                              ByVal ShiftHorizontal As Single, ByVal ShiftVertikal As Single, ByVal DeltaWidth As Single, ByVal DeltaHeight As Single)
        ' For an out-of-range index, nothing is stored and the given Bitmap is left unmodified.
        If Nr >= 0 And Nr <= _SectorNumber Then
            ' MakeTransparent alters the caller's Bitmap itself, so the same object shared
            ' elsewhere also loses that colour.
            If TransparentColor <> Color.Transparent AndAlso TypeOf SectorImage Is Bitmap Then CType(SectorImage, Bitmap).MakeTransparent(TransparentColor)
            Sector(Nr).Image = SectorImage
            Sector(Nr).ImageLocation = New ImageLocation(ImageSizeState, ShiftHorizontal, ShiftVertikal, DeltaWidth, DeltaHeight)
            Invalidate()
        End If
    End Sub


    ''' <summary>
    ''' As the default property, the control can be indexed directly, for example ctl(2) = True. The
    ''' setter bypasses ButtonMode, so in Ratio mode it does not uncheck the other parts.
    ''' </summary>
    <Browsable(False)> _
    Default Public Property SectorChecked(ByVal Nr As Integer) As Boolean
        Get
            If Nr < 0 Then Return False
            If Nr > _SectorNumber Then Return False
            Return Sector(Nr).Checked
        End Get
        Set(ByVal value As Boolean)
            If Nr >= 0 AndAlso Nr <= _SectorNumber Then
                Sector(Nr).Checked = value
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' A disabled part is drawn with the Disabled state and gets no hover, pressed or focus
    ''' highlight in GetSectorState.
    ''' </summary>
    Public Property SectorEnabled(ByVal Nr As Integer) As Boolean
        Get
            If Nr < 0 Then Return False
            If Nr > _SectorNumber Then Return False
            Return Sector(Nr).Enabled
        End Get
        Set(ByVal value As Boolean)
            If Nr >= 0 AndAlso Nr <= _SectorNumber Then
                Sector(Nr).Enabled = value
                Me.Invalidate()
            End If
        End Set
    End Property


    ''' <summary>
    ''' OnCheckedChanged reads Nr from these arguments to name the sector directly instead of
    ''' hit-testing the current mouse position.
    ''' </summary>
    Private Class MultipleCirleEventArg
        Inherits EventArgs

        Private _Nr As Integer

        Public Sub New(ByVal Nr As Integer)
            _Nr = Nr
        End Sub

        Public Property Nr() As Integer
            Get
                Return _Nr
            End Get
            Set(ByVal value As Integer)
                _Nr = value
            End Set
        End Property
    End Class

    Private Function EventInfo(ByVal SectorIndex As Integer, pf As PointF) As String
        ' The text is the first digit of the numeric pointer state, then the sector index, then
        ' the point coordinates, for example "1 (2) 40;55".
        Return Mid(CStr(CInt(enmState)), 1, 1) & " (" & SectorIndex & ") " & pf.X & ";" & pf.Y
    End Function

    Private Function EventInfo() As String
        Return Mid(CStr(CInt(enmState)), 1, 1)
    End Function

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' Focus starts on the inner circle when one exists, and otherwise on the first ring
        ' sector.
        If _InsideCircle > 0.0F Then
            _SectorFocus = 0
        Else
            _SectorFocus = 1
        End If
        Invalidate()
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        _SectorFocus = -1
        Invalidate()
        MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyData = Keys.PageUp Then

            ' PageUp moves focus toward lower indices and stops at 1, or at 0 when an inner circle
            ' exists. When focus is -1, neither condition holds and the key is left unhandled.
            If _SectorFocus > 1 Or (_SectorFocus > 0 And _InsideCircle > 0.0F) Then
                _SectorFocus -= 1
                Invalidate()
                e.Handled = True
            End If

        ElseIf e.KeyData = Keys.PageDown Then

            ' PageDown moves focus toward higher indices up to SectorNumber. From -1 it lands on
            ' 0, which the SectorFocus accessor hides when there is no inner circle.
            If _SectorFocus < _SectorNumber Then
                _SectorFocus += 1
                Invalidate()
                e.Handled = True
            End If

        ElseIf e.KeyData = Keys.Home Then

            If _InsideCircle > 0.0F Then
                _SectorFocus = 0
            Else
                _SectorFocus = 1
            End If
            Invalidate()
            e.Handled = True

        ElseIf e.KeyData = Keys.End Then

            _SectorFocus = _SectorNumber
            Invalidate()
            e.Handled = True

        End If
        ' The base handler runs after the key has been handled, so it sees e.Handled already set
        ' for the four navigation keys.
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnCheckedChanged(ByVal ea As EventArgs)
        Dim SectorNr As Integer
        ' Without an explicit sector number, the sector is found by hit-testing the mouse position
        ' at the moment the base CheckBox toggles.
        If TypeOf ea Is MultipleCirleEventArg Then
            SectorNr = CType(ea, MultipleCirleEventArg).Nr
        Else
            Dim pf As PointF = PointToClient(Control.MousePosition)
            SectorNr = GetMousePosSectorNumber(pf)
        End If
        ' A toggle outside every part (-1) leaves the sector state untouched, but the base event
        ' is still raised.
        If SectorNr >= 0 Then
            _SectorPressed = SectorNr
            SetSectorChecked(SectorNr)
        End If
        MyBase.OnCheckedChanged(ea)
    End Sub

    Private Sub SetSectorChecked(ByVal SectorNr As Integer)
        ' In Button mode, a request for the sector that already has focus returns here.
        If SectorNr = _SectorFocus AndAlso GetButtonMode(SectorNr) = enmButtonMode.Button Then Exit Sub

        ' Every handled request moves focus to the chosen part, so in plain Button mode the only
        ' effect is a focus change.
        _SectorFocus = SectorNr
        Dim i As Integer

        Select Case GetButtonMode(SectorNr)
            Case enmButtonMode.Checked
                ' Checked mode flips only this part. For example, if sector 2 is checked, clicking
                ' it unchecks it and leaves the others as they are.
                Sector(SectorNr).Checked = Not SectorChecked(SectorNr)

            Case enmButtonMode.Ratio
                ' Ratio mode clears every entry, including the inner circle at index 0, and then
                ' checks the chosen one. The result is exactly one checked part out of
                ' 0..SectorNumber.
                For i = 0 To _SectorNumber
                    Sector(i).Checked = False
                Next i
                Sector(SectorNr).Checked = True
        End Select

        Invalidate()

    End Sub

    Protected Overrides Sub OnResize(ByVal ea As System.EventArgs)
        ' The geometry depends on ClientRectangle, so it is rebuilt lazily on the next paint or
        ' hit test.
        ES_Valid = False
        MyBase.OnResize(ea)
    End Sub

    Protected Overrides Sub OnClick(ByVal ea As EventArgs)
        ' A completed click ends the press. Re-hit-testing then puts the state back to Hover over
        ' a part, or Normal elsewhere.
        Capture = False
        bCanClick = False
        Dim pf As PointF = PointToClient(Control.MousePosition)
        If HoverStateChanged(pf) Then
            Invalidate()
        End If
        MyBase.OnClick(ea)
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal ea As EventArgs)
        MyBase.OnMouseEnter(ea)
        ' The state becomes Hover on entry, before any sector is known. OnMouseMove then fills in
        ' _SectorHover.
        enmState = ControlPaint.ControlState.Hover
        Invalidate()
    End Sub


    Private Function DownStateChanged(ByVal pf As PointF) As Boolean
        Dim ButtonState As ControlPaint.ControlState
        ' A press outside all parts gives -1, so the state becomes Normal rather than Down.
        Dim SectorNr As Integer = GetMousePosSectorNumber(pf)
        If SectorNr >= 0 Then
            ButtonState = ControlPaint.ControlState.Down
        Else
            ButtonState = ControlPaint.ControlState.Normal
        End If
        ' The method returns True only when the pressed part or the state actually changed, so
        ' callers repaint only when needed.
        If SectorNr <> _SectorPressed OrElse ButtonState <> enmState Then
            _SectorPressed = SectorNr
            enmState = ButtonState
            Return True
        Else
            Return False
        End If
    End Function

    Private Function HoverStateChanged(ByVal pf As PointF) As Boolean
        Dim ButtonState As ControlPaint.ControlState
        Dim SectorNr As Integer = GetMousePosSectorNumber(pf)
        If SectorNr >= 0 Then
            ButtonState = ControlPaint.ControlState.Hover
        Else
            ButtonState = ControlPaint.ControlState.Normal
        End If
        ' This mirrors DownStateChanged, but it tracks hover and yields Hover or Normal.
        If SectorNr <> _SectorHover OrElse ButtonState <> enmState Then
            _SectorHover = SectorNr
            enmState = ButtonState
            Return True
        Else
            Return False
        End If
    End Function

    Protected Overrides Sub OnMouseDown(ByVal mea As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(mea)
        Dim pf As PointF
        ' Only the left button starts a press. Other buttons still reach the base handler, but
        ' they do not change the pressed state.
        If mea.Button = Windows.Forms.MouseButtons.Left Then
            bCanClick = True
            pf = PointToClient(Control.MousePosition)
            If DownStateChanged(pf) Then
                Invalidate()
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal mea As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(mea)
        If Me.ClientRectangle.Contains(mea.X, mea.Y) Then
            If enmState = ControlPaint.ControlState.Hover Then
                Dim pf As PointF = PointToClient(Control.MousePosition), SectorNr As Integer
                ' This branch fires when the pointer returns inside the control while still
                ' captured after bCanClick was cleared. It restores the pressed state on whichever
                ' part is now under the pointer.
                If Capture AndAlso Not bCanClick Then
                    bCanClick = True
                    _SectorPressed = GetMousePosSectorNumber(pf)
                    If _SectorPressed >= 0 Then
                        enmState = ControlPaint.ControlState.Down
                    Else
                        enmState = ControlPaint.ControlState.Normal
                    End If
                    Invalidate()
                Else
                    ' Plain movement repaints only when the part under the pointer changes, for
                    ' example when moving from sector 1 to sector 2.
                    SectorNr = GetMousePosSectorNumber(pf)
                    If _SectorHover <> SectorNr Then
                        _SectorHover = SectorNr
                        Invalidate()
                    End If
                End If
            End If
        Else
            ' Dragging a pressed button outside the control cancels the pending press. bCanClick
            ' is cleared so a later return can re-arm it.
            If enmState = ControlPaint.ControlState.Down Then
                bCanClick = False
                Dim pf As PointF = PointToClient(Control.MousePosition)
                If HoverStateChanged(pf) Then
                    Invalidate()
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal ea As EventArgs)
        MyBase.OnMouseLeave(ea)
        ' The hover index is kept, but with the state Normal it no longer matches in
        ' GetSectorState.
        enmState = ControlPaint.ControlState.Normal
        Invalidate()
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal ea As EventArgs)
        MyBase.OnEnabledChanged(ea)
        ' This drops any hover or pressed highlight when the control is enabled or disabled.
        enmState = ControlPaint.ControlState.Normal
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal pea As PaintEventArgs)
        ' The guard skips painting until a sector count has been set.
        If _SectorNumber <= 0 Then Exit Sub

        Dim i As Integer
        ' For example, a 100x25 control sets bSmall, which both drawing routines receive.
        Dim bSmall As Boolean = Math.Min(Width, Height) < 30

        ' Geometry is rebuilt before any drawing call reads Sector(i).ES or InsideEllipse.
        EllipseConstruct()

        OnPaintBackground(pea)

        For i = 1 To _SectorNumber
            ' Checked parts use the control-wide CheckedColor1/2 and their checked blend mode.
            ' Unchecked parts use their own colours and blend mode, with fallbacks.
            If (GetSectorState(i) And ControlPaint.enmButtonState.Checked) > 0 Then
                ControlPaint.DrawSmouthEllipsenSektorButton(pea.Graphics, _
                                                            Sector(i).ES, _
                                                            _BorderWidth, _
                                                            GetSectorBlendModeChecked(i), _
                                                            _IlluminationAngle, _
                                                            CheckedColor1, _
                                                            CheckedColor2, _
                                                            Sector(i).Image, _
                                                            Sector(i).ImageLocation, _
                                                            GetSectorState(i), _
                                                            BorderPen(), _
                                                            FocusPen(), _
                                                            MouseOverPen(), _
                                                            bSmall)
            Else
                ControlPaint.DrawSmouthEllipsenSektorButton(pea.Graphics, _
                                                            Sector(i).ES, _
                                                            _BorderWidth, _
                                                            GetSectorBlendMode(i), _
                                                            _IlluminationAngle, _
                                                            GetSectorColor1(i), _
                                                            GetSectorColor2(i), _
                                                            Sector(i).Image, _
                                                            Sector(i).ImageLocation, _
                                                            GetSectorState(i), _
                                                            BorderPen(), _
                                                            FocusPen(), _
                                                            MouseOverPen(), _
                                                            bSmall)
            End If
        Next

        ' The inner ellipse is drawn after the ring, so it sits on top of it.
        If _InsideCircle > 0.0F Then
            If (GetSectorState(0) And ControlPaint.enmButtonState.Checked) > 0 Then
                ControlPaint.DrawSmouthEllipseButton(pea.Graphics, _
                                                     InsideEllipse, _
                                                     BorderWidth, _
                                                     GetSectorBlendModeChecked(0), _
                                                     _IlluminationAngle, _
                                                     CheckedColor1, _
                                                     CheckedColor2, _
                                                     Sector(0).Image, _
                                                     Sector(0).ImageLocation, _
                                                     GetSectorState(0), _
                                                     BorderPen(), _
                                                     FocusPen(), _
                                                     MouseOverPen(), _
                                                     bSmall)
            Else
                ControlPaint.DrawSmouthEllipseButton(pea.Graphics, _
                                                     InsideEllipse, _
                                                     BorderWidth, _
                                                     GetSectorBlendMode(0), _
                                                     _IlluminationAngle, _
                                                     GetSectorColor1(0), _
                                                     GetSectorColor2(0), _
                                                     Sector(0).Image, _
                                                     Sector(0).ImageLocation, _
                                                     GetSectorState(0), _
                                                     BorderPen(), _
                                                     FocusPen(), _
                                                     MouseOverPen(), _
                                                     bSmall)
            End If
        End If

        ' The inherited CheckBox Image is stretched over the whole client area. White is keyed out
        ' on the image object itself on each paint.
        If Not IsNothing(Image) Then
            If TypeOf Image Is Bitmap Then CType(Image, Bitmap).MakeTransparent(Color.White)
            pea.Graphics.DrawImage(Image, ClientRectangle)
        End If

        ' The tooltip is only updated for a hovered part that has text and while a ToolTip
        ' component is assigned.
        If _SectorHover >= 0 AndAlso _SectorHover <= _SectorNumber _
                                 AndAlso Not IsNothing(_ToolTipObject) _
                                 AndAlso Sector(_SectorHover).ToolTip <> "" Then _ToolTipObject.SetToolTip(Me, Sector(_SectorHover).ToolTip)

    End Sub

    Private Function GetSectorState(ByVal Nr As Integer) As ControlPaint.enmButtonState
        Dim ButtonState As ControlPaint.enmButtonState
        ' Disabled takes the place of hover, pressed and focus, but a checked part still gets the
        ' Checked flag below.
        If SectorEnabled(Nr) = False Then
            ButtonState = ControlPaint.enmButtonState.Disabled
        Else
            ButtonState = 0
            ' Hover has priority over Down, and Down over Focus, so a part carries at most one of
            ' them. For example, with enmState = Hover over sector 2, and sector 2 checked, the
            ' result is Hover Or Checked.
            If enmState = ControlPaint.ControlState.Hover And SectorHover = Nr Then
                ButtonState = ButtonState Or ControlPaint.enmButtonState.Hover
            ElseIf enmState = ControlPaint.ControlState.Down And SectorPressed = Nr Then
                ButtonState = ButtonState Or ControlPaint.enmButtonState.Down
            ElseIf Focused AndAlso SectorFocus = Nr Then
                ButtonState = ButtonState Or ControlPaint.enmButtonState.Focus
            End If
        End If
        If SectorChecked(Nr) Then ButtonState = ButtonState Or ControlPaint.enmButtonState.Checked

        Return ButtonState
    End Function

    ''' <summary>
    ''' Baut Innenkreis und Sektoren aus ButtonRectangle neu auf, wenn ES_Valid nicht gesetzt ist.
    ''' Die Sektoren haben SectorMargin Abstand zum Innenkreis und zueinander.
    ''' </summary>
    Private Sub EllipseConstruct()
        If ES_Valid Then Exit Sub
        Dim rc As Rectangle = ButtonRectangle
        ' This is the centre of ButtonRectangle, and a and b are its half-width and half-height.
        Dim Mitte As New Vektor2D(rc.X + rc.Width / 2, rc.Y + rc.Height / 2)
        Dim a As Double = rc.Width / 2, b As Double = rc.Height / 2
        ' For example, with 3 sectors and StartAngle -90, the sectors start at -90, 30 and 150,
        ' and each spans 120 degrees.
        Dim Bogen As Double = 360 / _SectorNumber
        Dim i As Integer
        ' The inner ellipse scales both semi-axes by the percentage. For example, a = 47.5 at 30%
        ' gives 14.25.
        InsideEllipse = New Ellipse2D(Mitte, a * _InsideCircle / 100, b * _InsideCircle / 100)
        For i = 1 To _SectorNumber
            ' Each raw sector is passed through EllipsenSektorStauchen with SectorMargin and half
            ' of it to create the gaps. Only indices 1..SectorNumber are written.
            Sector(i).ES = EllipsenSektorStauchen(New EllipsenSektor(Mitte, _StartAngle + (i - 1) * Bogen, Bogen, a, b, _InsideCircle), _
                                                  0, _SectorMargin, _SectorMargin / 2)
        Next
        ES_Valid = True
    End Sub

    Private Function GetMousePosSectorNumber(ByVal pf As PointF) As Integer
        Dim i As Integer
        ' Hit testing rebuilds stale geometry first, so it stays correct when a resize comes
        ' before the next paint.
        EllipseConstruct()
        ' Ring sectors are tested before the inner ellipse, and the first match wins. A point
        ' outside every part yields -1.
        For i = 1 To _SectorNumber
            If ControlPaint.InEllipsenSektor(pf, Sector(i).ES) Then Return i
        Next
        If InEllipse(pf, InsideEllipse) Then Return 0
        Return -1
    End Function

    Private Function FocusPen() As ControlPen
        Dim cpen As ControlPen
        ' The dot colour contrasts with the control-wide colours. For example, Gray (about 0.5)
        ' plus White (1.0) exceeds 1 and gives black.
        If Color2.GetBrightness + Color1.GetBrightness > 1 Then
            cpen = New ControlPen(Color.Black, 1, System.Drawing.Drawing2D.DashStyle.Dot)
        Else
            cpen = New ControlPen(Color.White, 1, System.Drawing.Drawing2D.DashStyle.Dot)
        End If
        Return cpen
    End Function

    Private Function MouseOverPen() As ControlPen
        If _MouseOverBorderSize > 0 Then
            Return New ControlPen(_MouseOverColor, _MouseOverBorderSize, System.Drawing.Drawing2D.DashStyle.Solid)
        Else
            Return Nothing
        End If
    End Function

End Class
'*** EOF ***
