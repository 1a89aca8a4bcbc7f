' Provides plane and geographic coordinate math: conversion between Cartesian and polar form, a
' two-value coordinate kept in a Vector2, geographic positions in degrees with x as longitude and
' y as latitude, and pixel vectors. Geographic offsets and distances use a flat approximation.
' Latitude differences are scaled by sm_Per_Breitengrad, and longitude differences are also scaled
' by the cosine of the latitude. Angles from the polar math run counterclockwise from the +x axis,
' while courses run clockwise from north; RWK_von_Winkel and Winkel_von_RWK translate between the
' two.
Option Strict On
Option Explicit On
Imports Microsoft.DirectX
Imports Microsoft.VisualBasic
Imports System.Math
Imports BelneNix.DKConst
Imports BelneNix


Public Class cKoordCalc

  ''' <summary>
  ''' The angle is in radians from the +x axis, in the range -PI/2 to 3PI/2. Atan only covers ±PI/2,
  ''' so PI is added for negative x; for example, (-1, 1) gives -PI/4 + PI = 3PI/4. A zero vector
  ''' returns length 0 and angle 0.
  ''' </summary>
  Public Shared Sub KartesischInPolar(ByVal dblX As Double, ByVal dblY As Double, ByRef dblL As Double, ByRef dblPhi As Double)
    Try
      dblL = Sqrt(dblX * dblX + dblY * dblY)
      If dblL = 0 Then dblPhi = 0 : Exit Sub
      If dblX = 0 Then
        If dblY > 0 Then
          dblPhi = PI / 2
        Else
          dblPhi = -PI / 2
        End If
      Else
        dblPhi = Atan(dblY / dblX)
        If dblX < 0 Then
          dblPhi = dblPhi + PI
        End If
      End If
    Catch ex As Exception

    End Try
  End Sub

  Public Shared Sub PolarInKartesisch(ByVal dblL As Double, ByVal dblPhi As Double, ByRef dblX As Double, ByRef dblY As Double)
    Try
      dblX = dblL * Math.Cos(dblPhi)
      dblY = dblL * Math.Sin(dblPhi)
    Catch ex As Exception

    End Try
  End Sub

End Class


Partial Public Class cKoordinate
  ''' <summary>
  ''' Held as a field so the x and y setters change its components in place, since Vector2 is a
  ''' structure.
  ''' </summary>
  Private vec As Vector2

  Public Overridable Property x() As Single
    Get
      Return vec.X
    End Get
    Set(ByVal Value As Single)
      vec.X = Value
    End Set
  End Property

  Public Overridable Property y() As Single
    Get
      Return vec.Y
    End Get
    Set(ByVal Value As Single)
      vec.Y = Value
    End Set
  End Property

  Protected ReadOnly Property vector() As Vector2
    Get
      Return vec
    End Get
  End Property

End Class

Public Class cGeoPos
  Inherits cKoordinate

  Sub New()
    MyBase.New()
  End Sub

  Sub New(ByVal x As Single, ByVal y As Single)
    MyBase.New(x, y)
  End Sub

  ''' <summary>
  ''' Only the getter wraps, and only by a single turn: a stored 190 reads as -170 and a stored -200
  ''' reads as 160. The setter keeps the raw value.
  ''' </summary>
  Public Overrides Property x() As Single
    Get
      If MyBase.x > 180 Then Return MyBase.x - 360
      If MyBase.x < -180 Then Return MyBase.x + 360
      Return MyBase.x
    End Get
    Set(ByVal Value As Single)
      MyBase.x = Value
    End Set
  End Property

  Public Overrides Property y() As Single
    Get
      ' Latitude is shifted by 180, so a stored 95 reads as -85.
      If MyBase.y > 90 Then Return MyBase.y - 180
      If MyBase.y < -90 Then Return MyBase.y + 180
      Return MyBase.y
    End Get
    Set(ByVal Value As Single)
      MyBase.y = Value
    End Set
  End Property

  Public Sub Add_Sm(ByVal dSM As Vector2)
    Dim sngX As Single
    Dim sngY As Single
    ' East miles are divided by the miles per degree of longitude at the current latitude. At 60°
    ' latitude the cosine is 0.5, so 10 miles east moves x twice as far as 10 miles north moves y.
    sngX = x + dSM.X / (sm_Per_Breitengrad * CType(Cos(y * RadPerGrad), Single))
    sngY = y + dSM.Y / sm_Per_Breitengrad
    x = sngX
    y = sngY
  End Sub

  Public Function Add_Sm(ByVal sngDelayX_SM As Single, ByVal sngDelayY_SM As Single) As cGeoPos
    Dim sngX As Single
    Dim sngY As Single

    sngX = x + sngDelayX_SM / (sm_Per_Breitengrad * CType(Cos(y * RadPerGrad), Single))
    sngY = y + sngDelayY_SM / sm_Per_Breitengrad
    ' Unlike the Sub overload, this leaves the position itself unchanged.
    Return New cGeoPos(sngX, sngY)
  End Function

  Public Sub Move_Pos(ByVal sngKueG As Single, ByVal sngVueG As Single, ByVal sngTimeSec As Single)
    Dim sngLaengengrad As Single
    Dim sngBreitengrad As Single

    ' Speed times seconds over 3600 gives the distance run in miles. The course counts clockwise
    ' from north, so the cosine gives the north part and the sine the east part; for example, 10
    ' kn for 360 s on course 90 gives 1 mile due east.
    sngBreitengrad = 1 / sm_Per_Breitengrad * sngVueG * sngTimeSec / 3600 * CType(Cos(sngKueG * Math.PI / 180), Single)
    sngLaengengrad = 1 / sm_Per_Breitengrad * sngVueG * sngTimeSec / 3600 * CType(Sin(sngKueG * Math.PI / 180), Single) / CType(Cos(y * RadPerGrad), Single)
    x = x + sngLaengengrad
    y = y + sngBreitengrad
  End Sub

  Public Sub Move_Pos(ByVal sngKueG As Single, ByVal sngDistanzSm As Single)
    Dim sngLaengengrad As Single
    Dim sngBreitengrad As Single

    sngBreitengrad = 1 / sm_Per_Breitengrad * sngDistanzSm * CType(Cos(sngKueG * Math.PI / 180), Single)
    sngLaengengrad = 1 / sm_Per_Breitengrad * sngDistanzSm * CType(Sin(sngKueG * Math.PI / 180), Single) / CType(Cos(y * RadPerGrad), Single)
    x = x + sngLaengengrad
    y = y + sngBreitengrad
  End Sub

  ''' <summary>
  ''' Legt die Position im WGS84-Wertebereich ab (Länge -180..180, Breite -90..90), so wie die
  ''' Getter sie schon liefern. Die Karten rechnen bereits in WGS84.
  ''' </summary>
  Public Sub ToWGS84()
    ' Each self-assignment passes the wrapped getter value into the setter, so a raw 190 is stored
    ' as -170.
    x = x
    y = y
  End Sub

  Public Function Distanz_Sm(ByVal geoPos2 As cGeoPos) As Single
    Return Distanz_GeoSm(Me, geoPos2)
  End Function

  Public Function Rwk_alt(ByVal geoPos2 As cGeoPos) As Single
    Dim DeltaX As Single
    Dim DeltaY As Single
    Dim dblPhi As Double

    ' Computes the same east and north miles as vecDelta_GeoSm, but inline. Unlike Rwk, two equal
    ' positions yield course 0 here, because a zero east part is taken as pointing north.
    DeltaX = (geoPos2.x - x) * sm_Per_Breitengrad * CType(Cos((geoPos2.y + y) / 2 * RadPerGrad), Single)
    DeltaY = (geoPos2.y - y) * sm_Per_Breitengrad

    If DeltaX = 0 Then
      If DeltaY < 0 Then
        dblPhi = -PI / 2
      Else
        dblPhi = PI / 2
      End If
    Else
      dblPhi = CType(Atan(DeltaY / DeltaX), Single)
      If DeltaX < 0 Then
        dblPhi = dblPhi + PI
      End If
    End If
    dblPhi = dblPhi * 180 / PI
    Return RWK_von_Winkel(CType(dblPhi, Single))
  End Function

  Public Function Rwk(ByVal geoPos2 As cGeoPos) As Single
    Dim dblL As Double
    Dim dblPhi As Double
    Dim vecRes As Vector2
    ' Equal positions give a zero vector, which gives polar angle 0 and thus course 90.
    vecRes = vecDelta_GeoSm(Me, geoPos2)
    cKoordCalc.KartesischInPolar(vecRes.X, vecRes.Y, dblL, dblPhi)
    dblPhi = dblPhi * 180 / PI
    Return RWK_von_Winkel(CType(dblPhi, Single))
  End Function


  ' Distanz vom Ursprung nach geoPos Vektor Richtung geoPos2 berechnen in SM
  Public Shared Function vecDelta_GeoSm(ByVal coordP1 As cGeoPos, ByVal coordP2 As cGeoPos) As Vector2
    Dim DeltaX As Single
    Dim DeltaY As Single
    ' The longitude difference is scaled with the cosine of the mean of both latitudes.
    DeltaX = (coordP2.x - coordP1.x) * sm_Per_Breitengrad * CType(Cos((coordP2.y + coordP1.y) / 2 * RadPerGrad), Single)
    DeltaY = (coordP2.y - coordP1.y) * sm_Per_Breitengrad
    Dim vecRes As New Vector2(DeltaX, DeltaY)
    Return vecRes
  End Function

  ' Distanz zweier geoPositionen in SM zurückgeben
  Public Shared Function Distanz_GeoSm(ByVal coordP1 As cGeoPos, ByVal coordP2 As cGeoPos) As Single
    Dim DeltaX As Single
    Dim DeltaY As Single
    DeltaX = (coordP2.x - coordP1.x) * sm_Per_Breitengrad * CType(Cos((coordP2.y + coordP1.y) / 2 * RadPerGrad), Single)
    DeltaY = (coordP2.y - coordP1.y) * sm_Per_Breitengrad
    ' Applies Pythagoras to the east and north miles from the same flat approximation as
    ' vecDelta_GeoSm.
    Return CType(Sqrt(DeltaX * DeltaX + DeltaY * DeltaY), Single)
  End Function

  ' Umwandlung: Winkel (Grad) in Richtungswinkelkurs (RWK)
  Public Shared Function RWK_von_Winkel(ByVal sngWinkel As Single) As Single
    Dim WK As Single

    ' East (0°) becomes 90 and north (90°) becomes 0. West (180°) gives -90, which is wrapped to
    ' 270.
    WK = -sngWinkel + 90
    ' Werte wieder in den Bereich 0 <= WK <= 360 grd bringen:
    If WK < 0 Then WK += 360
    If WK > 360 Then WK -= 360

    Return WK
  End Function

  Public Shared Function Winkel_von_RWK(ByVal sngRwk As Single) As Single
    Dim Phi As Single

    ' Works as the inverse of RWK_von_Winkel: course 90 gives 0°, and course 180 gives -90, which
    ' is wrapped to 270.
    Phi = 90 - sngRwk

    If Phi < 0 Then Phi += 360
    If Phi > 360 Then Phi -= 360

    Return Phi
  End Function


  ReadOnly Property x_g() As Single
    Get
      ' Degrees are cut toward zero, so -12.7 gives -12 and 12.7 gives 12.
      Return CType(IIf(x < 0, Math.Ceiling(x), Math.Floor(x)), Single)
    End Get
  End Property
  ReadOnly Property x_m() As Single
    Get
      ' Minutes come from the fractional part of the absolute value; for example, 12.5 gives 30.
      Return (Math.Abs(x) - Int(Math.Abs(x))) * 60
    End Get
  End Property
  ReadOnly Property x_dir() As String
    Get
      Return CType(IIf(x < 0, "W", "E"), String)
    End Get
  End Property


  ReadOnly Property y_g() As Single
    Get
      Return CType(IIf(y < 0, Math.Ceiling(y), Math.Floor(y)), Single)
    End Get
  End Property
  ReadOnly Property y_m() As Single
    Get
      Return (Math.Abs(y) - Int(Math.Abs(y))) * 60
    End Get
  End Property
  ReadOnly Property y_dir() As String
    Get
      Return CType(IIf(y < 0, "S", "N"), String)
    End Get
  End Property

  ''' <summary>
  ''' The sign goes into the direction letter, so x = -12.5 gives "W 012°30.0000'".
  ''' </summary>
  ReadOnly Property x_Text() As String
    Get
      Dim strText As String
      strText = x_dir & " "
      strText &= Math.Abs(x_g).ToString("000") & "°"
      strText &= x_m.ToString("00.0000") & "'"
      Return strText
    End Get
  End Property

  ReadOnly Property y_Text() As String
    Get
      Dim strText As String
      ' Latitude is also padded to three degree digits; for example, 54.25 gives "N 054°15.0000'".
      strText = y_dir & " "
      strText &= Math.Abs(y_g).ToString("000") & "°"
      strText &= y_m.ToString("00.0000") & "'"
      Return strText
    End Get
  End Property


  Public Function isEqual(ByVal posGeo As cGeoPos) As Boolean
    ' Compares the wrapped getter values exactly, so a stored 190 and a stored -170 count as
    ' equal.
    Return posGeo.x = x And posGeo.y = y
  End Function

