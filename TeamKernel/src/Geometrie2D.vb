' Provides planar geometry for axis-aligned ellipses, straight lines in general form and
' elliptical ring sectors, built on an immutable 2D vector structure. A line is turned into an
' anchor point plus a unit direction. The line/ellipse intersection then solves a quadratic in the
' distance along that line, and the test-point overload picks the root closest to a reference
' point. Ellipse2D.Punkt and the EllipsenSektor constructor both use that overload to find where a
' ray from the centre meets the boundary. EllipsenSektorStauchen derives a smaller sector by
' shrinking the axes, offsetting both sides inward and recomputing the four corners with the same
' routines. Angles are radians internally, while the sector API takes and reports degrees via
' Radian.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Math

Partial Public Class Geometrie2D

    ''' <summary>
    ''' Degrees per radian (about 57.2958): divide degrees by it to get radians, and multiply
    ''' radians by it to get degrees.
    ''' </summary>
    Public Const Radian As Double = 180 / PI
    Private Const MIN_ABSOLUTBETRAG As Double = 1.0E-100

    Public Shared Function Abstand(ByVal v1 As Vektor2D, ByVal v2 As Vektor2D) As Double
        Return (v1 - v2).Betrag
    End Function
    ''' <summary>
    ''' Rotates a point counterclockwise about the origin by Drehwinkel radians with the standard
    ''' rotation matrix; e.g. (1, 0) rotated by PI/2 gives (0, 1) up to rounding.
    ''' </summary>
    Public Shared Function Drehung(ByVal Ausgangspunkt As Vektor2D, ByVal Drehwinkel As Double) As Vektor2D
        Dim cosa As Double = Cos(Drehwinkel)
        Dim sina As Double = Sin(Drehwinkel)
        Dim x As Double = Ausgangspunkt.x * cosa - Ausgangspunkt.y * sina
        Dim y As Double = Ausgangspunkt.x * sina + Ausgangspunkt.y * cosa

        Return New Vektor2D(x, y)
    End Function
    ''' <summary>
    ''' Turns v by +90° to (-y, x) and then scales it to length Betrag, so a negative Betrag gives
    ''' the clockwise normal instead; a zero v yields the zero vector through VektorScale.
    ''' </summary>
    Public Shared Function Senkrecht(v As Vektor2D, Betrag As Double) As Vektor2D
        Dim vSen As New Vektor2D(-v.y, v.x)
        Return VektorScale(vSen, Betrag)
    End Function
    ''' <summary>
    ''' Keeps the direction and sets the length by multiplying with NewLength / Betrag, e.g. (3, 4)
    ''' scaled to 10 becomes (6, 8). A negative NewLength reverses the direction, and a zero vector
    ''' stays zero instead of dividing by zero.
    ''' </summary>
    Public Shared Function VektorScale(ByVal v1 As Vektor2D, ByVal NewLength As Double) As Vektor2D
        If (v1.Betrag > 0) Then
            Dim f As Double = NewLength / v1.Betrag
            Dim v2 As New Vektor2D(f * v1.x, f * v1.y)
            Return v2
        Else
            Return New Vektor2D(0, 0)
        End If
    End Function
    ''' <summary>
    ''' Expresses a point in a local frame whose origin is Verschiebung and whose x axis is turned
    ''' by Drehwinkel. It subtracts the origin first and then rotates by -Drehwinkel, the inverse of
    ''' Drehung; e.g. point (1, 1), origin (1, 0) and angle PI/2 give (1, 0).
    ''' </summary>
    Public Shared Function VerschiebungDrehung(ByVal Ausgangspunkt As Vektor2D, ByVal Verschiebung As Vektor2D, ByVal Drehwinkel As Double) As Vektor2D
        Dim cosa As Double = Cos(Drehwinkel)
        Dim sina As Double = Sin(Drehwinkel)
        Dim x As Double = (Ausgangspunkt.x - Verschiebung.x) * cosa + (Ausgangspunkt.y - Verschiebung.y) * sina
        Dim y As Double = -(Ausgangspunkt.x - Verschiebung.x) * sina + (Ausgangspunkt.y - Verschiebung.y) * cosa

        Return New Vektor2D(x, y)
    End Function
    ''' <summary>
    ''' Signed smallest turn from v1 to v2 in radians, within [-PI, PI]. Both Atan2 angles lie in
    ''' (-PI, PI], so the raw difference stays within (-2PI, 2PI) and one wrap by 2PI suffices; e.g.
    ''' 170° to -170° gives -340°, wrapped to +20°.
    ''' </summary>
    Public Shared Function WinkelAenderung(v1 As Vektor2D, v2 As Vektor2D) As Double
        Dim da As Double = v2.Winkel - v1.Winkel

        If da > PI Then
            Return da - PI * 2
        ElseIf da < -PI Then
            Return da + PI * 2
        Else
            Return da
        End If
    End Function
    ''' <summary>
    ''' Maps a parametric angle of the ellipse to the polar angle of the matching boundary point,
    ''' seen from the centre; e.g. a = 2, b = 1 and parameter 45° give the point (1.414, 0.707) and
    ''' a polar angle of about 26.6°.
    ''' </summary>
    Public Shared Function EllipsenWinkelTransform(Ellipse As Ellipse2D, UmlaufParameterRad As Double) As Double
        Dim EllipsenVektor As New Vektor2D(Ellipse.a * Cos(UmlaufParameterRad), Ellipse.b * Sin(UmlaufParameterRad))
        Return EllipsenVektor.Winkel
    End Function
    ''' <summary>
    ''' True when the point lies inside or on the ellipse, by the normalised equation (dx/a)² +
    ''' (dy/b)² &lt;= 1; a null ellipse (centre at the origin, both axes zero) counts as outside.
    ''' </summary>
    Public Shared Function InEllipse(ByVal Punkt As Vektor2D, ByVal Ellipse As Ellipse2D) As Boolean
        Dim P_rel As Vektor2D = Punkt - Ellipse.Mitte
        If Ellipse.IsNull Then Return False

        Return ((P_rel.x / Ellipse.a) ^ 2 + (P_rel.y / Ellipse.b) ^ 2) <= 1
    End Function
    ''' <summary>
    ''' The line is written as P0 + t*RV with unit RV, so t is the signed distance from P0.
    ''' Inserting this into b²(x-xm)² + a²(y-ym)² = a²b² gives E t² + F t + G = 0, which is solved
    ''' in normalised p-q form, and Schnitt1 gets the smaller t. The function returns False and
    ''' leaves both ByRef outputs untouched when the line has no direction (E = 0) or misses the
    ''' ellipse; a tangent gives two equal points.
    ''' </summary>
    Public Shared Function GeradeEllipsenSchnittpunkt(ByVal Gerade As Gerade2D, ByVal Ellipse As Ellipse2D, ByRef Schnitt1 As Vektor2D, ByRef Schnitt2 As Vektor2D) As Boolean
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim E As Double
        Dim F As Double
        Dim G As Double
        Dim h As Double
        Dim k As Double
        Dim p As Double
        Dim q As Double


        Dim P0 As Vektor2D
        ' Picks an anchor point by dividing by the larger of a and b: the x-intercept (y = 0) for
        ' steep lines, otherwise the y-intercept (x = 0), which avoids dividing by zero or by a
        ' tiny coefficient.
        If (Abs(Gerade.a) > Abs(Gerade.b)) Then
            P0 = Gerade.Punkt_zu_y(0)
        Else
            P0 = Gerade.Punkt_zu_x(0)


        End If
        Dim RV As Vektor2D = Gerade.Richtungvektor
        A = RV.x
        C = RV.y

        B = Ellipse.a ^ 2
        D = Ellipse.b ^ 2

        'Translation (Verschiebung des Koordinatensystems nach x und y) p.k notwendig:
        h = P0.x - Ellipse.x
        k = P0.y - Ellipse.y

        E = D * A * A + B * C * C
        F = 2 * D * h * A + 2 * B * k * C
        ' Example: the unit circle at the origin and the line through (0, 0) and (1, 0) give P0 =
        ' (0, 0), RV = (-1, 0), E = 1, F = 0 and G = -1, so t = ±1 and the points (1, 0) and (-1,
        ' 0).
        G = D * h * h + B * k * k - B * D

        If E = 0 Then Return False
        p = F / E
        q = G / E

        Dim Diskriminante As Double
        Diskriminante = (p / 2) ^ 2 - q
        If Diskriminante >= 0 Then
            Dim t1 As Double
            Dim t2 As Double
            t1 = -p / 2 - Sqrt(Diskriminante)
            t2 = -p / 2 + Sqrt(Diskriminante)
            Schnitt1 = P0 + t1 * RV
            Schnitt2 = P0 + t2 * RV
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the orthogonal projection of Punkt onto the line. The parameter is the dot product
    ''' of Punkt - P0 with RV divided by |RV|², which is 1 because RV is a unit vector; e.g. the
    ''' line y = 0 and the point (3, 5) give (3, 0). A line without direction returns Nothing, which
    ''' for this structure is the zero vector.
    ''' </summary>
    Public Shared Function NaheGeradenPunkt(ByVal Gerade As Gerade2D, ByVal Punkt As Vektor2D) As Vektor2D
        Dim x0 As Double
        Dim y0 As Double
        Dim xR As Double
        Dim yR As Double
        Dim NaeheParameter As Double

        Dim P0 As Vektor2D
        If (Abs(Gerade.a) > Abs(Gerade.b)) Then
            P0 = Gerade.Punkt_zu_y(0)
        Else
            P0 = Gerade.Punkt_zu_x(0)


        End If
        Dim RV As Vektor2D = Gerade.Richtungvektor
        If RV.IsNull Then
            Return Nothing
        End If

        x0 = P0.x
        y0 = P0.y
        xR = RV.x
        yR = RV.y

        NaeheParameter = (xR * (Punkt.x - x0) + yR * (Punkt.y - y0)) / (xR ^ 2 + yR ^ 2)

        Return New Vektor2D(x0 + NaeheParameter * xR, y0 + NaeheParameter * yR)
    End Function
    ''' <summary>
    ''' Chooses the intersection nearer to TestPunkt, with P1 on ties, which lets callers pick the
    ''' side of the ellipse a ray points to. With no intersection it returns Nothing, i.e. the zero
    ''' vector, which callers detect with IsNull.
    ''' </summary>
    Public Shared Function GeradeEllipsenSchnittpunkt(ByVal Gerade As Gerade2D, ByVal Ellipse As Ellipse2D, ByVal TestPunkt As Vektor2D) As Vektor2D
        Dim P1 As Vektor2D
        Dim P2 As Vektor2D
        If GeradeEllipsenSchnittpunkt(Gerade, Ellipse, P1, P2) Then
            If Abstand(TestPunkt, P1) <= Abstand(TestPunkt, P2) Then
                Return P1
            Else
                Return P2
            End If
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' Builds the line parallel to Gerade through Punkt, using Punkt and Punkt plus the unit
    ''' direction as its two defining points.
    ''' </summary>
    Public Shared Function GeradeDurchPunkt(ByVal Punkt As Vektor2D, ByVal Gerade As Gerade2D) As Gerade2D
        Dim P2 As Vektor2D = (Punkt + Gerade.Richtungvektor)
        Return New Gerade2D(Punkt, P2)
    End Function
