' Stand-in für Microsoft.DirectX.Vector3 (Managed DirectX 1.1): 3-D-Vektor mit echter Rechnung.
Namespace Microsoft.DirectX

    <Serializable()> _
    Public Structure Vector3
        Public X As Single
        Public Y As Single
        Public Z As Single

        Public Sub New(ByVal valueX As Single, ByVal valueY As Single, ByVal valueZ As Single)
            X = valueX : Y = valueY : Z = valueZ
        End Sub

        ''' <summary>Skaliert diesen Vektor (wie MDX: verändert die Instanz).</summary>
        Public Sub Scale(ByVal s As Single)
            X *= s : Y *= s : Z *= s
        End Sub

        Public Sub Normalize()
            Dim l As Single = CSng(Math.Sqrt(X * X + Y * Y + Z * Z))
            If l <> 0 Then Scale(1.0F / l)
        End Sub

        Public Shared Function Normalize(ByVal v As Vector3) As Vector3
            v.Normalize()
            Return v
        End Function

        Public Shared Function Dot(ByVal a As Vector3, ByVal b As Vector3) As Single
            Return a.X * b.X + a.Y * b.Y + a.Z * b.Z
        End Function

        Public Shared Function Cross(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.Y * b.Z - a.Z * b.Y, a.Z * b.X - a.X * b.Z, a.X * b.Y - a.Y * b.X)
        End Function

        ''' <summary>v * m (Zeilenvektor, w = 1) mit Division durch w.</summary>
        Public Shared Function TransformCoordinate(ByVal v As Vector3, ByVal m As Matrix) As Vector3
            Dim x As Single = v.X * m.M11 + v.Y * m.M21 + v.Z * m.M31 + m.M41
            Dim y As Single = v.X * m.M12 + v.Y * m.M22 + v.Z * m.M32 + m.M42
            Dim z As Single = v.X * m.M13 + v.Y * m.M23 + v.Z * m.M33 + m.M43
            Dim w As Single = v.X * m.M14 + v.Y * m.M24 + v.Z * m.M34 + m.M44
            ' When w is 0 the result here stays undivided, whereas MDX's TransformCoordinate
            ' always divides by w, so such a point would come back with infinite or NaN components
            ' there.
            If w <> 0 AndAlso w <> 1 Then Return New Vector3(x / w, y / w, z / w)
            Return New Vector3(x, y, z)
        End Function

        Public Shared Operator -(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
        End Operator

        Public Shared Operator =(ByVal a As Vector3, ByVal b As Vector3) As Boolean
            Return a.X = b.X AndAlso a.Y = b.Y AndAlso a.Z = b.Z
        End Operator

        Public Shared Operator <>(ByVal a As Vector3, ByVal b As Vector3) As Boolean
            Return Not (a = b)
        End Operator

        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Return TypeOf obj Is Vector3 AndAlso Me = CType(obj, Vector3)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return X.GetHashCode() Xor Y.GetHashCode() Xor Z.GetHashCode()
        End Function

    End Structure

End Namespace
