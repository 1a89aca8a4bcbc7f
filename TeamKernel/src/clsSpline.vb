' Builds a parametric natural cubic spline through a list of X/Y points and reads values off it in
' either direction. The constructor stores the points and their cumulative chord length in adblQ,
' then Init runs CreateSpline once for X and once for Y, both against that chord-length parameter;
' CreateSpline builds the tridiagonal system for the interior second-order coefficients and solves
' it with TridiagonalMatrix. To get Y for a given X (or X for a given Y), CalcY/CalcX pick a
' segment, PegasusMethode inverts that segment's cubic to find the chord-length offset, and the
' other coordinate's cubic is evaluated at that offset. Interpolation_X2Y and Interpolation_Y2X
' fill output arrays with 20 steps per segment through these routines, and Valid reports whether
' the constructor's Init call succeeded.
Option Strict On
Option Explicit On 

Public Class clsSpline
    ''' <summary>
    ''' Unchanged copies of the constructor input; the spline itself is built from adblX/adblY, not
    ''' from these.
    ''' </summary>
    Public adblXOrig() As Double
    Public adblYOrig() As Double
    ''' <summary>
    ''' Set only by the constructor from Init's result; calling Init again later recomputes the
    ''' coefficients but leaves this flag as it was.
    ''' </summary>
    Private blnValid As Boolean

    Public adblQ() As Double 'Kettenlaenge zwischen kontrollpunkten
    ''' <summary>
    ''' Control points the spline passes through; the constructor keeps every input point, so these
    ''' match the Orig arrays, including repeated points.
    ''' </summary>
    Public adblX() As Double
    Public adblY() As Double

    ''' <summary>
    ''' Per-segment cubic coefficients: on segment i, X(t) = adblX(i) + BX(i)*t + CX(i)*t^2 +
    ''' DX(i)*t^3, with t the chord-length offset from adblQ(i), running from 0 to adblQ(i+1) -
    ''' adblQ(i); the Y arrays work the same way. CX(last) and CY(last) stay 0 as the natural end
    ''' condition.
    ''' </summary>
    Public adblBX() As Double
    Public adblCX() As Double
    Public adblDX() As Double
    Public adblBY() As Double
    Public adblCY() As Double
    Public adblDY() As Double

    ''' <summary>
    ''' adblYInit must have at least as many elements as adblXInit. Example: points (0,0), (3,4),
    ''' (3,10) give adblQ = 0, 5, 11.
    ''' </summary>
    Public Sub New(ByVal adblXInit() As Double, ByVal adblYInit() As Double)
        Dim i As Integer
        Dim j As Integer
        Dim blnVar As Boolean


        ' A single point cannot form a segment, so the object is left with no arrays and Valid
        ' False.
        If adblXInit.GetUpperBound(0) = 0 Then Exit Sub


        ReDim adblYOrig(adblXInit.GetUpperBound(0)), adblXOrig(adblXInit.GetUpperBound(0))

        j = 0
        For i = 0 To adblXInit.GetUpperBound(0)

            adblXOrig(i) = adblXInit(i)
            adblYOrig(i) = adblYInit(i)

            blnVar = True
            If blnVar Then
                ' blnVar is always True here, so each point is appended; ReDim Preserve grows the
                ' three arrays together so they always share one upper bound.
                ReDim Preserve adblX(j), adblY(j), adblQ(j)
                adblX(j) = adblXOrig(i)
                adblY(j) = adblYOrig(i)
                If j = 0 Then
                    adblQ(0) = 0
                Else
                    ' Cumulative straight-line distance between consecutive points; a repeated
                    ' point adds 0 and yields a zero-length interval, which CreateSpline skips
                    ' when computing b and d.
                    adblQ(j) = adblQ(j - 1) + Math.Sqrt((adblX(j) - adblX(j - 1)) ^ 2 + (adblY(j) - adblY(j - 1)) ^ 2)
                End If

                j = j + 1
            End If
        Next


        ' Both coordinate splines share adblQ as parameter, which lets the curve double back in X
        ' or Y.
        blnValid = Init()

    End Sub


    Public ReadOnly Property Valid() As Boolean
        Get
            Valid = blnValid
        End Get
    End Property


    ''' <summary>
    ''' Returns False if either coordinate's spline could not be built; the coefficient arrays are
    ''' redimensioned (cleared) first, so a failed run leaves partly filled coefficients.
    ''' </summary>
    Public Function Init() As Boolean

        Dim intNmax As Integer

        intNmax = UBound(adblX)

        ReDim adblBX(intNmax), adblCX(intNmax), adblDX(intNmax), adblBY(intNmax), adblCY(intNmax), adblDY(intNmax)


        Init = False

        ' intNmax is the number of segments; X is built first, and Y is only built if X succeeded.
        If Not CreateSpline(adblQ, adblX, adblBX, adblCX, adblDX, intNmax) Then Exit Function
        If Not CreateSpline(adblQ, adblY, adblBY, adblCY, adblDY, intNmax) Then Exit Function

        Init = True

    End Function

    ''' <summary>
    ''' n is the number of segments (last knot index). On success bs, cs and dS hold b, c and d of
    ''' each segment; an exception is reported through AppError and leaves the result False.
    ''' </summary>
    Public Function CreateSpline(ByRef T() As Double, ByRef y() As Double, ByRef bs() As Double, ByRef cs() As Double, ByRef dS() As Double, Optional ByRef n As Integer = 0) As Boolean
        Dim a() As Double
        Dim b() As Double
        Dim c() As Double
        Dim d() As Double
        Dim x() As Double
        Dim h() As Double
        Dim i As Integer

        If n = 0 Then n = UBound(d)

        ' The system has one unknown per interior knot, i.e. n-1 unknowns at indexes 0..n-2; for n
        ' = 1 these become empty arrays and no system is solved.
        ReDim a(n - 2), b(n - 2), c(n - 2), d(n - 2), x(n - 2)
        ReDim h(n - 1)

        Try
            'Lineares Gleichungssystem aufstellen
            For i = 0 To n - 1
                ' Interval lengths in chord-length units; with adblQ = 0, 5, 11 this gives h = 5,
                ' 6.
                h(i) = T(i + 1) - T(i)
            Next


            For i = 0 To n - 2
                ' Row i couples c(i), c(i+1), c(i+2) of the natural spline: b is the sub-diagonal
                ' h(i), d the diagonal 2(h(i)+h(i+1)), c the super-diagonal h(i+1). Example with h
                ' = 5, 6: d(0) = 22.
                d(i) = 2 * (h(i) + h(i + 1))
                c(i) = h(i + 1)
                b(i) = h(i)
                ' A zero-length interval would divide by zero, so its right-hand side is forced to
                ' 0. Example for X = 0, 3, 3: a(0) = 3/6*0 - 3/5*3 = -1.8, giving c(1) = -1.8/22 ≈
                ' -0.082.
                If (h(i + 1) = 0) Or (h(i) = 0) Then
                    a(i) = 0
                Else
                    a(i) = 3 / h(i + 1) * (y(i + 2) - y(i + 1)) - 3 / h(i) * (y(i + 1) - y(i))
                End If
            Next

            'Gleichungssystem mit hilfe von Gauss loesen
            If n < 2 OrElse Me.TridiagonalMatrix(a, b, c, d, x, n - 2) = True Then

                'Loesung des Gleichungssystem in cs eintragen
                cs(0) = 0
                ' Solution x(k) belongs to knot k+1; cs(0) here and cs(n) from the ReDim in Init
                ' both stay 0 (natural end conditions).
                For i = 1 To n - 1
                    cs(i) = x(i - 1)
                Next i

                'Koeffizient der Spline funktionen
                For i = 0 To n - 2
                    ' Standard natural-spline relations: b from the secant slope corrected by the
                    ' curvature terms, d from the change of c over the interval; zero-length
                    ' intervals keep b and d at 0.
                    If h(i) <> 0 Then
                        bs(i) = (y(i + 1) - y(i)) / h(i) - h(i) / 3 * (cs(i + 1) + 2 * cs(i))
                        dS(i) = (cs(i + 1) - cs(i)) / 3 / h(i)
                    End If
                Next i

                ' The last segment is handled separately because its right-hand c is the fixed 0.
                ' For a single segment with h = 5 from X = 0 to 3, bs = 0.6 and dS = 0, i.e. a
                ' straight line.
                If h(n - 1) <> 0 Then
                    bs(n - 1) = (y(n) - y(n - 1)) / h(n - 1) - h(n - 1) / 3 * 2 * cs(n - 1)
                    dS(n - 1) = -cs(n - 1) / 3 / h(n - 1)
                End If
            Else
                CreateSpline = False
                Exit Function

            End If

            CreateSpline = True

        Catch ex As System.Exception
            AppError.Message(ex, True)


        End Try
    End Function


    ''' <summary>
    ''' Outputs 20 steps per segment: X evenly spaced inside each segment, Y solved through CalcY.
    ''' Returns False without touching the outputs when the spline is not valid.
    ''' </summary>
    Public Function Interpolation_X2Y(ByRef adblXRet() As Double, ByRef adblYRet() As Double) As Boolean
       ' Returns a series of X/Y Values calculated from X as given by  n points (n being an integer, stored in array adblX)
        Dim i As Integer
        Dim intNew As Integer
        Dim z As Double
        Dim j As Integer

        If blnValid = False Then Exit Function


        Try

            ' With two points the outputs are simply assigned the object's own adblX/adblY arrays
            ' (array assignment copies the reference), so changes by the caller affect this
            ' object; Exit Function here leaves the result False.
            If UBound(adblX) <= 1 Then
                ReDim adblYRet(UBound(adblX))
                ReDim adblXRet(UBound(adblX))
                adblYRet = adblY
                adblXRet = adblX
                Exit Function
            End If

            ' Example: 3 points (2 segments) give indexes 0..40, 41 values, with the knots at 0,
            ' 20 and 40.
            intNew = 20 * UBound(adblX)

            ReDim adblYRet(intNew)
            ReDim adblXRet(intNew)

            ' The last knot only writes its own entry; the 19 intermediate steps exist only for
            ' segments that have a following point.
            For i = 0 To UBound(adblX)
                adblYRet(20 * i) = adblY(i)
                adblXRet(20 * i) = adblX(i)

                If i <> UBound(adblY) Then
                    z = (adblX(i + 1) - adblX(i)) / 20
                    ' Example: X from 0 to 3 gives z = 0.15, so the step at j = 1 is X = 0.15; the
                    ' segment index i is passed so CalcY does not search for it.
                    For j = 1 To 19
                        adblXRet(20 * i + j) = adblX(i) + z * j
                        adblYRet(20 * i + j) = CalcY(adblXRet(20 * i + j), i)
                    Next j
                End If
            Next i

            Interpolation_X2Y = True

        Catch ex As System.Exception
            MsgBox(ex.ToString)

        End Try

    End Function
    ''' <summary>
    ''' Mirror of Interpolation_X2Y: Y is stepped evenly inside each segment and X is found through
    ''' CalcX, with the same two-point shortcut and output sizes.
    ''' </summary>
    Public Function Interpolation_Y2X(ByRef adblXRet() As Double, ByRef adblYRet() As Double) As Boolean
       ' Returns a series of X/Y Values calculated from Y as given by  n points (n being an integer, stored in array adblX)
        Dim i As Integer
        Dim intNew As Integer
        Dim z As Double
        Dim j As Integer

        If blnValid = False Then Exit Function


        Try

            If UBound(adblX) <= 1 Then
                ReDim adblYRet(UBound(adblX))
                ReDim adblXRet(UBound(adblX))
                adblYRet = adblY
                adblXRet = adblX
                Exit Function
            End If

            intNew = 20 * UBound(adblX)

            ReDim adblYRet(intNew)
            ReDim adblXRet(intNew)

            For i = 0 To UBound(adblY)
                adblYRet(20 * i) = adblY(i)
                adblXRet(20 * i) = adblX(i)

                If i <> UBound(adblY) Then
                    ' Step size on the Y axis for this segment; if Y does not change, all 19 steps
                    ' repeat the start value.
                    z = (adblY(i + 1) - adblY(i)) / 20
                    For j = 1 To 19
                        adblYRet(20 * i + j) = adblY(i) + z * j
                        adblXRet(20 * i + j) = CalcX(adblYRet(20 * i + j), i)
                    Next j
                End If
            Next i

            Interpolation_Y2X = True

        Catch ex As System.Exception
            MsgBox(ex.ToString)

        End Try

    End Function
    ''' <summary>
    ''' Evaluates Y for dblX on a segment chosen by the caller instead of searching for it. If
    ''' PegasusMethode finds no offset it sets it to 0, so the result falls back to the segment's
    ''' start value adblY(idx).
    ''' </summary>
    Public Function CalcY(ByRef dblX As Double, ByVal intXidxVor As Integer) As Double
        Dim dblQ As Double
        Dim intNmax As Integer
        Dim dblQlocal As Double
        Dim dblQvor As Double
        Dim idx As Integer


        idx = intXidxVor
        Try
            CalcY = 0
            dblQ = dblX

            intNmax = UBound(adblQ)
            Select Case idx
                ' Index -1 or the last knot index has no segment after it, so the endpoint value
                ' is returned as is.
                Case -1, intNmax
                    'extrapolation
                    CalcY = adblY(Math.Max(idx, 0))
                Case 0
                    ' adblQ(0) is 0, so adblQ(1) is already the length of the first segment.
                    PegasusMethode(adblX(idx), adblBX(idx), adblCX(idx), adblDX(idx), dblQ, adblQ(1), dblQlocal)
                    CalcY = adblY(idx) + dblQlocal * (adblBY(idx) + dblQlocal * (adblCY(idx) + dblQlocal * adblDY(idx)))
                Case Else
                    ' Solve X-spline(t) = dblX for t in [0, segment length], then evaluate the Y
                    ' cubic at t in Horner form.
                    PegasusMethode(adblX(idx), adblBX(idx), adblCX(idx), adblDX(idx), dblQ, adblQ(idx + 1) - adblQ(idx), dblQlocal)
                    CalcY = adblY(idx) + dblQlocal * (adblBY(idx) + dblQlocal * (adblCY(idx) + dblQlocal * adblDY(idx)))
            End Select


        Catch ex As System.Exception
            AppError.Message(ex, True)
        End Try
    End Function
    ''' <summary>
    ''' Mirror of the indexed CalcY: inverts the Y cubic of segment idx and evaluates the X cubic at
    ''' the offset found.
    ''' </summary>
    Public Function CalcX(ByRef dblY As Double, ByVal intYidxVor As Integer) As Double
        Dim dblQ As Double
        Dim intNmax As Integer
        Dim dblQlocal As Double
        Dim dblQvor As Double
        Dim idx As Integer

        idx = intYidxVor
        Try
            CalcX = 0
            dblQ = dblY

            intNmax = UBound(adblQ)
            Select Case idx
                Case -1, intNmax
                    'extrapolation
                    CalcX = adblX(Math.Max(idx, 0))
                Case 0
                    PegasusMethode(adblY(idx), adblBY(idx), adblCY(idx), adblDY(idx), dblQ, adblQ(1), dblQlocal)
                    CalcX = adblX(idx) + dblQlocal * (adblBX(idx) + dblQlocal * (adblCX(idx) + dblQlocal * adblDX(idx)))
                Case Else
                    PegasusMethode(adblY(idx), adblBY(idx), adblCY(idx), adblDY(idx), dblQ, adblQ(idx + 1) - adblQ(idx), dblQlocal)
                    CalcX = adblX(idx) + dblQlocal * (adblBX(idx) + dblQlocal * (adblCX(idx) + dblQlocal * adblDX(idx)))
            End Select


        Catch ex As System.Exception
            AppError.Message(ex, True)
        End Try
    End Function
    ''' <summary>
    ''' Searches the segment containing dblX, assuming X is monotonic along the points; values
    ''' beyond the first or last point return the end Y value instead of extrapolating.
    ''' </summary>
    Public Function CalcY(ByRef dblX As Double) As Double

        Dim intNmax As Integer
        Dim i As Integer
        Dim dblQ As Double
        Dim dblQlocal As Double   'Anteil zwischen 2 kontrollpunkten
        Dim idxInside As Integer


        Try
            CalcY = 0

            With Me
                dblQ = dblX
                intNmax = UBound(.adblQ)
                ' Direction is decided only from the first and last X; points in between are
                ' assumed to follow it.
                If .adblX(intNmax) >= .adblX(0) Then
                    'spline monoton steigend x(z)
                    idxInside = intNmax - 1
                    ' Default is the last segment; otherwise the first segment whose end X exceeds
                    ' dblX. Example with X = 0, 3, 7: dblX = 2 gives segment 0, dblX = 5 and dblX
                    ' = 9 give segment 1.
                    For i = 0 To intNmax - 2
                        If dblQ < .adblX(i + 1) Then
                            idxInside = i
                            Exit For
                        End If
                    Next i
                    ' Select Case takes the first matching case, so with only one segment (intNmax
                    ' = 1) Case 0 handles both ends and only the lower-end clamp is applied.
                    Select Case idxInside
                        Case 0
                            'either the first spline or extrapolation
                            If dblQ >= .adblX(0) Then
                                PegasusMethode(.adblX(idxInside), .adblBX(idxInside), .adblCX(idxInside), .adblDX(idxInside), dblQ, .adblQ(1), dblQlocal)
                            Else
                                CalcY = .adblY(0)
                                Exit Function
                            End If
                        ' Example with X = 0, 3, 7: dblX = 9 lies past X(2) and returns Y(2).
                        Case intNmax - 1
                            'either the last spline or extrapolation
                            If dblQ <= .adblX(intNmax) Then
                                PegasusMethode(.adblX(idxInside), .adblBX(idxInside), .adblCX(idxInside), .adblDX(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                            Else
                                CalcY = .adblY(intNmax)
                                Exit Function
                            End If
                        Case Else
                            'inner splines
                            PegasusMethode(.adblX(idxInside), .adblBX(idxInside), .adblCX(idxInside), .adblDX(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                    End Select

                    ' dblQlocal is the chord-length offset inside the segment, so both coordinates
                    ' are taken at the same point of the curve.
                    CalcY = .adblY(idxInside) + dblQlocal * (.adblBY(idxInside) + dblQlocal * (.adblCY(idxInside) + dblQlocal * .adblDY(idxInside)))
                Else
                    'spline monoton fallend x(z)
                    idxInside = 0
                    ' For falling X, scanning down from the last interior knot finds the highest i
                    ' with dblX < X(i). Example with X = 10, 6, 2: dblX = 4 gives segment 1, dblX
                    ' = 8 leaves segment 0, dblX = 1 gives segment 1 and is then clamped to Y(2).
                    For i = intNmax - 1 To 1 Step -1
                        If dblQ < .adblX(i) Then
                            idxInside = i
                            Exit For
                        End If
                    Next i
                    ' Same case order and clamping as the rising branch, with the comparisons
                    ' reversed.
                    Select Case idxInside
                        Case 0
                            'either the first spline or extrapolation
                            If dblQ <= .adblX(0) Then
                                PegasusMethode(.adblX(idxInside), .adblBX(idxInside), .adblCX(idxInside), .adblDX(idxInside), dblQ, .adblQ(1), dblQlocal)
                            Else
                                CalcY = .adblY(0)
                                Exit Function
                            End If
                        Case intNmax - 1
                            'either the last spline or extrapolation
                            If dblQ >= .adblX(intNmax) Then
                                PegasusMethode(.adblX(idxInside), .adblBX(idxInside), .adblCX(idxInside), .adblDX(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                            Else
                                CalcY = .adblY(intNmax)
                                Exit Function
                            End If
                        Case Else
                            'inner splines
                            PegasusMethode(.adblX(idxInside), .adblBX(idxInside), .adblCX(idxInside), .adblDX(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                    End Select

                    CalcY = .adblY(idxInside) + dblQlocal * (.adblBY(idxInside) + dblQlocal * (.adblCY(idxInside) + dblQlocal * .adblDY(idxInside)))
                End If
            End With
        Catch ex As System.Exception
            AppError.Message(ex, True)
        End Try

    End Function
    Public Function CalcX(ByRef dblY As Double) As Double

        Dim intNmax As Integer
        Dim i As Integer
        Dim dblQ As Double
        Dim dblQlocal As Double   'Anteil zwischen 2 kontrollpunkten
        Dim idxInside As Integer


        Try
            CalcX = 0

            With Me
                dblQ = dblY
                intNmax = UBound(.adblQ)
                ' Same segment search as the one-argument CalcY, run on the Y values; the result
                ' comes from the X cubic.
                If .adblY(intNmax) >= .adblY(0) Then
                    'spline monoton steigend x(y)
                    idxInside = intNmax - 1
                    For i = 0 To intNmax - 2
                        If dblQ < .adblY(i + 1) Then
                            idxInside = i
                            Exit For
                        End If
                    Next i
                    Select Case idxInside
                        Case 0
                            'either the first spline or extrapolation
                            If dblQ >= .adblY(0) Then
                                PegasusMethode(.adblY(idxInside), .adblBY(idxInside), .adblCY(idxInside), .adblDY(idxInside), dblQ, .adblQ(1), dblQlocal)
                            Else
                                CalcX = .adblX(0)
                                Exit Function
                            End If
                        Case intNmax - 1
                            'either the last spline or extrapolation
                            If dblQ <= .adblY(intNmax) Then
                                PegasusMethode(.adblY(idxInside), .adblBY(idxInside), .adblCY(idxInside), .adblDY(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                            Else
                                CalcX = .adblX(intNmax)
                                Exit Function
                            End If
                        Case Else
                            'inner splines
                            PegasusMethode(.adblY(idxInside), .adblBY(idxInside), .adblCY(idxInside), .adblDY(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                    End Select

                    CalcX = .adblX(idxInside) + dblQlocal * (.adblBX(idxInside) + dblQlocal * (.adblCX(idxInside) + dblQlocal * .adblDX(idxInside)))

                Else
                    'spline monoton fallend x(y)
                    idxInside = 0
                    ' Falling-Y search, mirroring the falling-X branch of CalcY.
                    For i = intNmax - 1 To 1 Step -1
                        If dblQ < .adblY(i) Then
                            idxInside = i
                            Exit For
                        End If
                    Next i
                    Select Case idxInside
                        Case 0
                            'either the first spline or extrapolation
                            If dblQ <= .adblY(0) Then
                                PegasusMethode(.adblY(idxInside), .adblBY(idxInside), .adblCY(idxInside), .adblDY(idxInside), dblQ, .adblQ(1), dblQlocal)
                            Else
                                CalcX = .adblX(0)
                                Exit Function
                            End If
                        Case intNmax - 1
                            'either the last spline or extrapolation
                            If dblQ >= .adblY(intNmax) Then
                                PegasusMethode(.adblY(idxInside), .adblBY(idxInside), .adblCY(idxInside), .adblDY(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                            Else
                                CalcX = .adblX(intNmax)
                                Exit Function
                            End If
                        Case Else
                            'inner splines
                            PegasusMethode(.adblY(idxInside), .adblBY(idxInside), .adblCY(idxInside), .adblDY(idxInside), dblQ, .adblQ(idxInside + 1) - .adblQ(idxInside), dblQlocal)
                    End Select

                    CalcX = .adblX(idxInside) + dblQlocal * (.adblBX(idxInside) + dblQlocal * (.adblCX(idxInside) + dblQlocal * .adblDX(idxInside)))
                End If
            End With
        Catch ex As System.Exception
            AppError.Message(ex, True)
        End Try
    End Function


    ''' <summary>
    ''' Thomas algorithm for a tridiagonal system: b is the sub-diagonal (b(0) unused), d the
    ''' diagonal, c the super-diagonal (c(n) unused), a the right-hand side, x the solution; n is
    ''' the last index. Returns False on a zero pivot or an exception.
    ''' </summary>
    Private Function TridiagonalMatrix(ByRef a() As Double, ByRef b() As Double, ByRef c() As Double, ByRef d() As Double, ByRef x() As Double, Optional ByRef n As Integer = 0) As Boolean
        Dim alpha() As Double
        Dim beta() As Double
        Dim h() As Double
        Dim z() As Double
        Dim i As Integer

        Try
            If n = 0 Then n = UBound(d)
            ReDim alpha(n), beta(n), h(n), z(n)

            ' alpha holds the pivots of the LU split and h the normalised super-diagonal
            ' c(i)/alpha(i).
            alpha(0) = d(0)

            If alpha(0) = 0 Then

                'Matrix ist unbrauchbar fuer weitere berechnungen
            Else

                h(0) = c(0) / alpha(0)

                For i = 1 To n - 1
                    ' Eliminates the sub-diagonal; a zero pivot would make the following divisions
                    ' impossible, so the solve stops.
                    alpha(i) = d(i) - b(i) * h(i - 1)
                    If alpha(i) = 0 Then
                        GoTo MatrixUnbrauchbar

                    Else
                        h(i) = c(i) / alpha(i)
                    End If

                Next i

                ' The last pivot gets no h value because the last row has no super-diagonal.
                If n > 0 Then alpha(n) = d(n) - b(n) * h(n - 1)

                ' Forward substitution with the lower factor; for a single unknown this alone
                ' gives x(0) = a(0)/d(0).
                z(0) = a(0) / alpha(0)
                For i = 1 To n
                    z(i) = (a(i) - b(i) * z(i - 1)) / alpha(i)

                Next i

                x(n) = z(n)

                ' Back substitution with the unit upper factor, from the last unknown down.
                For i = n - 1 To 0 Step -1
                    x(i) = z(i) - h(i) * x(i + 1)
                Next i

                TridiagonalMatrix = True
                Exit Function

            End If