End Class


Public Class cPixPos
  Inherits cKoordinate


  Sub New()
    MyBase.New()
  End Sub

  Sub New(ByVal x As Single, ByVal y As Single)
    MyBase.New(x, y)
  End Sub

  ReadOnly Property Len() As Single
    Get
      Return vector.Length
    End Get
  End Property

  ''' <summary>
  ''' Uses the same angle convention as KartesischInPolar but in degrees, from -90 to 270. The zero
  ''' vector gives 0.
  ''' </summary>
  ReadOnly Property Winkel() As Single
    Get
      Dim dbl As Double
      If x = 0 Then
        If y > 0 Then Return 90
        If y < 0 Then Return -90
        Return 0
      End If
      dbl = Atan(y / x)
      If x < 0 Then dbl += Math.PI
      Return CType(dbl / Math.PI * 180, Single)
    End Get
  End Property

  'dreht einen Vektor um sngAlpha Grad
  Public Sub Rotate(ByVal sngAlpha As Single)
    ' Rotates by converting to length and angle, adding sngAlpha in degrees and converting back.
    ' Positive values turn from +x toward +y.
    Dim sngLen As Single
    Dim sngWinkel As Single

    sngLen = Me.Len
    sngWinkel = Me.Winkel
    sngWinkel += sngAlpha
    sngWinkel = CType(sngWinkel / 180 * Math.PI, Single)
    x = CType(sngLen * Math.Cos(sngWinkel), Single)
    y = CType(sngLen * Math.Sin(sngWinkel), Single)

  End Sub

  'Normalvektor zurückgeben
  Public Sub Normalize()
    ' A zero vector gives length 0, and Single division then yields NaN components instead of an
    ' exception.
    Dim sngLen As Single
    sngLen = Me.Len
    x = x / sngLen
    y = y / sngLen
  End Sub

End Class