#Region "Vektor2D"

    ''' <summary>
    ''' beinhaltet elementare Rechenoperationen der 2D-Vektorgeometrie
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure Vektor2D
        ''' <summary>
        ''' Invariant culture makes ToString output and string parsing independent of the thread
        ''' culture, with '.' as the decimal point.
        ''' </summary>
        Private Shared cult As CultureInfo = CultureInfo.InvariantCulture
        Sub New(ByVal x As Double, ByVal y As Double)
            _x = x
            _y = y
        End Sub
        ReadOnly Property x As Double
            Get
                Return _x
            End Get
        End Property
        Private _x As Double
        ReadOnly Property y As Double
            Get
                Return _y
            End Get
        End Property
        Private _y As Double


        ReadOnly Property Betrag As Double
            Get
                Return Math.Sqrt(_x * _x + _y * _y)
            End Get
        End Property
        ReadOnly Property Winkel As Double
            Get
                Return Math.Atan2(_y, _x)
            End Get
        End Property
        ''' <summary>
        ''' Exact zero test without tolerance; it also recognises the Nothing result of the
        ''' intersection helpers.
        ''' </summary>
        ReadOnly Property IsNull As Boolean
            Get
                Return (Abs(_x) = 0) And (Abs(_y) = 0)
            End Get
        End Property
        Public Shared Operator +(ByVal v1 As Vektor2D, ByVal v2 As Vektor2D) As Vektor2D
            Return New Vektor2D(v1.x + v2.x, v1.y + v2.y)
        End Operator
        Public Shared Operator -(ByVal v1 As Vektor2D, ByVal v2 As Vektor2D) As Vektor2D
            Return New Vektor2D(v1.x - v2.x, v1.y - v2.y)
        End Operator
        Public Shared Operator -(ByVal v1 As Vektor2D) As Vektor2D
            Return v1 * -1
        End Operator
        Public Shared Operator *(ByVal v1 As Vektor2D, ByVal factor As Double) As Vektor2D
            Return New Vektor2D(v1.x * factor, v1.y * factor)
        End Operator
        Public Shared Operator *(ByVal factor As Double, ByVal v1 As Vektor2D) As Vektor2D
            Return New Vektor2D(v1.x * factor, v1.y * factor)
        End Operator
        ''' <summary>
        ''' Vector times vector is the dot product, not a componentwise product.
        ''' </summary>
        Public Shared Operator *(ByVal v1 As Vektor2D, ByVal v2 As Vektor2D) As Double
            Return (v1.x * v2.x) + (v1.y * v2.y)
        End Operator
        Public Shared Operator =(ByVal v1 As Vektor2D, ByVal v2 As Vektor2D) As Boolean
            ' Exact comparison, so vectors that differ only by rounding are unequal.
            If (v1.x = v2.x) AndAlso (v1.y = v2.y) Then
                Return True
            Else
                Return False
            End If
        End Operator
        Public Shared Operator <>(ByVal v1 As Vektor2D, ByVal v2 As Vektor2D) As Boolean
            Return Not v1 = v2
        End Operator
        ''' <summary>
        ''' Formats as "[x, y]", e.g. "[1.5, -2]", which the String conversion below parses back.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return "[" & x.ToString(cult) & ", " & y.ToString(cult) & "]"
        End Function
        Public Shared Widening Operator CType(ByVal v As Vektor2D) As String
            Return v.ToString
        End Operator
        Public Shared Widening Operator CType(ByVal pf As System.Drawing.PointF) As Vektor2D
            Return New Vektor2D(pf.X, pf.Y)
        End Operator
        Public Shared Widening Operator CType(ByVal v As Vektor2D) As System.Drawing.PointF
            ' Converts both coordinates to Single, so any precision beyond Single is lost.
            Return New System.Drawing.PointF(CSng(v.x), CSng(v.y))
        End Operator
        Public Shared Narrowing Operator CType(ByVal s As String) As Vektor2D
            ' Parses the "[x, y]" form produced by ToString. Input without brackets and a comma
            ' throws ArgumentException, and non-numeric parts let Double.Parse throw; the greedy
            ' first group takes everything up to the last comma.
            Dim r As New Regex("\[(?<v1>.+),(?<v2>.+)\]")
            Dim m As Match = r.Match(s)
            If Not m.Success Then Throw New ArgumentException

            Dim v1 As Double = Double.Parse(m.Groups("v1").Value, cult)
            Dim v2 As Double = Double.Parse(m.Groups("v2").Value, cult)
            Return New Vektor2D(v1, v2)
        End Operator
    End Structure

#End Region
#Region "Gerade2D"
    ''' <summary>
    ''' Definiert eine Gerade in der allgemeinen Form ax + by + c = 0
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure Gerade2D
        ''' <summary>
        ''' Stores the coefficients as given, without normalising; scaling all three by the same
        ''' factor describes the same line.
        ''' </summary>
        Sub New(ByVal a As Double, ByVal b As Double, ByVal c As Double)
            _a = a
            _b = b
            _c = c
        End Sub
        ''' <summary>
        ''' Slope-intercept form y = m*x + y0, stored as m*x - y + y0 = 0.
        ''' </summary>
        Sub New(ByVal m As Double, ByVal y0 As Double)
            _a = m
            _b = -1
            _c = y0
        End Sub
        '''<summary>ax+by+c=0</summary>
        Sub New(ByVal v1 As Vektor2D, ByVal v2 As Vektor2D)
            ' Both points satisfy a = y1 - y2, b = x2 - x1, c = x1*y2 - y1*x2. E.g. (0, 0) and (1,
            ' 1) give -x + y = 0, and the direction (-b, a) then points from v2 toward v1.
            _a = v1.y - v2.y
            _b = v2.x - v1.x
            _c = (v1.x * v2.y) - (v1.y * v2.x)
        End Sub
        '''<summary>ax+by+c=0</summary>
        Sub New(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
            _a = y1 - y2
            _b = x2 - x1
            _c = (x1 * y2) - (y1 * x2)
        End Sub

        'Allgmeine Form der Geraden
        ReadOnly Property a As Double
            Get
                Return _a
            End Get
        End Property
        Private _a As Double

        ReadOnly Property b As Double
            Get
                Return _b
            End Get
        End Property
        Private _b As Double
        ReadOnly Property c As Double
            Get
                Return _c
            End Get
        End Property
        Private _c As Double

        'Spezielle Formen der Geraden
        ReadOnly Property m As Double
            Get
                ' Vertical lines (b = 0) report an infinite slope and intercept instead of
                ' dividing by zero.
                If _b = 0 Then Return Double.PositiveInfinity
                Return -_a / _b
            End Get
        End Property
        ReadOnly Property y0 As Double
            Get
                If _b = 0 Then Return Double.PositiveInfinity
                Return -_c / _b
            End Get
        End Property
        ''' <summary>
        ''' Inclination in radians from Atan of the slope, so within (-PI/2, PI/2), with PI/2 for
        ''' vertical lines; opposite directions are not distinguished.
        ''' </summary>
        ReadOnly Property Winkel As Double
            Get
                If _b = 0 Then Return PI / 2
                Return Math.Atan(m)
            End Get
        End Property


        ReadOnly Property IsNull As Boolean
            Get
                Return _a = 0 And _b = 0 And _c = 0
            End Get
        End Property
        ''' <summary>
        ''' Default property returning the point with the given x, solved for y; vertical lines
        ''' return (0, 0) because y is not determined there.
        ''' </summary>
        Default ReadOnly Property Punkt_zu_x(ByVal x As Double) As Vektor2D
            Get
                If _b = 0 Then Return New Vektor2D(0, 0)
                Return New Vektor2D(x, -(_c + (_a * x)) / _b)
            End Get
        End Property
        ''' <summary>
        ''' The point with the given y, solved for x; horizontal lines (a = 0) return (0, 0).
        ''' </summary>
        ReadOnly Property Punkt_zu_y(ByVal y As Double) As Vektor2D
            Get
                If _a = 0 Then Return New Vektor2D(0, 0)
                Return New Vektor2D(-(_c + (_b * y)) / _a, y)
            End Get
        End Property


        ''' <summary>
        ''' Unit direction (-b, a) / sqrt(a² + b²), perpendicular to the normal (a, b), or the zero
        ''' vector when a and b are both zero. Its sign follows the coefficients, so lines built
        ''' from swapped points have opposite directions.
        ''' </summary>
        ReadOnly Property Richtungvektor As Vektor2D
            Get
                Dim b As Double = Math.Sqrt(_a * _a + _b * _b)
                If b = 0 Then Return New Vektor2D(0, 0)
                Return New Vektor2D(-_b / b, _a / b)
            End Get
        End Property
        ''' <summary>
        ''' Same direction as Richtungvektor, but not normalised.
        ''' </summary>
        Public Shared Function Geradenrichtungsvektor(ByVal Gerade As Gerade2D) As Vektor2D
            Return New Vektor2D(-(Gerade.b), Gerade.a)
        End Function
        ''' <summary>
        ''' Splits the line into the direction p (not normalised) and a support point q: the
        ''' x-intercept for vertical lines, otherwise the y-intercept. It returns False with q =
        ''' Nothing (the zero vector) when a and b are both zero.
        ''' </summary>
        Public Shared Function ParameterForm(ByVal Gerade As Gerade2D, ByRef p As Vektor2D, ByRef q As Vektor2D) As Boolean
            p = New Vektor2D(-(Gerade.b), Gerade.a)
            If Gerade.b = 0 Then

                If Gerade.a = 0 Then
                    q = Nothing
                    Return False
                End If
                q = New Vektor2D(-(Gerade.c) / Gerade.a, 0)
            Else
                q = New Vektor2D(0, -(Gerade.c) / Gerade.b)
            End If
            Return True
        End Function
    End Structure
#End Region
#Region "Ellipse2D"
    ''' <summary>
    ''' Axis-aligned ellipse given by its centre and the semi-axes a along x and b along y; the
    ''' one-radius constructor gives a circle.
    ''' </summary>
    Public Structure Ellipse2D
        Sub New(ByVal Mitte As Vektor2D, ByVal Radius As Double)
            _Mitte = Mitte
            _a = Radius
            _b = Radius
        End Sub
        Sub New(ByVal Mitte As Vektor2D, ByVal a As Double, ByVal b As Double)
            _Mitte = Mitte
            _a = a
            _b = b
        End Sub

        ReadOnly Property x As Double
            Get
                Return _Mitte.x
            End Get
        End Property
        ReadOnly Property y As Double
            Get
                Return _Mitte.y
            End Get
        End Property
        ReadOnly Property Mitte As Vektor2D
            Get
                Return _Mitte
            End Get
        End Property
        Private _Mitte As Vektor2D

        ReadOnly Property a As Double
            Get
                Return _a
            End Get
        End Property
        Private _a As Double

        ReadOnly Property b As Double
            Get
                Return _b
            End Get
        End Property
        Private _b As Double


        ''' <summary>
        ''' Boundary point in the polar direction WinkelRad. A helper point at distance a in that
        ''' direction defines a ray through the centre, and the intersection nearer that helper
        ''' point lies on the same side; e.g. a circle of radius 2 at (1, 1) and angle 0 give (3,
        ''' 1).
        ''' </summary>
        ReadOnly Property Punkt(ByVal WinkelRad As Double) As Vektor2D
            Get
                Dim s As Vektor2D = _Mitte
                Dim t As New Vektor2D(_a * Math.Cos(WinkelRad), _a * Math.Sin(WinkelRad))
                Dim Pu As Vektor2D = s + t
                Dim g As New Gerade2D(_Mitte, Pu)
                Return GeradeEllipsenSchnittpunkt(g, Me, Pu)
            End Get
        End Property
        ''' <summary>
        ''' Default property giving the polar radius of the boundary at WinkelRad, i.e. the distance
        ''' from the centre to Punkt.
        ''' </summary>
        Default ReadOnly Property Entfernung(ByVal WinkelRad As Double) As Double
            Get
                Return (Punkt(WinkelRad) - _Mitte).Betrag
            End Get
        End Property
        ''' <summary>
        ''' Null only when the centre is the origin and both axes are zero, matching the structure's
        ''' default value.
        ''' </summary>
        ReadOnly Property IsNull As Boolean
            Get
                Return (_Mitte.IsNull And _a = 0 And _b = 0)
            End Get
        End Property


        ''' <summary>
        ''' Scales both semi-axes around an unchanged centre.
        ''' </summary>
        Public Shared Operator *(ByVal Ellipse As Ellipse2D, ByVal Faktor As Double) As Ellipse2D
            Return New Ellipse2D(Ellipse.Mitte, Ellipse.a * Faktor, Ellipse.b * Faktor)
        End Operator
        Public Shared Operator *(ByVal Faktor As Double, ByVal Ellipse As Ellipse2D) As Ellipse2D
            Return New Ellipse2D(Ellipse.Mitte, Ellipse.a * Faktor, Ellipse.b * Faktor)
        End Operator

    End Structure
#End Region
#Region "Ellipsensektor"
    ''' <summary>
    ''' Ring sector between an outer and an optional inner ellipse, described by its centre, both
    ''' pairs of semi-axes and four corner points on the start and end sides.
    ''' </summary>
    Public Structure EllipsenSektor
        ''' <summary>
        ''' Startwinkel and Kreisbogen are in degrees, and the sector runs counterclockwise from
        ''' Startwinkel. InnenLoch is a percentage of the outer semi-axes, e.g. 25 with a = 8 and b
        ''' = 4 gives an inner ellipse of 2 by 1.
        ''' </summary>
        Sub New(ByVal Mitte As Vektor2D, ByVal Startwinkel As Double, ByVal Kreisbogen As Double, ByVal a As Double, ByVal b As Double, Optional ByVal InnenLoch As Double = 0)
            _Mitte = Mitte

            Dim BogenRad As Double = Kreisbogen / Radian
            Dim StartWinkelRad As Double = Startwinkel / Radian
            Dim EndWinkelRad As Double = (Startwinkel + Kreisbogen) / Radian

            ' The aa property read further down returns _aa, so these assignments have to come
            ' first.
            _aa = a
            _ba = b
            _ai = InnenLoch / 100 * _aa
            _bi = InnenLoch / 100 * _ba

            Dim EA As New Ellipse2D(_Mitte, _aa, _ba)
            Dim EI As New Ellipse2D(_Mitte, _ai, _bi)

            ' Helper points at distance aa along the start and end directions. Each side line runs
            ' through the centre and its helper point, and the intersection nearer that helper
            ' point is the corner on the correct side.
            Dim ASP As Vektor2D = _Mitte + New Vektor2D(aa * Cos(StartWinkelRad), aa * Sin(StartWinkelRad))
            Dim AEP As Vektor2D = _Mitte + New Vektor2D(aa * Cos(EndWinkelRad), aa * Sin(EndWinkelRad))
            Dim SeiteStart As New Gerade2D(_Mitte, ASP)
            Dim SeiteEnd As New Gerade2D(_Mitte, AEP)

            _StartAussenPunkt = GeradeEllipsenSchnittpunkt(SeiteStart, EA, ASP)
            _EndAussenPunkt = GeradeEllipsenSchnittpunkt(SeiteEnd, EA, AEP)

            ' Without an inner hole, both inner corners collapse onto the centre.
            If _ai > 0 Then
                _StartInnenPunkt = GeradeEllipsenSchnittpunkt(SeiteStart, EI, ASP)
                _EndInnenPunkt = GeradeEllipsenSchnittpunkt(SeiteEnd, EI, AEP)
            Else
                _StartInnenPunkt = Mitte
                _EndInnenPunkt = Mitte
            End If
        End Sub
        ''' <summary>
        ''' Stores precomputed axes and corners without any checks; EllipsenSektorStauchen builds
        ''' its result through this constructor.
        ''' </summary>
        Sub New(ByVal Mitte As Vektor2D, ByVal aa As Double, ByVal ba As Double, ByVal ai As Double, ByVal bi As Double, ByVal StartAussenPunkt As Vektor2D, ByVal StartInnenPunkt As Vektor2D, ByVal EndAussenPunkt As Vektor2D, ByVal EndInnenPunkt As Vektor2D)
            _Mitte = Mitte
            _StartAussenPunkt = StartAussenPunkt
            _StartInnenPunkt = StartInnenPunkt
            _EndAussenPunkt = EndAussenPunkt
            _EndInnenPunkt = EndInnenPunkt
            _aa = aa
            _ba = ba
            _ai = ai
            _bi = bi
        End Sub
        ReadOnly Property Mitte As Vektor2D
            Get
                Return _Mitte
            End Get
        End Property
        Private _Mitte As Vektor2D
        ReadOnly Property StartAussenpunkt As Vektor2D
            Get
                Return _StartAussenPunkt
            End Get
        End Property
        Private _StartAussenPunkt As Vektor2D
        ReadOnly Property StartInnenpunkt As Vektor2D
            Get
                Return _StartInnenPunkt
            End Get
        End Property
        Private _StartInnenPunkt As Vektor2D
        ReadOnly Property EndAussenpunkt As Vektor2D
            Get
                Return _EndAussenPunkt
            End Get
        End Property
        Private _EndAussenPunkt As Vektor2D
        ReadOnly Property EndInnenpunkt As Vektor2D
            Get
                Return _EndInnenPunkt
            End Get
        End Property
        Private _EndInnenPunkt As Vektor2D
        ReadOnly Property StartAussenWinkel As Double
            Get
                ' Corner directions seen from the centre, in degrees within (-180, 180].
                Return (_StartAussenPunkt - _Mitte).Winkel * Radian
            End Get
        End Property
        ReadOnly Property StartInnenWinkel As Double
            Get
                Return (_StartInnenPunkt - _Mitte).Winkel * Radian
            End Get
        End Property
        ReadOnly Property EndAussenWinkel As Double
            Get
                Return (_EndAussenPunkt - _Mitte).Winkel * Radian
            End Get
        End Property
        ReadOnly Property EndInnenWinkel As Double
            Get
                Return (_EndInnenPunkt - _Mitte).Winkel * Radian
            End Get
        End Property
        ''' <summary>
        ''' Angular sweep in degrees from the start to the end outer corner, made positive. E.g.
        ''' start 350° and end 10° appear as -10° and 10°, giving 20°, while start 10° and end 350°
        ''' give -20° + 360° = 340°. Differences that round to zero at three decimals become a full
        ''' 360°.
        ''' </summary>
        ReadOnly Property BogenLenAussen As Double
            Get
                Dim v1 As Vektor2D = _StartAussenPunkt - _Mitte
                Dim v2 As Vektor2D = _EndAussenPunkt - _Mitte
                Dim Delta_W As Double = (v2.Winkel - v1.Winkel) * Radian
                If (Math.Round(Delta_W, 3) <= 0) Then
                    Delta_W += 360
                End If
                Return Delta_W
            End Get
        End Property
        ''' <summary>
        ''' Works like BogenLenAussen for the inner corners; when both corners lie on the centre,
        ''' Atan2 gives 0 for each and the result is 360.
        ''' </summary>
        ReadOnly Property BogenLenInnen As Double
            Get
                Dim v1 As Vektor2D = _StartInnenPunkt - _Mitte
                Dim v2 As Vektor2D = _EndInnenPunkt - _Mitte
                Dim Delta_W As Double = (v2.Winkel - v1.Winkel) * Radian
                If (Math.Round(Delta_W, 3) <= 0) Then
                    Delta_W += 360
                End If
                Return Delta_W
            End Get
        End Property
        ReadOnly Property aa As Double
            Get
                Return _aa
            End Get
        End Property
        Private _aa As Double
        ReadOnly Property ba As Double
            Get
                Return _ba
            End Get
        End Property
        Private _ba As Double
        ReadOnly Property ai As Double
            Get
                Return _ai
            End Get
        End Property
        Private _ai As Double
        ReadOnly Property bi As Double
            Get
                Return _bi
            End Get
        End Property
        Private _bi As Double
        ''' <summary>
        ''' Matches the all-zero default value, which EllipsenSektorStauchen returns as Nothing when
        ''' the sector collapses.
        ''' </summary>
        ReadOnly Property IsNull As Boolean
            Get
                Return (_Mitte.IsNull And _aa = 0 And _ba = 0)
            End Get
        End Property


    End Structure

    ''' <summary>
    ''' Shrinks a sector: the outer semi-axes lose AussenRadiusAbzug, the inner ones gain
    ''' InnenRadiusAbzug, both sides move inward by SeitenAbzug, and the corners are recomputed.
    ''' All-zero deductions return the sector unchanged, and if an inner axis reaches its outer one
    ''' the result is Nothing, a null sector.
    ''' </summary>
    Public Shared Function EllipsenSektorStauchen(ByVal ES As EllipsenSektor, ByVal AussenRadiusAbzug As Double, ByVal InnenRadiusAbzug As Double, ByVal SeitenAbzug As Double) As EllipsenSektor
        If AussenRadiusAbzug = 0 And InnenRadiusAbzug = 0 And SeitenAbzug = 0 Then Return ES

        ' The same amount comes off both semi-axes, so the axis ratio changes; e.g. a = 10 and b =
        ' 5 minus 2 give 8 and 3.
        Dim AA As Double = ES.aa - AussenRadiusAbzug
        Dim BA As Double = ES.ba - AussenRadiusAbzug
        Dim AI As Double = ES.ai + InnenRadiusAbzug
        Dim BI As Double = ES.bi + InnenRadiusAbzug
        If AA - AI <= 0 Or BA - BI <= 0 Then Return Nothing

        Dim V_AS As Vektor2D = ES.StartAussenpunkt - ES.StartInnenpunkt
        Dim V_AE As Vektor2D = ES.EndAussenpunkt - ES.EndInnenpunkt

        Dim EA As New Ellipse2D(ES.Mitte, AA, BA)
        Dim EI As New Ellipse2D(ES.Mitte, AI, BI)

        ' The start side is shifted along its left normal and the end side along its right normal.
        ' Both therefore move toward the interior of a sector that runs counterclockwise from
        ' start to end, and each new side stays parallel to the old one.
        Dim NS As Vektor2D = ES.StartAussenpunkt + Senkrecht(V_AS, SeitenAbzug)
        Dim ND As New Gerade2D(ES.StartInnenpunkt, ES.StartAussenpunkt)
        Dim NSeiteStart As Gerade2D = GeradeDurchPunkt(NS, ND)

        Dim NE As Vektor2D = ES.EndAussenpunkt - Senkrecht(V_AE, SeitenAbzug)
        ND = New Gerade2D(ES.EndInnenpunkt, ES.EndAussenpunkt)
        Dim NSeiteENDE As Gerade2D = GeradeDurchPunkt(NE, ND)


        ' The new outer corners are where the shifted sides meet the shrunken outer ellipse,
        ' nearest to the old corners.
        Dim NASP As Vektor2D = GeradeEllipsenSchnittpunkt(NSeiteStart, EA, ES.StartAussenpunkt)
        Dim NAEP As Vektor2D = GeradeEllipsenSchnittpunkt(NSeiteENDE, EA, ES.EndAussenpunkt)

        Dim NDSP As Vektor2D
        ' If GeradenSchnittpunkt reports a crossing NDSP of the shifted sides outside the enlarged
        ' inner ellipse, the sides meet before reaching the inner arc, so both inner corners
        ' become that point. Otherwise the inner corners are the inner-ellipse crossings nearest
        ' the new outer corners.
        If GeradenSchnittpunkt(NSeiteStart, NSeiteENDE, NDSP) Then

            Dim NISP As Vektor2D
            Dim NIEP As Vektor2D
            If Not InEllipse(NDSP, EI) Then
                NISP = NDSP
                NIEP = NDSP
            Else
                NISP = GeradeEllipsenSchnittpunkt(NSeiteStart, EI, NASP)
                NIEP = GeradeEllipsenSchnittpunkt(NSeiteENDE, EI, NAEP)
            End If

            Return New EllipsenSektor(ES.Mitte, AA, BA, AI, BI, NASP, NISP, NAEP, NIEP)
        Else

            ' For this branch, when a side misses the inner ellipse the helper returns the zero
            ' vector. The inner corner then falls back to the foot of the perpendicular from the
            ' centre onto that side.
            Dim NISP As Vektor2D = GeradeEllipsenSchnittpunkt(NSeiteStart, EI, NASP)
            If NISP.IsNull Then NISP = NaheGeradenPunkt(NSeiteStart, ES.Mitte)
            Dim NIEP As Vektor2D = GeradeEllipsenSchnittpunkt(NSeiteENDE, EI, NAEP)
            If NIEP.IsNull Then NIEP = NaheGeradenPunkt(NSeiteENDE, ES.Mitte)

            Return New EllipsenSektor(ES.Mitte, AA, BA, AI, BI, NASP, NISP, NAEP, NIEP)
        End If

    End Function
#End Region
End Class