' Reached when the first pivot is 0 or through the GoTo on a later zero pivot.
MatrixUnbrauchbar:
            TridiagonalMatrix = False
            Exit Function

        Catch ex As System.Exception
            TridiagonalMatrix = False
            AppError.Message(ex, True)

        End Try
    End Function
    ''' <summary>
    ''' Finds x in [0, x_max] with a + b*x + c*x^2 + d*x^3 = y by the Pegasus variant of regula
    ''' falsi and writes it to x. Returns False with x = 0 when x_max is 0 or f has the same sign at
    ''' both ends; ByRef arguments other than x are not changed.
    ''' </summary>
    Public Function PegasusMethode(ByRef a As Double, ByRef b As Double, ByRef c As Double, ByRef d As Double, ByRef y As Double, ByRef x_max As Double, ByRef x As Double) As Boolean
        'Suche einer Lösung für  Funktion:   f(x)-y=0
        Dim dblA As Double
        Dim dblB As Double
        Dim dblBneu As Double
        Dim dblC As Double
        Dim dblDifab As Double
        Dim intI As Integer
        Dim j As Double
        Dim fc As Double
        Dim fa As Double
        Dim fb As Double


        Try
            PegasusMethode = True

            ' A zero-length segment has no interval to search.
            If x_max = 0 Then
                x = 0
                PegasusMethode = False
                Exit Function
            End If

            '**** Startwerte festlegen
            dblA = 0    'mindestens obere grenze festlegen
            ' The bracket is [dblA, dblB]; dblC holds f(dblA) and fc holds f(dblB), starting with
            ' f(0) = a - y.
            dblB = x_max
            dblC = a - y

            '**** Prüfen auf einschliessung
            fc = a + dblB * (b + dblB * (c + dblB * d)) - y
            ' An end whose residual is tiny relative to the other end is accepted as the root
            ' directly, which also covers a target that hits a knot value exactly.
            If Math.Abs(fc) < (1.0E-15 * Math.Abs(dblC)) Then
                x = x_max
                Exit Function
            ElseIf Math.Abs(dblC) < (1.0E-15 * Math.Abs(fc)) Then
                x = 0
                Exit Function
            ElseIf (((dblC * fc) > 0)) Then
                'can not find a solution"
                PegasusMethode = False
                x = 0
                Exit Function
            End If

            '**** Iteration
            intI = 0
            Do
                ' The loop ends when the bracket is narrower than 1e-15 or after about 100 steps,
                ' whichever comes first.
                dblDifab = Math.Abs((dblB - dblA))

                'for endless loop....
                If intI > 100 Then
                    Exit Do
                End If
                intI = intI + 1

                If dblDifab < 1.0E-15 Then
                    Exit Do
                End If
               

                ' Secant slope through both ends; dblBneu is where that line crosses zero.
                j = ((fc - dblC) / (dblB - dblA))
                dblBneu = dblB - (fc / j)
                fb = a + dblBneu * (b + dblBneu * (c + dblBneu * d)) - y

                ' Sign change between old and new right end: the old right end becomes the left
                ' end, keeping the root bracketed.
                If fb * fc <= 0 Then
                    dblA = dblB
                    dblB = dblBneu
                    dblC = fc
                    fc = fb
                Else
                    dblB = dblBneu
                    ' No sign change: the kept end's value is scaled by fc/(fc+fb) (the Pegasus
                    ' step), which keeps the secant from stalling on one side.
                    dblC = dblC * fc / (fc + fb)
                    fc = fb
                End If
            Loop

            ' Returns whichever end has the smaller residual.
            If Math.Abs(fc) <= Math.Abs(dblC) Then
                x = dblB
            Else
                x = dblA
            End If


        Catch ex As System.Exception
            AppError.Message(ex, True)
        End Try
    End Function
End Class
