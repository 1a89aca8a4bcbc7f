' Draws a Windows Forms chart of named curves and points on the panel, with each axis drawn either
' linearly or on a base-10 logarithmic scale. Callers register data by name through AddKurve and
' AddPunkt. They adjust it with the Change, Format, Show and Delete methods, fix or derive the
' visible range with SetXRange/SetYRange or AutoSetXRange/AutoSetYRange, and then call Redraw. All
' rendering happens in OnPaint through Zeichnen. Zeichnen snaps the range to tick multiples or
' powers of ten, adds a 10% margin, sets pixels-per-unit factors with ScalePicture and a
' translation, and then draws axes, ticks, labels and title through wrappers that map world
' coordinates (y pointing up) to pixels. The scale factors are shared state: every text
' measurement in world units uses whatever ScalePicture set last, so the automatic tick-spacing
' loops call ScalePicture again after each attempt.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms


''' <summary>
''' Diagramme
''' </summary>
Partial Public Class ucDiagrammNet_DK
    Inherits Panel_DK
    ''' <summary>
    ''' Raised from OnClick before the base handler runs, with the control itself as sender.
    ''' </summary>
    Public Event ClickControl(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised from OnMouseMove with the original mouse arguments, so the coordinates are pixels,
    ''' not the chart's world units.
    ''' </summary>
    Public Event MouseMoveControl(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    ''' <summary>
    ''' Feldvariable für eine Kurve
    ''' </summary>
    Private Structure typKurve
        ''' <summary>
        ''' X and Y values of one curve are kept in parallel arrays indexed alike; ChangeKurve fills
        ''' them pairwise.
        ''' </summary>
        Dim adblX() As Double       'X-Wert
        Dim adblY() As Double       'Y-Wert
        Dim strName As String       'Name der Kurve
        ''' <summary>
        ''' AddKurve starts every curve with the stock cyan pen; FormatKurve replaces it with the
        ''' caller's pen.
        ''' </summary>
        Dim penDraw As Pen          'Stift zum Zeichnen
        ''' <summary>
        ''' Curves with this flag cleared are skipped by AutoSetXRange and AutoSetYRange; ShowKurve
        ''' toggles it.
        ''' </summary>
        Dim blnVisible As Boolean   'Sichbarkeit der Kurve
    End Structure

    ''' <summary>
    ''' Feldvariable für einen Punkt
    ''' </summary>
    Private Structure typPunkt
        Dim dblX As Double          'X-Wert in Weltkoordinaten
        Dim dblY As Double          'Y-Wert in Weltkoordinaten
        Dim dblD As Double          'Durchmesser in Milimeter
        Dim strName As String       'Name des Punktes
        Dim penDraw As Pen          'Stift zum Zeichnen
        ''' <summary>
        ''' Set to True by AddPunkt and changed only through ShowPunkt.
        ''' </summary>
        Dim blnVisible As Boolean   'Sichbarkeit des Punktes
        Dim strText As String       'Text des Punktes
    End Structure

    'Die Kurven
    Private audtK() As typKurve
    'Die Punkte
    Private audtP() As typPunkt

    'Beschränkung des Zeichenbereichs
    Private dblXmin As Double = 0.01   'kleinster darzustellender X-Wert
    ''' <summary>
    ''' Current visible data range. The starting values are positive, so a logarithmic axis can use
    ''' them before any range is set. SetXRange/SetYRange and AutoSetXRange/AutoSetYRange overwrite
    ''' them, and Zeichnen derives the drawn limits from them on every paint.
    ''' </summary>
    Private dblXmax As Double = 1000     'größter darzustellender X-Wert
    Private dblYMin As Double = 0.01    'kleinster darzustellender Y-Wert
    Private dblYMax As Double = 1000    'größter darzustellender Y-Wert

    'Skalierung
    Private dblXLarge As Double = 100   'Grobe X-Skalierung
    ''' <summary>
    ''' Large and fine tick spacing in data units. AutoSetXScale and AutoSetYScale recompute them
    ''' during every paint while automatic scaling is on. SetXScale and SetYScale store them and
    ''' switch automatic scaling off.
    ''' </summary>
    Private dblXSmall As Double = 10    'Feine X-Skalierung
    Private dblYLarge As Double = 100   'Grobe Y-Skalierung
    Private dblYSmall As Double = 10    'Feine Y-Skalierung

    'Anzahl
    Private intKAnzahl As Integer = 0   'Anzahl der momentanen Kurven
    ''' <summary>
    ''' Number of valid entries in audtK and audtP. The search, range and delete routines only read
    ''' indexes below these counts. After Reset, audtK still holds one empty slot while its count is
    ''' 0.
    ''' </summary>
    Private intPAnzahl As Integer = 0   'Anzahl der momentanen Punkte

    ''' <summary>
    ''' When set, GetShowValueX and GetShowValueY print absolute values, so a tick at -20 is
    ''' labelled 20; tick positions are unaffected.
    ''' </summary>
    Private blnShowNotNegativeXScall As Boolean = False   'Zeigt nur positive X-Werte in den Skalierungen an
    Private blnShowNotNegativeYScall As Boolean = False   'Zeigt nur positive Y-Werte in den Skalierungen an
    Private bsBorderStyle As BorderStyle = BorderStyle.None

    ''' <summary>
    ''' Tolerance for checking that one spacing is a whole multiple of another and for ending the
    ''' tick loops, so a last tick that misses a limit only by rounding error is still drawn.
    ''' </summary>
    Private Const cdblAbweichung As Double = 1.0E-06 ' kleine Zahl für Skalierungen
    ''' <summary>
    ''' Replaces a non-positive minimum on a logarithmic axis, and is also the window within which
    ''' Log10 snaps a result to the nearest whole number.
    ''' </summary>
    Private Const cdblFastNull As Double = 1.0E-10 ' Werte größer sind > 0

    ''' <summary>
    ''' Per-axis choice between linear and logarithmic drawing. Zeichnen picks one of four layouts
    ''' from this pair of flags, and LinToLog uses them to map values into world coordinates.
    ''' </summary>
    Private blnScalXLogarithm As Boolean = False
    Private blnScalYLogarithm As Boolean = False
    Private blnAxisVisible As Boolean = True
    Private blnValuesScale As Boolean = False
    Private colAxisColor As Color = Color.Black

    ''' <summary>
    ''' Colour of fine grid lines on logarithmic axes. The initializer only copies the axis colour;
    ''' the real value is derived by the AxisColor setter, which OnHandleCreated also runs.
    ''' </summary>
    Private colHeller As Color = colAxisColor
    Private blnRangeXShow As Boolean = False
    Private blnRangeYShow As Boolean = False
    Private blnScaleXLargeShow As Boolean = True
    Private blnScaleYLargeShow As Boolean = True
    Private blnScaleXSmallShow As Boolean = True
    Private blnScaleYSmallShow As Boolean = True
    Private blnScaleXValuesShow As Boolean = True
    Private blnScaleYValuesShow As Boolean = True
    ''' <summary>
    ''' When False, AutoSetXScale and AutoSetYScale return True at once and leave the stored spacing
    ''' untouched.
    ''' </summary>
    Private blnAutoScaleX As Boolean = True
    Private blnAutoScaleY As Boolean = True
    Private strXValuesLabel As String = ""
    Private strYValuesLabel As String = ""
    Private strBeschriftung As String = ""
    Private sngKurvenSpannung As Single = 0


    'Skalierungsfaktoren
    Private dblScaleFactorX As Double = 1   'für die Skalierung
    ''' <summary>
    ''' Pixels per world unit on each axis, written only by ScalePicture. GetDrawX/GetDrawY multiply
    ''' by them, and GetScaleX/GetScaleY and TextSizeScale divide by them. A measurement made before
    ''' the current paint's ScalePicture therefore uses the previous factors, which are 1 before the
    ''' first paint.
    ''' </summary>
    Private dblScaleFactorY As Double = 1   'für die Skalierung

    '******************************************************************************
    Public Sub New()
        ' Starts with an empty curve list. audtP stays unallocated until the first AddPunkt; the
        ' point routines only index it below intPAnzahl, which is 0 until then.
        Reset()
    End Sub

    '******************************************************************************
    'Rückgabewerte
    ''' <summary>
    ''' X kleinsten Value
    ''' </summary>
    Public ReadOnly Property GetXRangeMin() As Double
        Get
            ' Returns the stored minimum. On a logarithmic axis, a paint may already have replaced
            ' a non-positive minimum with an automatic range or with cdblFastNull.
            Return dblXmin
        End Get
    End Property

    ''' <summary>
    ''' X gröfsten Value
    ''' </summary>
    Public ReadOnly Property GetXRangeMax() As Double
        Get
            Return dblXmax
        End Get
    End Property

    ''' <summary>
    ''' Y kleinsten Value
    ''' </summary>
    Public ReadOnly Property GetYRangeMin() As Double
        Get
            Return dblYMin
        End Get
    End Property

    ''' <summary>
    ''' Y größten Value
    ''' </summary>
    Public ReadOnly Property GetYRangeMax() As Double
        Get
            Return dblYMax
        End Get
    End Property

    ''' <summary>
    ''' grobe X-Skalierung
    ''' </summary>
    Public ReadOnly Property GetXScaleLarge() As Double
        Get
            ' While AutoScaleX is on, this reflects the spacing chosen by the last paint, not
            ' necessarily the value last passed to SetXScale.
            Return dblXLarge
        End Get
    End Property

    ''' <summary>
    ''' feine X-Skalierung
    ''' </summary>
    Public ReadOnly Property GetXScaleSmall() As Double
        Get
            Return dblXSmall
        End Get
    End Property

    ''' <summary>
    ''' grobe Y-Skalierung
    ''' </summary>
    Public ReadOnly Property GetYScaleLarge() As Double
        Get
            Return dblYLarge
        End Get
    End Property

    ''' <summary>
    ''' feine Y-Skalierung
    ''' </summary>
    Public ReadOnly Property GetYScaleSmall() As Double
        Get
            Return dblYSmall
        End Get
    End Property

    ''' <summary>
    ''' Zeigt nur positive X-Werte in den Skalierungen an
    ''' </summary>
    Public Property ShowNotNegativeXScall() As Boolean
        Get
            Return blnShowNotNegativeXScall
        End Get
        Set(ByVal Value As Boolean)
            blnShowNotNegativeXScall = Value
        End Set
    End Property

    ''' <summary>
    ''' Zeigt nur positive Y-Werte in den Skalierungen an
    ''' </summary>
    Public Property ShowNotNegativeYScall() As Boolean
        Get
            Return blnShowNotNegativeYScall
        End Get
        Set(ByVal Value As Boolean)
            blnShowNotNegativeYScall = Value
        End Set
    End Property

    <Category("Team"), Description("Wendet logaritmische Skallierung für die X-Achse an")> _
    Public Property ScalXLogarithm() As Boolean
        Get
            ' Switching to logarithmic does not check the stored range. If dblXmin is 0 or less,
            ' the next paint calls AutoSetXRange and draws nothing when all visible X values are
            ' non-positive.
            Return blnScalXLogarithm
        End Get
        Set(ByVal Value As Boolean)
            blnScalXLogarithm = Value
        End Set
    End Property

    <Category("Team"), Description("Wendet logaritmische Skallierung für die Y-Achse an")> _
    Public Property ScalYLogarithm() As Boolean
        Get
            Return blnScalYLogarithm
        End Get
        Set(ByVal Value As Boolean)
            blnScalYLogarithm = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt Skallierungswerte auf der X-Achse")> _
    Public Property ScaleXValuesShow() As Boolean
        Get
            ' Gates the search for a label interval in SkaliereXLin and the decade labels in
            ' SkaliereXLog.
            Return blnScaleXValuesShow
        End Get
        Set(ByVal Value As Boolean)
            blnScaleXValuesShow = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt Skallierungswerte auf der Y-Achse")> _
    Public Property ScaleYValuesShow() As Boolean
        Get
            Return blnScaleYValuesShow
        End Get
        Set(ByVal Value As Boolean)
            blnScaleYValuesShow = Value
        End Set
    End Property

    <Category("Team"), Description("Beschriftung der X-Achse")> _
    Public Property XValuesLabel() As String
        Get
            Return strXValuesLabel
        End Get
        Set(ByVal Value As String)
            strXValuesLabel = Value
        End Set
    End Property

    <Category("Team"), Description("Beschriftung der Y-Achse")> _
    Public Property YValuesLabel() As String
        Get
            Return strYValuesLabel
        End Get
        Set(ByVal Value As String)
            strYValuesLabel = Value
        End Set
    End Property
    <Category("Team"), Description("Zeigt Wertebereich(Min./Max.) auf der X-Achse")> _
    Public Property RangeXShow() As Boolean
        Get
            ' When set, WertebereichX prints the data minimum and maximum in italics near the axis
            ' and marks both positions with a small dot.
            Return blnRangeXShow
        End Get
        Set(ByVal Value As Boolean)
            blnRangeXShow = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt Wertebereich(Min./Max.) auf der Y-Achse")> _
    Public Property RangeYShow() As Boolean
        Get
            Return blnRangeYShow
        End Get
        Set(ByVal Value As Boolean)
            blnRangeYShow = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt feine Skalierungsstriche auf der X-Achse")> _
    Public Property ScaleXLargeShow() As Boolean
        Get
            ' Controls the large ticks. With it off, LimitXLin uses the raw data range instead of
            ' snapping to multiples of dblXLarge, and SkaliereXLin draws only fine ticks.
            Return blnScaleXLargeShow
        End Get
        Set(ByVal Value As Boolean)
            blnScaleXLargeShow = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt grobe Skalierungsstriche auf der Y-Achse")> _
    Public Property ScaleYLargeShow() As Boolean
        Get
            Return blnScaleYLargeShow
        End Get
        Set(ByVal Value As Boolean)
            blnScaleYLargeShow = Value
        End Set
    End Property

    <Category("Team"), Description("Aktiviert Autoskalierung für die X-Achse")> _
    Public Property AutoScaleX() As Boolean
        Get
            ' SetXScale clears this on success, so a manual spacing survives later paints until
            ' the flag is set again.
            Return blnAutoScaleX
        End Get
        Set(ByVal Value As Boolean)
            blnAutoScaleX = Value
        End Set
    End Property

    <Category("Team"), Description("Aktiviert Autoskalierung für die Y-Achse")> _
    Public Property AutoScaleY() As Boolean
        Get
            Return blnAutoScaleY
        End Get
        Set(ByVal Value As Boolean)
            blnAutoScaleY = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt feine Skalierungsstriche auf der X-Achse")> _
    Public Property ScaleXSmallShow() As Boolean
        Get
            Return blnScaleXSmallShow
        End Get
        Set(ByVal Value As Boolean)
            blnScaleXSmallShow = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt feine Skalierungsstriche auf der Y-Achse")> _
    Public Property ScaleYSmallShow() As Boolean
        Get
            Return blnScaleYSmallShow
        End Get
        Set(ByVal Value As Boolean)
            blnScaleYSmallShow = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt/versteckt die Achsen")> _
    Public Property AxisVisible() As Boolean
        Get
            ' Hides the axis lines, range labels and all tick marks. ZeichneObjekte and the title
            ' are still processed either way.
            Return blnAxisVisible
        End Get
        Set(ByVal Value As Boolean)
            blnAxisVisible = Value
        End Set
    End Property

    <Category("Team"), Description("Spannung der Kurven")> _
    Public Property KurvenSpannung() As Single
        Get
            Return sngKurvenSpannung
        End Get
        Set(ByVal Value As Single)
            sngKurvenSpannung = Value
        End Set
    End Property

    <Category("Team"), Description("Zeigt Werteskala")> _
    Public Property ValuesScale() As Boolean
        Get
            ' On linear axes, True moves the axes from the zero line to the lower and left limits
            ' and allows a zero value to be labelled. False draws an axis through zero only when
            ' the limits span zero.
            Return blnValuesScale
        End Get
        Set(ByVal Value As Boolean)
            blnValuesScale = Value
        End Set
    End Property

    <Category("Team"), Description("Achsen-Farbe")> _
    Public Property AxisColor() As Color
        Get
            Return colAxisColor
        End Get
        Set(ByVal Value As Color)
            colAxisColor = Value
            ' Derives the fine-grid colour from the new axis colour with
            ' TeamKernel.TeamTools.Color_Aufhellen. Assigning colAxisColor directly would leave
            ' colHeller at its old value.
            colHeller = TeamKernel.TeamTools.Color_Aufhellen(colAxisColor, 150)
        End Set
    End Property

    <Category("Team"), Localizable(True), Description("Diagramm-Titel")> _
    Public Property Beschriftung() As String
        Get
            Return strBeschriftung
        End Get
        Set(ByVal Value As String)
            strBeschriftung = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed to the designer. Every font created for drawing copies this font's family and size.
    ''' </summary>
    <Browsable(True)> _
   Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Font)
            MyBase.Font = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed to the designer. The title drawn by Zeichnen comes from Beschriftung, not from Text.
    ''' </summary>
    <Browsable(True)> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property

    '******************************************************************************
    'Die Vereinbarungssubs

    '**************************************************
    Public Function AutoSetXRange() As Boolean
        'Bereich (Min/MAx_X)automatisch sezen
        Dim i, intJ As Integer
        ' Scans the X values of every visible curve for the extremes and stores them as the range.
        ' Returns False when there are no curves, or when the axis is logarithmic and even the
        ' largest value is not positive; in that case dblXmin and dblXmax have already been
        ' overwritten.
        Try
            AutoSetXRange = IIf(intKAnzahl = 0, False, True)
            If Not AutoSetXRange Then Exit Function

            ' Seeds min and max from the first curve's first X value whether or not that curve is
            ' visible, so that value always lies inside the resulting range.
            dblXmax = audtK(0).adblX(0)
            dblXmin = audtK(0).adblX(0)

            'Loop über alle Kurven und Werte
            For i = 0 To intKAnzahl - 1
                If audtK(i).blnVisible Then
                    For intJ = 0 To audtK(i).adblX.GetUpperBound(0)
                        If audtK(i).adblX(intJ) > dblXmax Then dblXmax = audtK(i).adblX(intJ)
                        If audtK(i).adblX(intJ) < dblXmin Then dblXmin = audtK(i).adblX(intJ)
                    Next
                End If
            Next

            'Wenn alle X-Werte gleich sind
            If dblXmax = dblXmin Then
                ' Widens a single repeated value into a range of width 2, e.g. all X = 5 gives
                ' 4..6, so later divisions by the range and Math.Log of the range stay defined.
                dblXmax = dblXmax + 1
                dblXmin = dblXmin - 1
            End If

            ' A logarithmic axis needs a positive minimum. If the maximum is positive but the
            ' minimum is not, the minimum becomes cdblFastNull, e.g. -3..200 turns into
            ' 1E-10..200.
            If blnScalXLogarithm Then
                'Wenn alle X-Werte <= 0
                If dblXmax <= 0 Then
                    AutoSetXRange = False
                    Exit Function
                End If

                'X-Werte <= 0 -> cdblFastNull
                If dblXmin <= 0 Then dblXmin = cdblFastNull
            End If

        Catch ex As Exception
            ' Errors are shown in a modal message box. The return value then keeps the True
            ' assigned after the count check.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [AutoSetXRange]")
        End Try
    End Function

    '**************************************************
    Public Function AutoSetYRange() As Boolean
        Dim i, intJ As Integer
        'Bereich (Min/MAx_Y)automatisch sezen
        Try
            ' Same procedure as AutoSetXRange applied to the Y arrays, with the same seeding,
            ' widening and logarithmic rules.
            AutoSetYRange = IIf(intKAnzahl = 0, False, True)
            If Not AutoSetYRange Then Exit Function

            dblYMax = audtK(0).adblY(0)
            dblYMin = audtK(0).adblY(0)

            'Loop über alle Kurven und Werte
            For i = 0 To intKAnzahl - 1
                If audtK(i).blnVisible Then
                    For intJ = 0 To audtK(i).adblY.GetUpperBound(0)
                        If audtK(i).adblY(intJ) > dblYMax Then dblYMax = audtK(i).adblY(intJ)
                        If audtK(i).adblY(intJ) < dblYMin Then dblYMin = audtK(i).adblY(intJ)
                    Next
                End If
            Next

            'Wenn alle Y-Werte gleich sind
            If dblYMax = dblYMin Then
                ' Example: all Y = 0 gives -1..1, and on a logarithmic axis that minimum is then
                ' replaced by cdblFastNull.
                dblYMax = dblYMax + 1
                dblYMin = dblYMin - 1
            End If

            If blnScalYLogarithm Then
                'Wenn alle Y-Werte <= 0
                If dblYMax <= 0 Then
                    AutoSetYRange = False
                    Exit Function
                End If

                'Y-Werte <= 0 -> cdblFastNull
                If dblYMin <= 0 Then dblYMin = cdblFastNull
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [AutoSetYRange]")
        End Try
    End Function

    '**************************************************
    Public Function SetXRange(ByVal dblNewValueXMin As Double, ByVal dblNewValueXMax As Double) As Boolean
        ' Rejects an empty or reversed range and, on a logarithmic axis, a non-positive minimum; a
        ' rejected call leaves the stored range untouched. E.g. SetXRange(0, 100) fails with
        ' ScalXLogarithm set but succeeds without it. Tick spacing is still recomputed at the next
        ' paint while AutoScaleX is on.
        SetXRange = IIf(dblNewValueXMin >= dblNewValueXMax Or (blnScalXLogarithm And dblNewValueXMin <= 0.0#), False, True)
        If Not SetXRange Then Exit Function
        dblXmin = dblNewValueXMin
        dblXmax = dblNewValueXMax
    End Function

    '**************************************************
    Public Function SetYRange(ByVal vNewValueYMin As Double, ByVal vNewValueYMax As Double) As Boolean
        ' Same checks as SetXRange for the Y axis and its logarithm flag.
        SetYRange = IIf(vNewValueYMin >= vNewValueYMax Or (blnScalYLogarithm And vNewValueYMin <= 0.0#), False, True)
        If Not SetYRange Then Exit Function
        dblYMin = vNewValueYMin
        dblYMax = vNewValueYMax
    End Function
    '**************************************************
    Public Function AddKurve(ByVal strName As String, ByRef adblX() As Double, ByRef adblY() As Double) As Integer
        'Kurve mit dem Namen "Name" hinzfügen
        ' X : X-Werte
        ' Y : Y-Werte
        'Returns
        ' KurvenIndex (>= 0)
        ' 0, Kurve (Name) schon vorhanden

        'Kurve schon vorhanden ?
        If SucheKurve(strName) <> -1 Then AddKurve = 0 : Exit Function

        If AddKurve >= 0 Then
            Try
                ' Grows the array by one slot at index intKAnzahl and keeps the existing curves.
                ReDim Preserve audtK(intKAnzahl)
                audtK(intKAnzahl).strName = strName
                ' Sizes the new curve's arrays to the caller's bounds before ChangeKurve fills
                ' them.
                ReDim audtK(intKAnzahl).adblX(adblX.GetUpperBound(0))
                ReDim audtK(intKAnzahl).adblY(adblY.GetUpperBound(0))
                audtK(intKAnzahl).penDraw = System.Drawing.Pens.Cyan    'Default
                audtK(intKAnzahl).blnVisible = True
                ' The count must rise before ChangeKurve runs, because SucheKurve only searches
                ' indexes below intKAnzahl and would not find the new name otherwise.
                intKAnzahl = intKAnzahl + 1
                ' Values are copied element by element, so later changes to the caller's arrays do
                ' not reach the diagram until ChangeKurve is called again.
                ChangeKurve(strName, adblX, adblY)
                ' Returns the new index, e.g. 2 when two curves existed before. A duplicate name
                ' returns 0 without adding anything.
                AddKurve = intKAnzahl - 1
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [AddKurve]")
            End Try
        End If
    End Function

    '**************************************************
    Public Function AddPunkt(ByVal strName As String, ByRef dblXValue As Double, ByRef dblYValue As Double, ByVal strText As String, ByVal dblD As Double) As Integer
        'Punkt mit dem Namen "Name" hinzfügen
        ' dblxValue : X-Werte
        ' dblYValue : Y-Werte
        ' dblD : Durchmesser in Milimeter
        'Returns
        ' PunktIndex (>= 0)
        ' 0, Punkt (Name) schon vorhanden

        'Punkt schon vorhanden ?
        If SuchePunkt(strName) <> -1 Then AddPunkt = 0 : Exit Function

        If AddPunkt >= 0 Then
            Try
                ' Same growth pattern as AddKurve. The count is raised before ChangePunkt for the
                ' same search reason.
                ReDim Preserve audtP(intPAnzahl)
                audtP(intPAnzahl).strName = strName
                audtP(intPAnzahl).penDraw = System.Drawing.Pens.Cyan    'Default
                audtP(intPAnzahl).blnVisible = True
                intPAnzahl = intPAnzahl + 1
                ' Coordinates, text and diameter are stored through the normal change path.
                ChangePunkt(strName, dblXValue, dblYValue, strText, dblD)
                AddPunkt = intPAnzahl - 1
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [AddPunkt]")
            End Try
        End If
    End Function

    '**************************************************
    Public Function DeleteKurve(ByVal strName As String) As Integer
        'Sucht nach der Kurve Name
        'Löcht den entsprechenden Eintrag aus dem Array
        'Nachfolgende Kurven werden rückwärts kopiert
        'Größe des Arrays wird angepaßt
        'Rückgabewerte
        '-1, Kurve wurde nicht gefunden
        'Keine Nachricht "Kurve nicht gefunden"

        'Kurve suchen
        Dim intI As Integer
        ' Returns the removed index, or -1 when no curve has that name.
        DeleteKurve = SucheKurve(strName)

        If DeleteKurve >= 0 Then
            Try
                ' Shifts every later curve down one slot, e.g. deleting index 1 of 4 moves 2 to 1
                ' and 3 to 2, so the indexes stay contiguous. Indexes returned earlier by AddKurve
                ' shift with them.
                For intI = DeleteKurve + 1 To intKAnzahl - 1
                    audtK(intI - 1) = audtK(intI)
                Next
                intKAnzahl = intKAnzahl - 1
                ' Shrinks the array to the new count; removing the only curve leaves a zero-length
                ' array.
                ReDim Preserve audtK(intKAnzahl - 1)
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [DeleteKurve]")
            End Try
        End If
    End Function

    '**************************************************
    Public Function DeletePunkt(ByVal strName As String) As Integer
        'Sucht nach der Punkt Name
        'Löcht den entsprechenden Eintrag aus dem Array
        'Nachfolgende Punkte werden rückwärts kopiert
        'Größe des Arrays wird angepaßt
        'Rückgabewerte
        '-1, Punkt wurde nicht gefunden
        'Keine Nachricht "Punkt nicht gefunden"

        'Punkt suchen
        Dim intI As Integer
        ' Same removal scheme as DeleteKurve, applied to the points.
        DeletePunkt = SuchePunkt(strName)

        If DeletePunkt >= 0 Then
            Try
                For intI = DeletePunkt + 1 To intPAnzahl - 1
                    audtP(intI - 1) = audtP(intI)
                Next
                intPAnzahl = intPAnzahl - 1
                ReDim Preserve audtP(intPAnzahl - 1)
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [DeletePunkt]")
            End Try
        End If
    End Function


    '**************************************************
    Public Function ChangeKurve(ByVal strName As String, ByRef adblX() As Double, ByRef adblY() As Double) As Integer
        'Kurve Name ändern
        ' X : X-Werte
        ' Y : Y-Werte

        'Kurve suchen
        Dim intI As Integer
        ' Returns the curve's index, or -1 when the name is unknown; an unknown name changes
        ' nothing.
        ChangeKurve = SucheKurve(strName)

        If ChangeKurve >= 0 Then
            Try
                ' Resizes the stored arrays to the new lengths, so a curve can grow or shrink. The
                ' loop then overwrites every value kept by Preserve.
                ReDim Preserve audtK(ChangeKurve).adblX(adblX.GetUpperBound(0))
                ReDim Preserve audtK(ChangeKurve).adblY(adblY.GetUpperBound(0))

                ' Iterates over the X bounds and reads Y with the same index. A shorter Y array
                ' throws, and the error ends in the message box with the curve partly updated.
                For intI = 0 To adblX.GetUpperBound(0)
                    audtK(ChangeKurve).adblX(intI) = adblX(intI)
                    audtK(ChangeKurve).adblY(intI) = adblY(intI)
                Next
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [ChangeKurve]")
            End Try
        End If
    End Function

    '**************************************************
    Public Function ChangePunkt(ByVal strName As String, ByRef dblX As Double, ByRef dblY As Double, ByVal strText As String, ByVal dblD As Double) As Integer
        'Punkt Name ändern
        ' dblX : X-Werte
        ' dblY : Y-Werte
        ' dblD : Durchmesser in Milimeter
        'Punkt suchen
        ChangePunkt = SuchePunkt(strName)

        If ChangePunkt >= 0 Then
            Try
                ' Overwrites coordinates, text and diameter of the existing entry; name, pen and
                ' visibility are kept.
                With audtP(ChangePunkt)
                    .dblX = dblX
                    .dblY = dblY
                    .strText = strText
                    .dblD = dblD
                End With
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [ChangePunkt]")
            End Try
        End If
    End Function

    '**************************************************
    Public Function FormatKurve(ByVal strName As String, ByVal penDraw As Pen) As Integer
        'Kurve Name mit dem Stift PEN zeichnen
        'Soll die Kurve nicht mehr sichtbar sein, so wird dafür die Funktion ShowKurve verwendet

        FormatKurve = SucheKurve(strName)
        If FormatKurve >= 0 Then
            Try
                ' Stores the reference to the caller's Pen, so later changes to that Pen object
                ' affect this curve as well.
                audtK(FormatKurve).penDraw = penDraw
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [Format_xxKurve]")
            End Try
        End If
    End Function

    '**************************************************
    Public Function FormatPunkt(ByVal strName As String, ByVal penDraw As Pen) As Integer
        'Punkt Name mit dem Stift PEN zeichnen
        'Soll der Punkt nicht mehr sichtbar sein, so wird dafür die Funktion ShowPunkt verwendet

        FormatPunkt = SuchePunkt(strName)
        If FormatPunkt >= 0 Then
            Try
                audtP(FormatPunkt).penDraw = penDraw
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [FormatPunkt]")
            End Try
        End If
    End Function

    '**************************************************

    Public Overridable Sub Redraw()
        ' Only invalidates the control. Limits, scales and drawing are all recomputed in the next
        ' OnPaint.
        Invalidate()
    End Sub

    '**************************************************
    Public Sub Reset()
        'Anzahl der Kurven wieder auf 0 (Ohne Redraw!)
        intKAnzahl = 0

        'Dim für Kurven neu dimensionieren
        ReDim audtK(0)
    End Sub

    '**************************************************
    Public Function ShowKurve(ByRef strName As String, ByRef blnShow As Boolean) As Integer
        'Kurve mit dem Namen "NAME" verstecken oder zeigen
        'Nach Name Suchen

        ShowKurve = SucheKurve(strName)
        ' Only changes the flag, so call Redraw to see the result. The automatic range methods
        ' ignore hidden curves from then on.
        If ShowKurve >= 0 Then audtK(ShowKurve).blnVisible = blnShow
    End Function

    '**************************************************

    Public Function ShowPunkt(ByRef strName As String, ByRef blnShow As Boolean) As Integer
        'Punkt mit dem Namen "NAME" verstecken oder zeigen
        'Nach Name Suchen
        ShowPunkt = SuchePunkt(strName)
        If ShowPunkt >= 0 Then audtP(ShowPunkt).blnVisible = blnShow
    End Function
    '**************************************************
    Private Function SmallScal(ByRef dblLarge As Double, ByRef sngWidthHight As Single) As Double
        'Feine Skalierung aus dem Wert der groben maximal 10 unterteilungen
        Try
            ' Picks the fine spacing from the large spacing and the size of one label in the same
            ' units. More than twice the label gives tenths, more than 1.2 times gives fifths, and
            ' anything else gives halves. E.g. with a label of 20, a large spacing of 50 gives 5,
            ' 30 gives 6, and 22 gives 11.
            If dblLarge > sngWidthHight * 2 Then SmallScal = dblLarge / 10 : Exit Function
            If dblLarge > sngWidthHight * 1.2 Then SmallScal = dblLarge / 5 : Exit Function
            SmallScal = dblLarge / 2
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [SmallScal]")
        End Try
    End Function

    '**************************************************
    Private Function AutoSetXScale(ByRef g As Graphics, ByVal K As Integer) As Boolean
        'Abstand der Skalierungswerte auf der X-Achse automatisch setzen
        Dim sngWidth As Single, fnt As New Font(Font.FontFamily, Font.Size, FontStyle.Regular)

        ' With automatic scaling off, the stored spacing is accepted as it is.
        If Not blnAutoScaleX Then AutoSetXScale = True : Exit Function
        Try
            ' Returns False when there are no curves, which makes the retry loops in Zeichnen run
            ' through every multiplier.
            AutoSetXScale = IIf(intKAnzahl = 0, False, True)
            If Not AutoSetXScale Then Exit Function
            If Not blnScalXLogarithm Then
                ' The large spacing is K times a power of ten two below the range's order of
                ' magnitude. E.g. a range of 500 gives Int(2.69) - 2 = 0, so dblXLarge equals K:
                ' 1, 5, 10, 50 and so on across successive passes. Logarithmic axes keep their
                ' spacing untouched.
                dblXLarge = K * 10 ^ (Int(Math.Log(dblXmax - dblXmin) / Math.Log(10)) - 2)
                sngWidth = TextSizeScale(g, "11", fnt).Width
                ' Returns False when a two-digit label, converted to data units with the current
                ' scale factors, is wider than the spacing, so the caller retries with a larger K.
                If sngWidth > dblXLarge Then AutoSetXScale = False : Exit Function
                ' The fine spacing is derived from the new large spacing by SmallScal.
                dblXSmall = SmallScal(dblXLarge, TextSizeScale(g, "11", fnt).Width)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [AutoSetXScale]")
        End Try
    End Function

    '**************************************************
    Private Function AutoSetYScale(ByRef g As Graphics, ByVal K As Integer) As Boolean
        'Abstand der Skalierungswerte auf der Y-Achse automatisch setzen
        Dim fnt As New Font(Font.FontFamily, Font.Size, FontStyle.Regular)

        If Not blnAutoScaleY Then AutoSetYScale = True : Exit Function
        Try
            AutoSetYScale = IIf(intKAnzahl = 0, False, True)
            If Not AutoSetYScale Then Exit Function
            If Not blnScalYLogarithm Then
                ' Same rule as for X, e.g. a Y range of 20 gives 10^(1 - 2) × K = 0.1 × K.
                dblYLarge = K * 10 ^ (Int(Math.Log(dblYMax - dblYMin) / Math.Log(10)) - 2)
                ' The Y test uses the height of a one-digit label, because Y labels are stacked
                ' vertically.
                If Math.Abs(TextSizeScale(g, "1", fnt).Height) > dblYLarge Then AutoSetYScale = False : Exit Function
                dblYSmall = SmallScal(dblYLarge, Math.Abs(TextSizeScale(g, "1", fnt).Height))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [AutoSetYScale]")
        End Try
    End Function

    '******
    Public Function SetXScale(ByVal vNewValueXLarge As Double, ByVal vNewValueXSmall As Double) As Integer
        ' Creates a temporary Graphics so labels can be measured outside a paint. The measurements
        ' use the scale factors left by the last paint.
        Dim gBild As Graphics = CreateGraphics()
        SetXScale = SetXScale(gBild, vNewValueXLarge, vNewValueXSmall)
        gBild.Dispose()
    End Function
    '**************************************************
    Private Function SetXScale(ByRef g As Graphics, ByVal vNewValueXLarge As Double, ByVal vNewValueXSmall As Double) As Integer
        'X-Skalierung ändern
        'Achtung! Bei automatischer Skalierung folgt Nachrechnung!
        Dim dblXLarge2 As Double, fnt As New Font(Font.FontFamily, Font.Size, FontStyle.Regular)

        'Fehler:
        ' 1: Wert außerhalb des Anzeigebereiches
        ' 2: Der feine Intervall ist größer als der große oder kleiner gleich 0
        ' 3: Der grobe Intervall ist größer als der Bereich oder kleiner gleich 0
        SetXScale = IIf(vNewValueXSmall > vNewValueXLarge Or vNewValueXSmall <= 0 Or vNewValueXLarge <= 0 Or _
        vNewValueXLarge >= dblXmax - dblXmin Or blnScalXLogarithm = True, -1, 0)
        ' -1 means the fine spacing is larger than the large one, a value is not positive, the
        ' large spacing is not smaller than the current range, or the axis is logarithmic.
        If SetXScale = -1 Then Exit Function

        'Minestroke bei automatischer Größenverteilung
        dblXLarge2 = SmallScal(vNewValueXLarge, TextSizeScale(g, "11", Font).Width)
        ' dblXLarge2 is the fine spacing the automatic rule would choose for the requested large
        ' spacing. If the requested fine spacing is at least that coarse and divides the large
        ' spacing evenly, both are taken and the result is 3. E.g. large 10 and small 2 with a
        ' label 3 units wide: SmallScal gives 1, 10 / 2 = 5 is whole, so the result is 3.
        If dblXLarge2 <= vNewValueXSmall Then
            If _
            Math.Abs(vNewValueXLarge / vNewValueXSmall - Int(vNewValueXLarge / vNewValueXSmall)) < cdblAbweichung Then
                dblXLarge = vNewValueXLarge
                dblXSmall = vNewValueXSmall
                SetXScale = 3
            Else
                SetXScale = -1
            End If
        Else
            ' Otherwise the automatic spacing for K = 1 is computed first, which overwrites
            ' dblXLarge and dblXSmall while AutoScaleX is on. A requested large spacing that is a
            ' multiple of the automatic fine one gives 1. A requested fine spacing not below the
            ' automatic one that divides the large spacing gives 2. When both checks apply, the
            ' later one decides the result.
            AutoSetXScale(g, 1) 'Versuch eine harmonische Skala zu erzeugen
            If dblXLarge <= vNewValueXLarge Then
                If Math.Abs(vNewValueXLarge / dblXSmall - Int(vNewValueXLarge / dblXSmall)) < cdblAbweichung _
                Then
                    dblXLarge = vNewValueXLarge
                    SetXScale = 1
                Else
                    SetXScale = -1
                End If
            End If
            If dblXSmall <= vNewValueXSmall Then
                If Math.Abs(dblXLarge / vNewValueXSmall - Int(dblXLarge / vNewValueXSmall)) < cdblAbweichung _
                Then
                    dblXLarge = vNewValueXLarge
                    dblXSmall = vNewValueXSmall
                    SetXScale = 2
                Else
                    SetXScale = -1
                End If
            End If
        End If

        ' Any accepted spacing switches automatic X scaling off, so the next paint keeps it. The
        ' result stays 0, with auto scaling still on, when neither check in the second branch
        ' applies.
        If SetXScale > 0 Then blnAutoScaleX = False
    End Function

    Public Function SetYScale(ByVal dblNewValueYLarge As Double, ByVal dblNewValueYSmall As Double) As Integer
        'Y-Skalierung ändern
        Dim gBild As Graphics = CreateGraphics()
        ' Same wrapper as the public SetXScale: a temporary Graphics is created for measuring and
        ' then disposed.
        SetYScale = SetYScale(gBild, dblNewValueYLarge, dblNewValueYSmall)
        gBild.Dispose()
    End Function
    '**************************************************
    Private Function SetYScale(ByRef g As Graphics, ByVal dblNewValueYLarge As Double, ByVal dblNewValueYSmall As Double) As Integer
        'Y-Skalierung ändern
        'Achtung! Bei automatischer Skalierung folgt Nachrechnung!
        Dim dblYLarge2 As Double

        'Fehler:
        ' 1: Wert außerhalb des Anzeigebereiches
        ' 2: Der kleine Maßstab ist größer als der große oder kleiner als 0
        ' 3: Der große Maßstab ist größer als der Bereich oder kleiner gleich 0

        SetYScale = IIf(dblNewValueYSmall > dblNewValueYLarge Or dblNewValueYSmall <= 0 Or dblNewValueYLarge <= 0 Or _
        dblNewValueYLarge >= dblYMax - dblYMin Or blnScalYLogarithm = True, -1, 0)
        ' Same validation as SetXScale, applied to the Y range and the Y logarithm flag.
        If SetYScale = -1 Then Exit Function

        'Minestroke bei automatischer Größenverteilung
        dblYLarge2 = SmallScal(dblNewValueYLarge, Math.Abs(TextSizeScale(g, "1", Font).Height))
        ' Same decision as SetXScale, using the height of a one-digit label. In the branch that
        ' returns 2, only the fine spacing is replaced and the large one stays as computed
        ' automatically.
        If dblYLarge2 <= dblNewValueYSmall Then
            If _
            Math.Abs(dblNewValueYLarge / dblNewValueYSmall - Int(dblNewValueYLarge / dblNewValueYSmall)) _
            < cdblAbweichung Then
                dblYLarge = dblNewValueYLarge
                dblYSmall = dblNewValueYSmall
                SetYScale = 3
            Else
                SetYScale = -1
            End If
        Else
            AutoSetYScale(g, 1) 'Versuch eine harmonische Skala zu erzeugen
            If dblYLarge <= dblNewValueYLarge Then
                If _
                Math.Abs(dblNewValueYLarge / dblYSmall - Int(dblNewValueYLarge / dblYSmall)) < cdblAbweichung _
                Then
                    dblYLarge = dblNewValueYLarge
                    SetYScale = 1
                Else
                    SetYScale = -1
                End If
            End If
            If dblYSmall <= dblNewValueYSmall Then
                If _
                Math.Abs(dblYLarge / dblNewValueYSmall - Int(dblYLarge / dblNewValueYSmall)) < cdblAbweichung _
                Then
                    dblYSmall = dblNewValueYSmall
                    SetYScale = 2
                Else
                    SetYScale = -1
                End If
            End If
        End If

        ' A successful result disables automatic Y scaling.
        If SetYScale > 0 Then blnAutoScaleY = False
    End Function

    '**************************************************
    Private Function SucheKurve(ByRef strName As String) As Integer
        'Liefert den Index der Kurve NAME
        For SucheKurve = 0 To intKAnzahl - 1
            ' Linear search over the valid entries; the first match wins. When nothing matches,
            ' the loop variable ends at intKAnzahl, which the next statement maps to -1.
            If audtK(SucheKurve).strName = strName Then Exit For
        Next
        'Kurve nicht vorhanden
        SucheKurve = IIf(SucheKurve >= intKAnzahl, -1, SucheKurve)
    End Function
    '**************************************************
    Private Function SuchePunkt(ByRef strName As String) As Integer
        'Liefert den Index des Punktes NAME
        For SuchePunkt = 0 To intPAnzahl - 1
            ' Same search over the points, bounded by intPAnzahl.
            If audtP(SuchePunkt).strName = strName Then Exit For
        Next
        'Punkt nicht vorhanden
        SuchePunkt = IIf(SuchePunkt >= intPAnzahl, -1, SuchePunkt)
    End Function

    '**************************************************
    Private Function Aufrunden(ByRef dblWert As Double) As Double
        ' Rounds away from zero: positive values go up (2.3 gives 3) and negative values go down
        ' (-2.3 gives -3). Whole numbers are unchanged.
        Aufrunden = IIf((dblWert < 0), Int(dblWert), -1 * Int(-1 * dblWert))
    End Function
    '**************************************************
    Private Function Abrunden(ByRef dblWert As Double) As Double
        ' Rounds toward negative infinity in both branches: 2.7 gives 2 and -2.3 gives -3.
        Abrunden = IIf((dblWert < 0), Int(dblWert), -1 * Fix(-1 * dblWert))
    End Function
    '**************************************************
    Private Function LinToLog(ByVal dblLinWert As Double, Optional ByVal blnYAchse As Boolean = False) As Double
        ' The choice follows the log flag of the axis the value comes from.
        If If(blnYAchse, blnScalYLogarithm, blnScalXLogarithm) Then
            ' On a logarithmic axis a value becomes its base-10 exponent, e.g. 1000 gives 3;
            ' otherwise the value is used directly as the world coordinate.
            LinToLog = Log10(dblLinWert)
        Else
            LinToLog = dblLinWert
        End If
    End Function
    '**************************************************
    Private Function Log10(ByRef dblLinWert As Double) As Double
        'Lin. Wert in einen Log. Wert umwandeln
        Log10 = (Math.Log(dblLinWert)) / (Math.Log(10))
        ' A quotient of Math.Log values can land a hair off a whole number, e.g. for 1000.
        ' Snapping results within cdblFastNull to the integer keeps decade checks such as
        ' Abrunden(Log10(x)) exact at powers of ten.
        If Math.Abs(Math.Round(Log10, 0) - Log10) < cdblFastNull Then
            Log10 = Math.Round(Log10, 0)
        End If
    End Function
    '**************************************************
    Private Sub SkaliereXLin(ByRef g As Graphics, ByRef dblLimitXMin As Double, _
    ByRef dblLimitXMax As Double, ByRef dblLimitYMin As Double, ByRef dblRandY As Double)
        'DblRandY ist ein Weltkoordinaten Maß
        Dim dblXStart As Double, dblX As Double, dblY As Double, dblWert As Double
        Dim dblMinStroke As Double, i As Integer, intMod As Integer, j As Integer
        ' intSkal lists how many label intervals may lie between printed values: 1, 2, 5 up to
        ' 100.
        Dim dblXskal As Double, intSkal() As Integer = {1, 2, 5, 10, 20, 50, 100}, intZ As Integer
        Dim dblStrich As Double
        Dim pDraw As Pen, brDraw As SolidBrush, fntDraw As Font, strText As String

        ' Ticks run every dblMinStroke from dblLimitXMin to dblLimitXMax along the horizontal axis
        ' at dblLimitYMin. Every intMod-th tick is a large one and may carry a label below the
        ' axis.
        Try
            pDraw = New Pen(colAxisColor, 1)
            fntDraw = New Font(Font.FontFamily, Font.Size, FontStyle.Regular)
            brDraw = New SolidBrush(Color.Black)

            If blnScaleXLargeShow And blnScaleXSmallShow Then
                'Sowohl feine als auch grobe X-Skalierung
                dblMinStroke = dblXSmall
                ' The tick half-length is a twentieth of the bottom margin, so tick size follows
                ' the margin rather than a fixed pixel count.
                dblStrich = dblRandY / 20
                ' Number of fine steps per large step, e.g. 100 / 10 = 10, so every tenth tick is
                ' a large one.
                intMod = CInt(dblXLarge / dblXSmall)
            ElseIf blnScaleXLargeShow Then
                'Nur grobe X-Skalierung
                dblMinStroke = dblXLarge
                dblStrich = dblRandY / 20
                intMod = 1
            ElseIf blnScaleXSmallShow Then
                'Nur feine X-Skalierung
                dblMinStroke = dblXSmall
                ' When only fine ticks are shown, they are drawn half as long.
                dblStrich = dblRandY / 40
                intMod = 1
            Else
                ' With neither tick kind enabled, nothing is drawn, not even labels.
                Exit Sub
            End If

            ' Starts one step before the minimum because each pass adds the step before drawing,
            ' so the first tick lands exactly on dblLimitXMin.
            dblXStart = dblLimitXMin - dblMinStroke
            If blnScaleXValuesShow Then
                'Skalierunssbeschriftung
                ' Finde bsets Intervall für Beschriftung
                If blnScaleXLargeShow Then
                    dblXskal = dblXLarge
                Else
                    dblXskal = dblXSmall
                End If

                intZ = 0
                ' Finds the smallest multiplier for which the labels one interval inside each end
                ' fit within multiplier × interval. E.g. an interval of 10 and a label width of 25
                ' units fails 1 and 2 and picks 5, so every fifth large tick is labelled. If even
                ' 100 fails, the axis gets no ticks or labels at all.
                Do
                    If TextSizeScale(g, CStr(dblLimitXMax - dblXskal), fntDraw).Width < _
                    intSkal(intZ) * dblXskal And TextSizeScale(g, CStr(dblLimitXMin + dblXskal), fntDraw).Width < _
                    intSkal(intZ) * dblXskal Then Exit Do
                    intZ = intZ + 1

                    If intZ = 7 Then Exit Sub
                Loop

                ' The label counter starts one below the index of the first large tick, because it
                ' is incremented before use. E.g. a minimum of 20 with an interval of 10 gives 1,
                ' so the first tick is labelled 2 × 10 = 20.
                i = CInt(dblLimitXMin / dblXskal) - 1
            End If
            ' Starting j at intMod makes the very first tick a large one.
            j = intMod

            Do
                dblX = dblXStart + dblMinStroke 'Position X
                If j Mod intMod = 0 Then
                    dblY = dblLimitYMin - 2 * dblStrich
                    DrawLine(g, pDraw, dblX, dblY, dblX, dblY + 4 * dblStrich)

                    i = i + 1
                    ' Labels only every intSkal(intZ)-th large tick; Math.Abs keeps the same
                    ' pattern for negative indexes.
                    If Math.Abs(i) Mod intSkal(intZ) = 0 Then
                        dblWert = i * dblXskal
                        ' A zero label is suppressed where the vertical axis would cross it,
                        ' unless the Y axis is logarithmic, ValuesScale is on, or the Y minimum is
                        ' exactly 0.
                        If dblWert <> 0 Or blnScalYLogarithm = True Or blnValuesScale = True Or dblYMin = 0 Then
                            'Blendet X-Wert 0 nur bei der Skalierung ein,
                            ' wenn die Y-Skalierung logartimisch ist
                            strText = CStr(GetShowValueX(dblWert))
                            ' Centres the text on the tick by subtracting half its width in data
                            ' units. The position uses the label value, which equals the tick
                            ' position on a linear axis.
                            dblX = dblWert - (TextSizeScale(g, strText, fntDraw).Width / 2)
                            ' The top of the text sits 5 pixels below the axis line, converted to
                            ' data units.
                            dblY = dblLimitYMin - GetScaleY(5)

                            DrawString(g, strText, fntDraw, brDraw, dblX, dblY)
                        End If
                    End If
                Else
                    dblY = dblLimitYMin - dblStrich
                    DrawLine(g, pDraw, dblX, dblY, dblX, dblY + 2 * dblStrich)
                End If
                j = j + 1

                ' After k passes, j - intMod - 1 equals k - 1, so the loop ends once k - 1 steps
                ' cover the limit span within cdblAbweichung. E.g. a span of 100 with step 10
                ' draws 11 ticks, including both ends.
                dblXStart = dblXStart + dblMinStroke
            Loop Until CDbl(j - intMod - 1) * dblMinStroke - (dblLimitXMax - dblLimitXMin) >= -1 * cdblAbweichung
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [SkaliereXLin]")
        End Try
    End Sub

    ''' <summary>
    ''' Draws vertical grid lines for a logarithmic X axis from dblLimitXMin to dblLimitXMax. The X
    ''' bounds arrive as raw values and pass through Log10 here. The Y bounds are already world
    ''' coordinates, and each grid line spans the whole plot height between them.
    ''' </summary>
    Private Sub SkaliereXLog(ByRef g As Graphics, ByRef dblLimitXMin As Double, _
    ByRef dblLimitXMax As Double, ByRef dblLimitYMin As Double, ByRef dblLimitYMax As Double)

        Dim dblTX As Double, dblWertX As Double, dblY As Double, dblLX As Double
        Dim fntDraw As Font, brDraw As SolidBrush, pDraw As Pen, strText As String
        Try
            fntDraw = New Font(Font.FontFamily, Font.Size, FontStyle.Regular)
            brDraw = New SolidBrush(Color.Black)

            pDraw = New Pen(colAxisColor, 1)
            pDraw.DashStyle = Drawing2D.DashStyle.Solid

            dblTX = dblLimitXMin
            ' dblLX is the decade of the current value, e.g. 1 for values from 10 to 99.
            dblLX = Abrunden(Log10(dblTX))
            ' Ends once the value reaches dblLimitXMax within cdblAbweichung. LimitXLog makes that
            ' maximum a multiple of a decade step, so the walk lands on it.
            Do
                ' Steps by one unit of the current decade: starting at 10 the values run 20, 30 up
                ' to 90 and then 100, where the next decade begins and the step becomes 100. The
                ' walk starts one step above the minimum, so the minimum itself gets no line here.
                dblTX = dblTX + 10 ^ dblLX
                dblWertX = Log10(dblTX)

                ' Still inside the same decade, so only a fine grid line in colHeller is drawn.
                If dblLX = Abrunden(Log10(dblTX)) Then
                    If blnScaleXSmallShow Then
                        pDraw.Color = colHeller
                        DrawLine(g, pDraw, Log10(dblTX), dblLimitYMin, Log10(dblTX), dblLimitYMax)

                        ' On plots spanning less than two decades, the 5× value of each decade is
                        ' labelled as well, e.g. 50 between 10 and 100.
                        If Log10(dblLimitXMax) - Log10(dblLimitXMin) < 2 And dblTX / (10 ^ dblLX) = 5 Then
                            Dim strText2 As String = CStr(GetShowValueX(dblTX))
                            dblWertX = Log10(dblTX) - (TextSizeScale(g, strText2, fntDraw).Width / 2)
                            dblY = dblLimitYMin - GetScaleY(5)

                            DrawString(g, strText2, fntDraw, brDraw, dblWertX, dblY)
                        End If
                    End If
                Else
                    ' A power of ten has been reached: switch to the new decade, draw a black line
                    ' if large ticks are on or a fine one otherwise, and label the power.
                    dblLX = Abrunden(Log10(dblTX))
                    If blnScaleXLargeShow Then
                        pDraw.Color = Color.Black
                        DrawLine(g, pDraw, Log10(dblTX), dblLimitYMin, Log10(dblTX), dblLimitYMax)
                    ElseIf blnScaleXSmallShow Then
                        pDraw.Color = colHeller
                        DrawLine(g, pDraw, Log10(dblTX), dblLimitYMin, Log10(dblTX), dblLimitYMax)
                    End If

                    ' Decade labels are centred on their line and placed 5 pixels below the axis.
                    If blnScaleXValuesShow Then
                        strText = CStr(GetShowValueX(dblTX))
                        dblWertX = Log10(dblTX) - (TextSizeScale(g, strText, fntDraw).Width / 2)
                        dblY = dblLimitYMin - GetScaleY(5)

                        DrawString(g, strText, fntDraw, brDraw, dblWertX, dblY)
                    End If
                End If
            Loop Until dblTX - dblLimitXMax >= -1 * cdblAbweichung

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [SkaliereXLog]")
        End Try
    End Sub
    '**************************************************
    Private Sub SkaliereYLin(ByRef g As Graphics, ByRef dblLimitXMin As Double, _
    ByRef dblLimitYMin As Double, ByRef dblLimitYMax As Double, ByRef dblRandX As Double)
        Dim dblYStart As Double, dblX As Double, dblY As Double, dblWert As Double
        Dim dblMinStroke As Double, i As Integer, intMod As Integer, j As Integer
        Dim dblYskal As Double, intSkal() As Integer = {1, 2, 5, 10, 20, 50, 100}, intZ As Integer
        Dim sngDraw1 As Single, sngDraw2 As Single, strText As String
        Dim dblStrich As Double

        ' Mirrors SkaliereXLin for the vertical axis at x = dblLimitXMin. Ticks are horizontal,
        ' their length derives from the left margin dblRandX, and the label fit test compares text
        ' heights with multiples of the interval.
        Try
            Dim fntDraw As New Font(Font.FontFamily, Font.Size, FontStyle.Regular)
            Dim brDraw As New SolidBrush(Color.Black)

            If blnScaleYLargeShow And blnScaleYSmallShow Then
                'Sowohl feine als auch grobe Y-Skalierung
                dblMinStroke = dblYSmall
                dblStrich = dblRandX / 20
                intMod = CInt(dblYLarge / dblYSmall)
            ElseIf blnScaleYLargeShow Then
                'Nur grobe Y-Skalierung
                dblMinStroke = dblYLarge
                dblStrich = dblRandX / 20
                intMod = 1
            ElseIf blnScaleYSmallShow Then
                'Nur feine Y-Skalierung
                dblMinStroke = dblYSmall
                dblStrich = dblRandX / 40
                intMod = 1
            Else
                Exit Sub
            End If

            'Skalierunssbeschriftung
            Dim pDraw As New Pen(colAxisColor, 1)
            ' The label counter starts at 0 here and is only recomputed below when values are
            ' shown.
            i = 0
            j = intMod
            dblYStart = dblLimitYMin - dblMinStroke
            If blnScaleYValuesShow Then
                ' Finde bsets Intervall für Beschriftung
                If blnScaleYLargeShow Then
                    dblYskal = dblYLarge
                Else
                    dblYskal = dblYSmall
                End If
                If blnScaleYValuesShow Then
                    intZ = 0
                    Do
                        sngDraw1 = TextSizeScale(g, CStr(dblLimitYMax - dblYskal), fntDraw).Height
                        sngDraw2 = TextSizeScale(g, CStr(dblLimitYMin + dblYskal), fntDraw).Height

                        If sngDraw1 < intSkal(intZ) * dblYskal And sngDraw2 < intSkal(intZ) * dblYskal Then Exit Do
                        intZ = intZ + 1

                        If intZ = 7 Then Exit Sub
                    Loop

                    ' Sets the counter so the first large tick carries the value at dblLimitYMin,
                    ' as on the X axis.
                    i = CInt(dblLimitYMin / dblYskal) - 1
                End If
            End If

            Do
                dblY = dblYStart + dblMinStroke 'Position Y
                If j Mod intMod = 0 Then
                    dblX = dblLimitXMin - 2 * dblStrich
                    DrawLine(g, pDraw, dblX, dblY, dblX + 4 * dblStrich, dblY)

                    i = i + 1
                    If Math.Abs(i) Mod intSkal(intZ) = 0 Then
                        dblWert = i * dblYskal
                        ' Zero is suppressed on the Y axis under the mirrored condition: a
                        ' logarithmic X axis, ValuesScale, or an X minimum of exactly 0 allows it.
                        If dblWert <> 0 Or blnScalXLogarithm = True Or blnValuesScale = True Or dblXmin = 0 Then
                            'Blendet Y-Wert 0 nur bei der Skalierung ein,
                            ' wenn die X-Skalierung logartimisch ist
                            strText = CStr(GetShowValueY(dblWert))
                            ' Adding half the text height centres the label on the tick, because
                            ' text hangs downward from its world y in this y-up system.
                            dblY = dblWert + (TextSizeScale(g, strText, fntDraw).Height / 2)
                            ' Right-aligns the label 5 pixels to the left of the axis.
                            dblX = dblLimitXMin - (GetScaleX(5) + TextSizeScale(g, strText, fntDraw).Width)

                            DrawString(g, strText, fntDraw, brDraw, dblX, dblY)
                        End If
                    End If
                Else
                    dblX = dblLimitXMin - dblStrich
                    DrawLine(g, pDraw, dblX, dblY, dblX + 2 * dblStrich, dblY)
                End If

                j = j + 1
                ' Same termination rule as SkaliereXLin: k - 1 steps must cover the span.
                dblYStart = dblYStart + dblMinStroke
            Loop Until CDbl(j - intMod - 1) * dblMinStroke - (dblLimitYMax - dblLimitYMin) >= -1 * cdblAbweichung
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [SkaliereYLin]")
        End Try
    End Sub

    ''' <summary>
    ''' Horizontal grid lines for a logarithmic Y axis, using the same decade walk as SkaliereXLog.
    ''' Here the Y bounds are raw values and the X bounds are already world coordinates. Only powers
    ''' of ten get labels, right-aligned left of the axis.
    ''' </summary>
    Private Sub SkaliereYLog(ByRef g As Graphics, ByRef dblLimitXMin As Double, _
        ByRef dblLimitXMax As Double, ByRef dblLimitYMin As Double, ByRef dblLimitYMax As Double)
        Dim dblTY As Double, dblLY As Double, dblWertY As Double, dblX As Double
        Dim fntDraw As Font, brDraw As SolidBrush, pDraw As Pen, strText As String

        Try
            fntDraw = New Font(Font.FontFamily, Font.Size, FontStyle.Regular)
            brDraw = New SolidBrush(Color.Black)
            pDraw = New Pen(colAxisColor, 1)

            dblTY = dblLimitYMin
            dblLY = Abrunden(Log10(dblTY))
            Do
                dblTY = dblTY + 10 ^ dblLY
                ' Inside a decade only a fine line is drawn, without any intermediate label.
                If dblLY = Abrunden(Log10(dblTY)) Then
                    If blnScaleYSmallShow Then
                        pDraw.Color = colHeller
                        DrawLine(g, pDraw, dblLimitXMin, Log10(dblTY), dblLimitXMax, Log10(dblTY))
                    End If
                Else
                    dblLY = Abrunden(Log10(dblTY))
                    If blnScaleYLargeShow Then
                        pDraw.Color = Color.Black
                        DrawLine(g, pDraw, dblLimitXMin, Log10(dblTY), dblLimitXMax, Log10(dblTY))
                    ElseIf blnScaleYSmallShow Then
                        pDraw.Color = colHeller
                        DrawLine(g, pDraw, dblLimitXMin, Log10(dblTY), dblLimitXMax, Log10(dblTY))
                    End If
                    If blnScaleYValuesShow Then
                        pDraw.Color = Color.Black
                        strText = CStr(GetShowValueY(dblTY))
                        ' Half the text height is added so the label centres on its decade line.
                        dblWertY = Log10(dblTY) + TextSizeScale(g, strText, fntDraw).Height / 2
                        dblX = dblLimitXMin - (GetScaleX(5) + TextSizeScale(g, strText, fntDraw).Width)

                        DrawString(g, strText, fntDraw, brDraw, dblX, dblWertY)
                    End If
                End If
            Loop Until dblTY - dblLimitYMax >= -1 * cdblAbweichung

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [SkaliereYLog]")
        End Try
    End Sub

    '**************************************************
    Private Sub LimitXLog(ByRef dblLimitXMin As Double, ByRef dblLimitXMax As Double)
        'Exponenten des Wertes Xmax bzw. Xmin bestimmen
        Dim i As Integer
        Try
            ' The lower limit is 10 to the floor of the exponent: Aufrunden on a negative exponent
            ' and Int on a positive one both round down, e.g. 0.03 gives 0.01 and 30 gives 10.
            dblLimitXMin = 10 ^ CDbl(IIf(Log10(dblXmin) < 0, Aufrunden(Log10(dblXmin)), Int(Log10(dblXmin))))
            ' The upper limit starts as 10 to the ceiling of the exponent (Fix on negative
            ' exponents, Aufrunden on positive ones), e.g. 550 gives 1000.
            dblLimitXMax = 10 ^ CDbl(IIf(Log10(dblXmax) < 0, Fix(Log10(dblXmax)), Aufrunden(Log10(dblXmax))))

            'Xmax auf die nächste kleine Zahl setzen
            'z.B.: 600 ->500
            i = 1
            ' Then walks tenths of that power up to the first one not below dblXmax, e.g. 550 runs
            ' 100, 200 up to 600. An exact 1000 stays 1000.
            Do While (dblLimitXMax / 10) * i < dblXmax
                i = i + 1
            Loop
            dblLimitXMax = (dblLimitXMax / 10) * i
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [LimitXLog]")
        End Try
    End Sub


    Private Sub LimitXLin(ByRef dblLimitXMin As Double, ByRef dblLimitXMax As Double)
        Try
            'dblLimitXMax ist das nächst größte Vielfache von dblXLarge größer dblXmax
            'dblLimitXMin ist das nächst größte Vielfache von dblXLarge kleiner dblXmin

            'Kein Modulo, da nicht gansartig

            If Not blnScaleXLargeShow Then dblLimitXMax = dblXmax : dblLimitXMin = dblXmin : Exit Sub

            ' Without large ticks the raw range is used unsnapped. Otherwise the upper limit is
            ' dblXmax rounded up to a multiple of dblXLarge. Aufrunden already rounds up for
            ' positive values (23 gives 30 with spacing 10), and the correction below handles
            ' negative ones (-23 gives -30, then -20).
            dblLimitXMax = Aufrunden(dblXmax / dblXLarge) * dblXLarge
            ' The lower limit rounds down to a multiple. Negative values already round down (-23
            ' gives -30); positive ones are corrected below (23 gives 30, then 20).
            dblLimitXMin = Aufrunden(dblXmin / dblXLarge) * dblXLarge

            'Wenn nicht genau auf einem Intervallwert, so nächst höheren Intervallwert verwenden
            If dblXmax < 0 And dblLimitXMax <> dblXmax Then dblLimitXMax = dblLimitXMax + dblXLarge
            If dblXmin > 0 And dblLimitXMin <> dblXmin Then dblLimitXMin = dblLimitXMin - dblXLarge

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [LimitXLin]")
        End Try
    End Sub

    Private Sub LimitYLog(ByRef dblLimitYMin As Double, ByRef dblLimitYMax As Double)
        'Exponenten des Wertes Ymax bzw. Ymin bestimmen
        'und den entsprechenden Wert setzen 10^Exponenten
        Dim i As Integer

        Try
            ' Same decade snapping as LimitXLog applied to Y, e.g. a range of 0.2..35 gives limits
            ' 0.1..40.
            dblLimitYMin = 10 ^ CDbl(IIf(Log10(dblYMin) < 0, Aufrunden(Log10(dblYMin)), Int(Log10(dblYMin))))
            dblLimitYMax = 10 ^ CDbl(IIf(Log10(dblYMax) < 0, Fix(Log10(dblYMax)), Aufrunden(Log10(dblYMax))))

            'Ymax auf die nächste kleine Zahl setzen
            'z.B.: 600 ->500

            i = 1
            Do While (dblLimitYMax / 10) * i < dblYMax
                i = i + 1
            Loop
            dblLimitYMax = (dblLimitYMax / 10) * i
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [LimitYLog]")
        End Try
    End Sub

    Private Sub LimitYLin(ByRef dblLimitYMin As Double, ByRef dblLimitYMax As Double)
        Try
            'dblLimitYMax ist das nächst größte Vielfache von dblYLarge größer dblYmax
            'dblLimitYMin ist das nächst größte Vielfache von dblYLarge kleiner dblYmin

            'Kein Modulo, da nicht gansartig
            'Int und Fix 5 wird zu 5 bzw. -5
            If Not blnScaleYLargeShow Then dblLimitYMax = dblYMax : dblLimitYMin = dblYMin : Exit Sub

            ' Same snapping as LimitXLin using dblYLarge, e.g. Y values 0.3..47 with spacing 10
            ' give limits 0..50.
            dblLimitYMax = Aufrunden(dblYMax / dblYLarge) * dblYLarge
            dblLimitYMin = Aufrunden(dblYMin / dblYLarge) * dblYLarge

            'Wenn nicht genau auf einem Intervallwert, so nächst höheren Intervallwert verwenden
            If dblYMax < 0 And dblLimitYMax <> dblYMax Then dblLimitYMax = dblLimitYMax + dblYLarge
            If dblYMin > 0 And dblLimitYMin <> dblYMin Then dblLimitYMin = dblLimitYMin - dblYLarge

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [LimitYLin]")
        End Try
    End Sub

    '**************************************************
    Private Function GetShowValueX(ByVal dblX As Double) As Double
        Return IIf(blnShowNotNegativeXScall, Math.Abs(dblX), dblX)
    End Function

    Private Function GetShowValueY(ByVal dblY As Double) As Double
        Return IIf(blnShowNotNegativeYScall, Math.Abs(dblY), dblY)
    End Function

    '**************************************************
    Private Sub WertebereichX(ByRef g As Graphics, ByRef ymin As Double, ByRef dblRandY As Double, ByRef xmax As Double)
        ' Draws the optional min/max annotation and the axis title for X. ymin is the world y of
        ' the horizontal axis line, while xmax is a raw value that passes through LinToLog.
        Dim x As Double, y As Double, fntDraw As New Font(Font.FontFamily, Font.Size, FontStyle.Italic)
        Dim brDraw As New SolidBrush(Color.Black)
        Dim strText As String
        Try
            If blnRangeXShow Then
                strText = CStr(GetShowValueX(dblXmax))
                Dim pDraw As New Pen(Color.Black, 1)
                ' Range labels are centred horizontally on the data extremes and shifted
                ' vertically by a fifth of the bottom margin minus the text height.
                x = LinToLog(dblXmax) - TextSizeScale(g, strText, fntDraw).Width / 2
                y = ymin + dblRandY / 5 - TextSizeScale(g, strText, fntDraw).Height

                DrawString(g, strText, fntDraw, brDraw, x, y)

                strText = CStr(GetShowValueX(dblXmin))
                x = LinToLog(dblXmin) - TextSizeScale(g, strText, fntDraw).Width / 2
                y = ymin + dblRandY / 5 - TextSizeScale(g, strText, fntDraw).Height
                DrawString(g, strText, fntDraw, brDraw, x, y)
                pDraw.Width = 3
                ' The dots are 2 world units across, so their pixel size follows the scale
                ' factors; the given point is their upper-left corner.
                FillEllipse(g, brDraw, LinToLog(dblXmin), ymin, 2, 2)
                FillEllipse(g, brDraw, LinToLog(dblXmax), ymin, 2, 2)
            End If

            'Beschriftung der X-Achse
            x = LinToLog(xmax) + GetScaleX(5)
            ' The axis title starts 5 pixels beyond the right limit and is raised by half a text
            ' height, so it straddles the axis line.
            y = ymin + TextSizeScale(g, CStr(xmax), fntDraw).Height / 2

            DrawString(g, strXValuesLabel, fntDraw, brDraw, x, y)

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [WertebereichX]")
        End Try
    End Sub

    ''' <summary>
    ''' Y counterpart of WertebereichX. It draws optional min/max labels a fifth of the left margin
    ''' to the right of the axis, and the axis title centred on the axis, 1.5 text heights above the
    ''' upper limit.
    ''' </summary>
    Private Sub WertebereichY(ByRef g As Graphics, ByRef xmin As Double, ByRef dblRandX As Double, ByRef ymax As Double)
        Dim x As Double, y As Double, fntDraw As New Font(Font.FontFamily, Font.Size, FontStyle.Italic)
        Dim brDraw As New SolidBrush(Color.Black), strText As String

        Try
            If blnRangeYShow Then
                Dim pDraw As New Pen(Color.Black, 1)
                x = xmin + dblRandX / 5
                strText = CStr(GetShowValueY(dblYMax))
                y = LinToLog(dblYMax, True) - TextSizeScale(g, strText, fntDraw).Height / 2

                DrawString(g, strText, fntDraw, brDraw, x, y)

                x = xmin + dblRandX / 5
                strText = CStr(GetShowValueY(dblYMin))
                y = LinToLog(dblYMin, True) - TextSizeScale(g, strText, fntDraw).Height / 2

                DrawString(g, strText, fntDraw, brDraw, x, y)
                pDraw.Width = 3
                FillEllipse(g, brDraw, xmin, LinToLog(dblYMin, True), 2, 2)
                FillEllipse(g, brDraw, xmin, LinToLog(dblYMax, True), 2, 2)
            End If

            'Beschriftung der Y-Achse
            x = xmin - TextSizeScale(g, strYValuesLabel, fntDraw).Width / 2
            y = LinToLog(ymax, True) + (TextSizeScale(g, strYValuesLabel, fntDraw).Height) * 1.5

            DrawString(g, strYValuesLabel, fntDraw, brDraw, x, y)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Komponente TCKurve [WertebereichY]")
        End Try
    End Sub

    '**************************************************
    Private Function GetDrawX(ByVal dblX As Double) As Single
        ' Scales from world to pixels without any offset; TranslateTransform supplies the origin.
        GetDrawX = dblX * dblScaleFactorX
    End Function

    Private Function GetDrawY(ByVal dblY As Double) As Single
        GetDrawY = dblY * dblScaleFactorY
    End Function

    Private Function GetScaleX(ByVal dblX As Double) As Single
        ' Converts a pixel length to a world length, e.g. 5 pixels at 2.5 pixels per unit is 2
        ' units.
        GetScaleX = dblX / dblScaleFactorX
    End Function

    Private Function GetScaleY(ByVal dblY As Double) As Single
        GetScaleY = dblY / dblScaleFactorY
    End Function


    Private Sub ScalePicture(ByRef g As Graphics, ByVal dblLeft As Double, ByVal dblTop As Double, _
            ByVal dblRight As Double, ByVal dblBottom As Double)
        ' The factors map the visible world window onto the whole client area, e.g. Width 400 with
        ' left -10 and right 110 gives 400 / 120 ≈ 3.33 pixels per unit. Top is passed above
        ' bottom, so the Y factor stays positive.
        dblScaleFactorX = CSng(Width / (dblRight - dblLeft))
        dblScaleFactorY = CSng(Height / (dblTop - dblBottom))
    End Sub

    Private Sub TranslateTransform(ByRef g As Graphics, ByVal dblLeft As Double, ByVal dblTop As Double)
        ' Shifts the origin so world (left, top) lands at pixel (0, 0). Together with the negated
        ' y in the drawing wrappers, a world point maps to ((x - left) × fx, (top - y) × fy).
        g.TranslateTransform(-1 * GetDrawX(dblLeft), GetDrawY(dblTop))
    End Sub

    Private Sub DrawLine(ByVal g As Graphics, ByVal p As Pen, ByVal x1 As Single, ByVal y1 As Single, _
            ByVal x2 As Single, ByVal y2 As Single)
        ' Negating y turns the y-up world into the y-down device space.
        g.DrawLine(p, GetDrawX(x1), -1 * GetDrawY(y1), GetDrawX(x2), -1 * GetDrawY(y2))
    End Sub


    Private Sub DrawString(ByVal g As Graphics, ByVal strText As String, ByVal fnt As Font, _
               ByVal br As Brush, ByVal x As Single, ByVal y As Single)
        ' The world point becomes the upper-left corner of the text, so the text extends toward
        ' lower world y.
        g.DrawString(strText, fnt, br, GetDrawX(x), -1 * GetDrawY(y))
    End Sub

    Private Sub FillEllipse(ByVal g As Graphics, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        g.FillEllipse(br, GetDrawX(x), -1 * GetDrawY(y), GetDrawX(w), GetDrawY(h))
    End Sub

    Private Function TextSizeDraw(ByRef g As Graphics, ByVal strText As String, _
                  ByVal fnt As Font) As SizeF
        TextSizeDraw = g.MeasureString(strText, fnt)
    End Function

    Private Function TextSizeScale(ByRef g As Graphics, ByVal strText As String, _
            ByVal fnt As Font) As SizeF
        ' Measures in pixels and converts the result to world units with the current factors, so
        ' the result depends on the last ScalePicture call.
        TextSizeScale = g.MeasureString(strText, fnt)
        TextSizeScale.Width = GetScaleX(TextSizeScale.Width)
        TextSizeScale.Height = GetScaleY(TextSizeScale.Height)
    End Function

    '**************************************************
    Private Sub Zeichnen(ByRef g As Graphics)
        ' Computes limits and scaling for one of four axis layouts, then draws axes, ticks,
        ' labels, objects and title. Errors are painted as red text instead of being thrown.
        Dim dblTX As Double, dblTY As Double, i As Integer

        ' Multipliers passed as K to AutoSetXScale and AutoSetYScale until the label text fits
        ' between large ticks.
        Dim intSkal() As Integer = {1, 5, 10, 50, 100, 500, 1000, 5000}
        Dim dblLimitXMin As Double, dblLimitXMax As Double, dblLimitYMin As Double, dblLimitYMax As Double
        Dim dblRandX As Double, dblRandY As Double
        Dim fntBeschriftung As Font, bbrush As SolidBrush
        Dim pDraw As Pen, sngLen As Single
        Try
            bbrush = New SolidBrush(Color.Black)
            pDraw = New Pen(Color.Black, 1)
            'Prüfen ob das Control zu klein ist
            If Height < 50 Or Width < 50 Then
                ' Below 50 pixels in either direction only this warning is drawn.
                DrawString(g, "Skalierung nicht möglich! Control zu klein.", _
                    New Font(Font.FontFamily, 16, FontStyle.Bold), _
                    New SolidBrush(Color.Red), 0, 0)
                Exit Sub
            End If
            'Fall 1 es wird in X und in Y logartimisch dargestellt
            If blnScalXLogarithm And blnScalYLogarithm Then
                'Wenn alle X-Werte < 0 oder 0
                If dblXmin <= 0 Then If Not AutoSetXRange() Then Exit Sub
                'Wenn alle Y-Werte < 0 oder 0
                If dblYMin <= 0 Then If Not AutoSetYRange() Then Exit Sub
                'Exponenten des Wertes Xmax bzw. Xmin besimmen
                LimitXLog(dblLimitXMin, dblLimitXMax)
                'Exponenten des Wertes Ymax bzw. Ymin bestimmen
                LimitYLog(dblLimitYMin, dblLimitYMax)

                ' Margins are 10% of the logarithmic span on each side, e.g. limits 1..1000 span 3
                ' decades, so 0.3 is added at both ends.
                dblRandX = (Log10(dblLimitXMax) - Log10(dblLimitXMin)) * 0.1
                dblRandY = (Log10(dblLimitYMax) - Log10(dblLimitYMin)) * 0.1
                'ScalePicture (g,xmin,ymax,xmax,ymin)
                ScalePicture(g, Log10(dblLimitXMin) - dblRandX, Log10(dblLimitYMax) + dblRandY, _
                    Log10(dblLimitXMax) + dblRandX, Log10(dblLimitYMin) - dblRandY)
                'TranslateTanform(g,x,y, damit löscht man die scale
                TranslateTransform(g, Log10(dblLimitXMin) - dblRandX, Log10(dblLimitYMax) + dblRandY)
                'Achsen auf das Picure zeichnen
                If blnAxisVisible Then
                    pDraw.Color = colAxisColor
                    ' Both axes run along the lower and left limits, in log-space world
                    ' coordinates.
                    DrawLine(g, pDraw, Log10(dblLimitXMin), Log10(dblLimitYMax), Log10(dblLimitXMin), Log10(dblLimitYMin))
                    DrawLine(g, pDraw, Log10(dblLimitXMin), Log10(dblLimitYMin), Log10(dblLimitXMax), Log10(dblLimitYMin))

                    'Achsenbeschriftung der X-Achse
                    WertebereichX(g, Log10(dblLimitYMin), dblRandY, dblLimitXMax)
                    'Achsenbeschriftung der Y-Achse
                    WertebereichY(g, Log10(dblLimitXMin), dblRandX, dblLimitYMax)
                    'Skalierung der Achsen
                    SkaliereXLog(g, dblLimitXMin, dblLimitXMax, Log10(dblLimitYMin), Log10(dblLimitYMax))
                    ' SkaliereXLog gets raw X limits with log-space Y bounds, and SkaliereYLog the
                    ' reverse, matching which axis each routine converts itself.
                    SkaliereYLog(g, Log10(dblLimitXMin), Log10(dblLimitXMax), dblLimitYMin, dblLimitYMax)
                End If
                ' Runs after scaling and translation are in place, whether or not the axes are
                ' visible.
                ZeichneObjekte(g, dblRandX, dblRandY)

                'Fall 2 es wird nur in X logartimisch dargestellt
            ElseIf blnScalXLogarithm Then
                'Wenn alle X-Werte < 0 oder 0
                If dblXmin <= 0 Then If Not AutoSetXRange() Then Exit Sub
                ' Logarithmic X with linear Y: the X limits are snapped to decades first.
                LimitXLog(dblLimitXMin, dblLimitXMax)
                dblRandX = (Log10(dblLimitXMax) - Log10(dblLimitXMin)) * 0.1

                'Ermitteln der Skalierung des Bildes in Weltkoordinaten
                i = 0
                ' Tries K = 1, 5, 10 and so on until a Y label fits. After each failure the Y
                ' limits are snapped to the new dblYLarge and the margins and scale factors are
                ' recomputed, so the next measurement uses them. And does not short-circuit, so
                ' AutoSetYScale also runs on the final pass and its spacing stays in effect.
                Do While Not AutoSetYScale(g, intSkal(i)) And i < intSkal.GetUpperBound(0)
                    i = i + 1
                    'Grenzen für Y-Skalierung auf das nächstgrößere Vielfache
                    'der Skalierung setzen. kein Modulo, da nicht ganzartig
                    LimitYLin(dblLimitYMin, dblLimitYMax)
                    dblRandY = (dblLimitYMax - dblLimitYMin) * 0.1

                    'ScalePicture (g,xmin,ymax,xmax,ymin)
                    ScalePicture(g, Log10(dblLimitXMin) - dblRandX, _
                    dblLimitYMax + dblRandY, Log10(dblLimitXMax) + _
                        dblRandX, dblLimitYMin - dblRandY)
                Loop
                'Grenzen für Y-Skalierung auf das nächstgrößere Vielfache der Skalierung setzen
                'kein Modulo, da nicht ganzartig
                LimitYLin(dblLimitYMin, dblLimitYMax)
                ' Final snapping and scaling with whatever spacing the loop settled on.
                dblRandY = (dblLimitYMax - dblLimitYMin) * 0.1

                'ScalePicture (g,xmin,ymax,xmax,ymin)
                ScalePicture(g, Log10(dblLimitXMin) - dblRandX, _
                dblLimitYMax + dblRandY, Log10(dblLimitXMax) + dblRandX, _
                    dblLimitYMin - dblRandY)
                'TranslateTanform(g,x,y, damit löscht man die scale
                TranslateTransform(g, Log10(dblLimitXMin) - dblRandX, dblLimitYMax + dblRandY)

                'Schreiben von Skalierungsstrichen auf das Picure
                'Fall2a x-Achse entspricht 0, wenn Ymin = 0 oder Ymax = 0
                If blnAxisVisible Then
                    pDraw.Color = colAxisColor
                    DrawLine(g, pDraw, Log10(dblLimitXMin), dblLimitYMax, Log10(dblLimitXMin), dblLimitYMin)
                    ' The horizontal axis goes through y = 0 when the limits include zero and
                    ' ValuesScale is off; otherwise it runs along the lower limit.
                    If dblLimitYMin <= 0 And dblLimitYMax >= 0 And Not blnValuesScale Then
                        DrawLine(g, pDraw, Log10(dblLimitXMin), 0, Log10(dblLimitXMax), 0)
                        WertebereichX(g, 0, dblRandY, dblLimitXMax)
                        'Ansonsten x-Achse entspricht dblLimitYMin
                    Else
                        DrawLine(g, pDraw, Log10(dblLimitXMin), dblLimitYMin, Log10(dblLimitXMax), dblLimitYMin)
                        WertebereichX(g, dblLimitYMin, dblRandY, dblLimitXMax)
                    End If

                    'Wertebereich und Skaliereung der y-Achse
                    WertebereichY(g, Log10(dblLimitXMin), dblRandX, dblLimitYMax)
                    ' Y ticks sit on the left limit, converted to log space.
                    SkaliereYLin(g, Log10(dblLimitXMin), dblLimitYMin, dblLimitYMax, dblRandX)
                    SkaliereXLog(g, dblLimitXMin, dblLimitXMax, dblLimitYMin, dblLimitYMax)
                End If
                ZeichneObjekte(g, dblRandX, dblRandY)

                'Fall 3 es wird nur in Y logartimisch dargestellt
            ElseIf blnScalYLogarithm Then

                'Wenn alle Y-Werte < 0 oder 0
                If dblYMin <= 0 Then If Not AutoSetYRange() Then Exit Sub

                'Exponenten des Wertes Ymax bzw. Ymin bestimmen und den entsprechenden Wert setzen 10^Exponenten
                LimitYLog(dblLimitYMin, dblLimitYMax)

                'Y in weltkoordianten
                dblRandY = (Log10(dblLimitYMax) - Log10(dblLimitYMin)) * 0.1

                'Ermitteln der Skalierung des Bildes in Weltkoordinaten
                'Grenzen für X-Skalierung auf das nächstgrößere Vielfache der Skalierung setzen
                i = 0
                ' Mirror of the previous case: the X spacing is searched while the Y limits are
                ' already decades.
                Do While Not AutoSetXScale(g, intSkal(i)) And i < intSkal.GetUpperBound(0)
                    i = i + 1
                    LimitXLin(dblLimitXMin, dblLimitXMax)
                    dblRandX = (dblLimitXMax - dblLimitXMin) * 0.1
                    'ScalePicture (g,xmin,ymax,xmax,ymin)
                    ScalePicture(g, dblLimitXMin - dblRandX, Log10(dblLimitYMax) + dblRandY, _
                        dblLimitXMax + dblRandX, Log10(dblLimitYMin) - dblRandY)
                Loop
                'Grenzen für X-Skalierung auf das nächstgrößere Vielfache der Skalierung setzen
                'kein Modulo, da nicht ganzartig
                LimitXLin(dblLimitXMin, dblLimitXMax)
                dblRandX = (dblLimitXMax - dblLimitXMin) * 0.1
                'ScalePicture (g,xmin,ymax,xmax,ymin)

                ScalePicture(g, dblLimitXMin - dblRandX, Log10(dblLimitYMax) + dblRandY, _
                    dblLimitXMax + dblRandX, Log10(dblLimitYMin) - dblRandY)
                'TranslateTanform(g,x,y, damit löscht man die scale
                TranslateTransform(g, dblLimitXMin - dblRandX, Log10(dblLimitYMax) + dblRandY)

                'Schreiben von Skalierungsstrichen auf das Picure
                'Fall2a y-Achse entspricht 0, wenn dblXmin = 0 oder dblXmax = 0
                If blnAxisVisible Then
                    ' The horizontal axis runs along the log-space lower limit. The vertical axis
                    ' goes through x = 0 when the X limits include zero and ValuesScale is off.
                    DrawLine(g, pDraw, dblLimitXMin, Log10(dblLimitYMin), dblLimitXMax, Log10(dblLimitYMin))
                    If dblLimitXMin <= 0 And dblLimitXMax >= 0 And Not blnValuesScale Then
                        DrawLine(g, pDraw, 0, Log10(dblLimitYMax), 0, Log10(dblLimitYMin))
                        'Wertebereich und beschriftung der y-achse
                        WertebereichY(g, 0, dblRandX, dblLimitYMax)
                    Else   'Ansonsten y-Achse entspricht dblLimitXMin
                        DrawLine(g, pDraw, dblLimitXMin, dblLimitYMax, dblLimitXMin, dblLimitYMin)
                        WertebereichY(g, dblLimitXMin, dblRandX, dblLimitYMax)
                    End If
                    WertebereichX(g, Log10(dblLimitYMin), dblRandY, dblLimitXMax)
                    'Skalierung der Achsen
                    SkaliereYLog(g, dblLimitXMin, dblLimitXMax, dblLimitYMin, dblLimitYMax)
                    SkaliereXLin(g, dblLimitXMin, dblLimitXMax, Log10(dblLimitYMin), dblRandY)
                End If
                ZeichneObjekte(g, dblRandX, dblRandY)

                'Fall 4 es wird nicht logartimisch dargestellt
            Else
                ' Fully linear. The Y limits are snapped with the current spacing first, so the X
                ' search has a vertical scale to measure against. Then the X and Y spacings are
                ' searched in turn with the same retry scheme.
                i = 0
                'Grenzen für Y-Skalirung auf das nächstgrößere Vielfache der Skalierung setzen
                LimitYLin(dblLimitYMin, dblLimitYMax)
                dblRandY = (dblLimitYMax - dblLimitYMin) * 0.1

                'Grenzen für X-Skalirung auf das nächstgrößere Vielfache der Skalierung setzen
                Do While Not AutoSetXScale(g, intSkal(i)) And i < intSkal.GetUpperBound(0)
                    i = i + 1
                    LimitXLin(dblLimitXMin, dblLimitXMax)
                    dblRandX = (dblLimitXMax - dblLimitXMin) * 0.1

                    'ScalePicture (g,xmin,ymax,xmax,ymin)
                    ScalePicture(g, dblLimitXMin - dblRandX, dblLimitYMax + dblRandY, _
                        dblLimitXMax + dblRandX, dblLimitYMin - dblRandY)
                Loop
                LimitXLin(dblLimitXMin, dblLimitXMax)
                dblRandX = (dblLimitXMax - dblLimitXMin) * 0.1
                ' The X limits are fixed before the Y search, so the Y retries only change the
                ' vertical factor.
                ScalePicture(g, dblLimitXMin - dblRandX, dblLimitYMax + dblRandY, _
                    dblLimitXMax + dblRandX, dblLimitYMin - dblRandY)

                'Grenzen für Y-Skalierung auf das nächstgrößere Vielfache der Skalierung setzen
                i = 0
                Do While Not AutoSetYScale(g, intSkal(i)) And i < intSkal.GetUpperBound(0)
                    i = i + 1
                    LimitYLin(dblLimitYMin, dblLimitYMax)
                    dblRandY = (dblLimitYMax - dblLimitYMin) * 0.1

                    'ScalePicture (g,xmin,ymax,xmax,ymin)
                    ScalePicture(g, dblLimitXMin - dblRandX, dblLimitYMax + dblRandY, _
                        dblLimitXMax + dblRandX, dblLimitYMin - dblRandY)
                Loop

                'Grenzen für Y-Skalierung auf das nächstgrößere Vielfache der Skalierung setzen
                'kein Modulo, da nicht ganzartig
                LimitYLin(dblLimitYMin, dblLimitYMax)
                dblRandY = (dblLimitYMax - dblLimitYMin) * 0.1
                pDraw.Color = colAxisColor

                'ScalePicture (g,xmin,ymax,xmax,ymin)
                ScalePicture(g, dblLimitXMin - dblRandX, dblLimitYMax + dblRandY, _
                dblLimitXMax + dblRandX, dblLimitYMin - dblRandY)
                'TranslateTanform(g,x,y, damit löscht man die scale
                TranslateTransform(g, dblLimitXMin - dblRandX, dblLimitYMax + dblRandY)

                'Schreiben von Skalierungsstrichen auf das Picure
                If blnAxisVisible Then
                    'Y-eintrag in der Achse 
                    'Fall2a y-Achse entspricht 0, wenn Xmin = 0 oder Xmax = 0

                    If dblLimitXMin <= 0 And dblLimitXMax >= 0 And Not blnValuesScale Then
                        ' The Y axis and its ticks go through x = 0 when the X limits span zero.
                        ' With ValuesScale on they move to the left limit, and when neither holds
                        ' no Y axis is drawn.
                        DrawLine(g, pDraw, 0, dblLimitYMax, 0, dblLimitYMin)
                        'Wertebereich und beschriftung der y-achse
                        WertebereichY(g, 0, dblRandX, dblLimitYMax)
                        SkaliereYLin(g, 0, dblLimitYMin, dblLimitYMax, dblRandX)
                        'Ansonsten y-Achse entspricht dblLimitxMin
                    ElseIf blnValuesScale Then
                        'Beschriftung der Y-Achse und Skaliereung
                        DrawLine(g, pDraw, dblLimitXMin, dblLimitYMax, dblLimitXMin, dblLimitYMin)
                        WertebereichY(g, dblLimitXMin, dblRandX, dblLimitYMax)
                        SkaliereYLin(g, dblLimitXMin, dblLimitYMin, dblLimitYMax, dblRandX)
                    End If
                    'X-eintrag in der Achse
                    'Fall2a x-Achse entspricht 0, wenn Ymin = 0 oder Ymax = 0
                    If dblLimitYMin <= 0 And dblLimitYMax >= 0 And Not blnValuesScale Then
                        'Beschriftung der X-Achse und Skaliereung
                        DrawLine(g, pDraw, dblLimitXMin, 0, dblLimitXMax, 0)
                        ' Same three-way choice for the X axis, based on the Y limits, with 0
                        ' passed to the tick routine as the axis line.
                        WertebereichX(g, 0, dblRandY, dblLimitXMax)
                        SkaliereXLin(g, dblLimitXMin, dblLimitXMax, 0, dblRandY)

                    ElseIf blnValuesScale Then
                        DrawLine(g, pDraw, dblLimitXMin, dblLimitYMin, dblLimitXMax, dblLimitYMin)
                        WertebereichX(g, dblLimitYMin, dblRandY, dblLimitXMax)
                        SkaliereXLin(g, dblLimitXMin, dblLimitXMax, dblLimitYMin, dblRandY)
                    End If
                End If
                ' Runs after the final scaling and translation, whether or not the axes were
                ' drawn.
                ZeichneObjekte(g, dblRandX, dblRandY)
            End If

            'Beschriftung der Control
            fntBeschriftung = New Font(Font.FontFamily, Font.Size, FontStyle.Regular)
            ' Title x: the left edge of the world window plus half the client width in world
            ' units, minus half the text width, which centres the title over the control.
            dblTX = (LinToLog(dblLimitXMin) - dblRandX + GetScaleX(Me.Width / 2) - _
                    TextSizeScale(g, strBeschriftung, fntBeschriftung).Width / 2)
            sngLen = TextSizeScale(g, strBeschriftung, fntBeschriftung).Height
            ' Title y: above the data maximum, after LinToLog, by one text height plus half of
            ' what remains of the top margin.
            dblTY = LinToLog(dblYMax, True) + sngLen + (dblRandY - sngLen) / 2
            DrawString(g, strBeschriftung, fntBeschriftung, bbrush, dblTX, dblTY)

        Catch ex As Exception
            ' Exceptions are painted as red text at world (0, 0) rather than shown in a message
            ' box.
            DrawString(g, ex.ToString, New Font(Font.FontFamily, 16, FontStyle.Bold), _
                         New SolidBrush(Color.Red), 0, 0)
        End Try
    End Sub

    '**************************************************
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The container isolates the translation Zeichnen applies, so EndContainer restores the
        ' original transform for anything else painted on the same Graphics.
        Dim gc As GraphicsContainer = e.Graphics.BeginContainer
        ' Base painting runs first, so the chart is drawn on top of it.
        MyBase.OnPaint(e)
        Zeichnen(e.Graphics)
        e.Graphics.EndContainer(gc)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseMoveControl(Me, e)
        MyBase.OnMouseMove(e)
    End Sub
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        RaiseEvent ClickControl(Me, e)
        MyBase.OnClick(e)
    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        ' Limits and scale factors depend on Width and Height, so a resize forces a full repaint.
        Me.Redraw()
        MyBase.OnResize(e)
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        ' Runs the AxisColor setter once, so colHeller is derived from the initial or designer-set
        ' axis colour before painting.
        AxisColor = colAxisColor
        MyBase.OnHandleCreated(e)
    End Sub

    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        BackColor = BackColor
        MyBase.OnBackColorChanged(e)
    End Sub

End Class
