Option Strict Off
Option Explicit On
''' <summary>
''' Holds one complex number in both Cartesian (dblRe, dblIm) and polar (dblL, dblPhi) form, and
''' keeps the two pairs in step. Every setter and Init method writes one pair, recomputes the other,
''' then raises Change.
''' </summary>
Public Class clsKomplex

    ''' <summary>
    ''' Raised after each property set and each Init call. Operators build their results through the
    ''' setters, so a result raises it several times, but only on a new object.
    ''' </summary>
    Public Event Change(ByVal sender As clsKomplex)

    Private dblRe As Double
    Private dblIm As Double
    ''' <summary>
    ''' Angle in radians. KartesischInPolar keeps it in [-π/2, 3π/2), but a value set through Phi or
    ''' InitPolar is stored as given, without normalising.
    ''' </summary>
    Private dblPhi As Double
    Private dblL As Double


    ''' <summary>
    ''' (a+bi)(c+di) = (ac−bd) + (ad+cb)i. For example, (1+2i)(3+4i) gives Re = 3−8 = −5 and Im =
    ''' 4+6 = 10. Setting Im last leaves the polar pair matching both parts.
    ''' </summary>
    Public Shared Operator *(ByVal Z1 As clsKomplex, ByVal Z2 As clsKomplex) As clsKomplex
        Dim oKomplex As New clsKomplex
        oKomplex = New clsKomplex
        oKomplex.Re = Z1.Re * Z2.Re - Z1.Im * Z2.Im
        oKomplex.Im = Z1.Re * Z2.Im + Z2.Re * Z1.Im
        Return oKomplex
    End Operator

    ''' <summary>
    ''' Scales both parts by n. A negative n moves the recomputed angle by π.
    ''' </summary>
    Public Shared Operator *(ByVal oKomplex As clsKomplex, ByVal n As Double) As clsKomplex
        Dim Z2 As New clsKomplex  'erg komplexe zahl eik
        Z2 = New clsKomplex

        Z2.Re = oKomplex.dblRe * n
        Z2.Im = oKomplex.Im * n
        Return Z2
    End Operator

    ''' <summary>
    ''' Same as the other scalar product, so the Double may stand on either side.
    ''' </summary>
    Public Shared Operator *(ByVal n As Double, ByVal oKomplex As clsKomplex) As clsKomplex
        Dim Z2 As New clsKomplex  'erg komplexe zahl eik
        Z2 = New clsKomplex

        Z2.Re = oKomplex.dblRe * n
        Z2.Im = oKomplex.Im * n
        Return Z2
    End Operator

    Public Shared Operator +(ByVal Z1 As clsKomplex, ByVal Z2 As clsKomplex) As clsKomplex
        Dim oKomplex As New clsKomplex
        oKomplex = New clsKomplex
        oKomplex.Re = Z1.Re + Z2.Re
        oKomplex.Im = Z1.Im + Z2.Im
        Return oKomplex
    End Operator


    Public Shared Operator -(ByVal Z1 As clsKomplex, ByVal Z2 As clsKomplex) As clsKomplex
        Dim oKomplex As New clsKomplex
        oKomplex = New clsKomplex
        oKomplex.Re = Z1.Re - Z2.Re
        oKomplex.Im = Z1.Im - Z2.Im
        Return oKomplex
    End Operator


    ''' <summary>
    ''' Uses Z1·conj(Z2)/|Z2|². For example, (−5+10i)/(3+4i): the product with 3−4i is 25+50i, and
    ''' |Z2|² = 25, giving 1+2i.
    ''' </summary>
    Public Shared Operator /(ByVal Z1 As clsKomplex, ByVal Z2 As clsKomplex) As clsKomplex
        Dim oKomplex As New clsKomplex

        oKomplex = Z1 * Z2.Konjugieren
        ' Double division by a zero modulus yields Infinity or NaN rather than raising an error,
        ' so a zero divisor gives non-finite parts.
        On Error Resume Next
        oKomplex.Re = oKomplex.Re / (Z2.KomplBetrag ^ 2)
        oKomplex.Im = oKomplex.Im / (Z2.KomplBetrag ^ 2)
        On Error GoTo 0
        Return oKomplex
    End Operator

    Public Shared Operator /(ByVal oKomplex As clsKomplex, ByVal n As Double) As clsKomplex
        ' Multiplies by the reciprocal. When n = 0, 1/n is infinite.
        Return oKomplex * (1 / n)
    End Operator

    Public Property Re() As Double
        Get
            Re = dblRe
        End Get
        Set(ByVal Value As Double)

            ' Im is kept, and L and Phi are recomputed from the new pair.
            dblRe = Value
            Call KartesischInPolar()
            RaiseEvent Change(Me)

        End Set
    End Property

    Public Property Im() As Double
        Get
            Im = dblIm
        End Get
        Set(ByVal Value As Double)

            dblIm = Value
            Call KartesischInPolar()
            RaiseEvent Change(Me)

        End Set
    End Property

    Public Property L() As Double
        Get
            L = dblL
        End Get
        Set(ByVal Value As Double)

            ' Phi is kept and Re and Im follow. A negative L is stored as it is.
            dblL = Value
            Call PolarInKartesisch()
            RaiseEvent Change(Me)

        End Set
    End Property

    Public Property Phi() As Double
        Get
            Phi = dblPhi
        End Get
        Set(ByVal Value As Double)

            dblPhi = Value
            Call PolarInKartesisch()
            RaiseEvent Change(Me)

        End Set
    End Property

    Private Sub KartesischInPolar()
        ' The fields are passed ByRef, so the shared routine writes its results straight into dblL
        ' and dblPhi.
        Call KartesischInPolar(dblRe, dblIm, dblL, dblPhi)
    End Sub
    Private Sub PolarInKartesisch()
        Call PolarInKartesisch(dblL, dblPhi, dblRe, dblIm)
    End Sub

    ''' <summary>
    ''' Sets both parts before a single conversion and a single Change event, whereas two property
    ''' sets would raise it twice.
    ''' </summary>
    Public Sub InitKartesich(ByVal dblReInit As Double, ByVal dblImInit As Double)
        dblRe = dblReInit
        dblIm = dblImInit

        Call KartesischInPolar()
        RaiseEvent Change(Me)

    End Sub

    Public Sub InitPolar(ByVal dblLInit As Double, ByVal dblPhiInit As Double)
        dblL = dblLInit
        dblPhi = dblPhiInit

        Call PolarInKartesisch()
        RaiseEvent Change(Me)
    End Sub

    Public Function Konjugieren() As clsKomplex
        ' Negates only Im, so 1+2i becomes 1−2i, and the angle is recomputed by the Im setter.
        Dim Z2 As New clsKomplex  'erg komplexe zahl eik

        Z2.Re = dblRe
        Z2.Im = -1 * dblIm
        Konjugieren = Z2
    End Function


    Public Function KomplBetrag() As Double
        ' Computed from Re and Im rather than returned from dblL, so it is never negative.
        KomplBetrag = Math.Sqrt(Re * Re + Im * Im)
    End Function

    ''' <summary>
    ''' Phi is in radians. For L = 2 and Phi = π/2, Re comes out as a tiny floating value near 0,
    ''' and Im is 2.
    ''' </summary>
    Public Shared Sub PolarInKartesisch(ByVal dblL_x As Double, ByVal dblPhi_x As Double, ByRef dblRe_x As Double, ByRef dblIm_x As Double)
        dblRe_x = dblL_x * Math.Cos(dblPhi_x)
        dblIm_x = dblL_x * Math.Sin(dblPhi_x)
    End Sub

    ''' <summary>
    ''' Atan only covers (−π/2, π/2), so a negative real part adds π to reach the left half-plane.
    ''' For −1+1i, atan(−1) = −π/4, which becomes 3π/4. Axis cases are set directly, and 0+0i gives
    ''' L = 0 and Phi = 0.
    ''' </summary>
    Public Shared Sub KartesischInPolar(ByVal dblRe_x As Double, ByVal dblIm_x As Double, ByRef dblL_x As Double, ByRef dblPhi_x As Double)
        dblL_x = Math.Sqrt(dblRe_x * dblRe_x + dblIm_x * dblIm_x)
        If dblIm_x <> 0 Then
            If dblRe_x <> 0 Then
                dblPhi_x = Math.Atan(dblIm_x / dblRe_x)
                If dblRe_x < 0 Then
                    dblPhi_x = dblPhi_x + Math.PI
                End If
            Else
                dblPhi_x = IIf(dblIm_x >= 0, Math.PI / 2, -Math.PI / 2)
            End If
        Else
            dblPhi_x = IIf(dblRe_x >= 0, 0, Math.PI)
        End If

    End Sub

    Public Overridable Function Clone() As clsKomplex
        Dim oKomplex As New clsKomplex
        ' The copy is rebuilt from the polar pair, so its Re and Im pass through Cos and Sin and
        ' may differ from the source in the last digits.
        oKomplex.InitPolar(dblL, dblPhi)
        Clone = oKomplex
    End Function
End Class
