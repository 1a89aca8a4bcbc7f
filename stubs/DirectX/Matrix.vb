' Stand-in für Microsoft.DirectX.Matrix (Managed DirectX 1.1): 4x4-Matrix mit echter Rechnung,
' Zeilenvektoren (v' = v * M), linkshändig. Die Instanzmethoden Translate/RotateX/Y/Z/Scale
' überschreiben die Matrix wie in MDX; Multiply(m) als Instanzmethode multipliziert von rechts.
Namespace Microsoft.DirectX

    ''' <summary>
    ''' Computes real 4x4 row-vector, left-handed transforms as Managed DirectX does, but unlike the
    ''' library's Matrix it offers only Identity, the overwriting Translate, Scale and RotateX/Y/Z,
    ''' Multiply, LookAtLH and PerspectiveFovLH, with no static Translation, Rotation or Scaling
    ''' factories and no Invert or Transpose.
    ''' </summary>
    <Serializable()> _
    Public Structure Matrix
        Public M11 As Single, M12 As Single, M13 As Single, M14 As Single
        Public M21 As Single, M22 As Single, M23 As Single, M24 As Single
        Public M31 As Single, M32 As Single, M33 As Single, M34 As Single
        Public M41 As Single, M42 As Single, M43 As Single, M44 As Single

        Public Shared ReadOnly Property Identity() As Matrix
            Get
                Dim m As New Matrix
                m.M11 = 1 : m.M22 = 1 : m.M33 = 1 : m.M44 = 1
                Return m
            End Get
        End Property

#Region "Instanzmethoden (überschreiben die Matrix)"
        Private Sub CopyFrom(ByVal m As Matrix)
            M11 = m.M11 : M12 = m.M12 : M13 = m.M13 : M14 = m.M14
            M21 = m.M21 : M22 = m.M22 : M23 = m.M23 : M24 = m.M24
            M31 = m.M31 : M32 = m.M32 : M33 = m.M33 : M34 = m.M34
            M41 = m.M41 : M42 = m.M42 : M43 = m.M43 : M44 = m.M44
        End Sub

        Public Sub Translate(ByVal x As Single, ByVal y As Single, ByVal z As Single)
            CopyFrom(Identity)
            M41 = x : M42 = y : M43 = z
        End Sub

        Public Sub Translate(ByVal v As Vector3)
            Translate(v.X, v.Y, v.Z)
        End Sub

        Public Sub Scale(ByVal x As Single, ByVal y As Single, ByVal z As Single)
            CopyFrom(Identity)
            M11 = x : M22 = y : M33 = z
        End Sub

        Public Sub Scale(ByVal v As Vector3)
            Scale(v.X, v.Y, v.Z)
        End Sub

        Public Sub RotateX(ByVal angle As Single)
            Dim c As Single = CSng(Math.Cos(angle)), s As Single = CSng(Math.Sin(angle))
            CopyFrom(Identity)
            M22 = c : M23 = s : M32 = -s : M33 = c
        End Sub

        Public Sub RotateY(ByVal angle As Single)
            Dim c As Single = CSng(Math.Cos(angle)), s As Single = CSng(Math.Sin(angle))
            CopyFrom(Identity)
            M11 = c : M13 = -s : M31 = s : M33 = c
        End Sub

        Public Sub RotateZ(ByVal angle As Single)
            Dim c As Single = CSng(Math.Cos(angle)), s As Single = CSng(Math.Sin(angle))
            CopyFrom(Identity)
            M11 = c : M12 = s : M21 = -s : M22 = c
        End Sub

        Public Sub Multiply(ByVal m As Matrix)
            CopyFrom(Multiply(Me, m))
        End Sub
#End Region

#Region "Statische Methoden"
        Public Shared Function Multiply(ByVal a As Matrix, ByVal b As Matrix) As Matrix
            Dim r As New Matrix
            r.M11 = a.M11 * b.M11 + a.M12 * b.M21 + a.M13 * b.M31 + a.M14 * b.M41
            r.M12 = a.M11 * b.M12 + a.M12 * b.M22 + a.M13 * b.M32 + a.M14 * b.M42
            r.M13 = a.M11 * b.M13 + a.M12 * b.M23 + a.M13 * b.M33 + a.M14 * b.M43
            r.M14 = a.M11 * b.M14 + a.M12 * b.M24 + a.M13 * b.M34 + a.M14 * b.M44
            r.M21 = a.M21 * b.M11 + a.M22 * b.M21 + a.M23 * b.M31 + a.M24 * b.M41
            r.M22 = a.M21 * b.M12 + a.M22 * b.M22 + a.M23 * b.M32 + a.M24 * b.M42
            r.M23 = a.M21 * b.M13 + a.M22 * b.M23 + a.M23 * b.M33 + a.M24 * b.M43
            r.M24 = a.M21 * b.M14 + a.M22 * b.M24 + a.M23 * b.M34 + a.M24 * b.M44
            r.M31 = a.M31 * b.M11 + a.M32 * b.M21 + a.M33 * b.M31 + a.M34 * b.M41
            r.M32 = a.M31 * b.M12 + a.M32 * b.M22 + a.M33 * b.M32 + a.M34 * b.M42
            r.M33 = a.M31 * b.M13 + a.M32 * b.M23 + a.M33 * b.M33 + a.M34 * b.M43
            r.M34 = a.M31 * b.M14 + a.M32 * b.M24 + a.M33 * b.M34 + a.M34 * b.M44
            r.M41 = a.M41 * b.M11 + a.M42 * b.M21 + a.M43 * b.M31 + a.M44 * b.M41
            r.M42 = a.M41 * b.M12 + a.M42 * b.M22 + a.M43 * b.M32 + a.M44 * b.M42
            r.M43 = a.M41 * b.M13 + a.M42 * b.M23 + a.M43 * b.M33 + a.M44 * b.M43
            r.M44 = a.M41 * b.M14 + a.M42 * b.M24 + a.M43 * b.M34 + a.M44 * b.M44
            Return r
        End Function

        Public Shared Operator *(ByVal a As Matrix, ByVal b As Matrix) As Matrix
            Return Multiply(a, b)
        End Operator

        ''' <summary>Kamera (linkshändig): Blick von eye nach at, up gibt die Hochrichtung.</summary>
        Public Shared Function LookAtLH(ByVal eye As Vector3, ByVal at As Vector3, ByVal up As Vector3) As Matrix
            Dim zAxis As Vector3 = Vector3.Normalize(at - eye)
            Dim xAxis As Vector3 = Vector3.Normalize(Vector3.Cross(up, zAxis))
            Dim yAxis As Vector3 = Vector3.Cross(zAxis, xAxis)
            Dim m As Matrix = Identity
            m.M11 = xAxis.X : m.M12 = yAxis.X : m.M13 = zAxis.X
            m.M21 = xAxis.Y : m.M22 = yAxis.Y : m.M23 = zAxis.Y
            m.M31 = xAxis.Z : m.M32 = yAxis.Z : m.M33 = zAxis.Z
            m.M41 = -Vector3.Dot(xAxis, eye) : m.M42 = -Vector3.Dot(yAxis, eye) : m.M43 = -Vector3.Dot(zAxis, eye)
            Return m
        End Function

        ''' <summary>Perspektive (linkshändig) aus vertikalem Sichtwinkel und Seitenverhältnis.</summary>
        Public Shared Function PerspectiveFovLH(ByVal fieldOfViewY As Single, ByVal aspectRatio As Single, _
                                                ByVal znearPlane As Single, ByVal zfarPlane As Single) As Matrix
            Dim yScale As Single = CSng(1.0 / Math.Tan(fieldOfViewY / 2.0))
            Dim m As New Matrix
            m.M11 = yScale / aspectRatio
            m.M22 = yScale
            m.M33 = zfarPlane / (zfarPlane - znearPlane)
            m.M34 = 1
            m.M43 = -znearPlane * zfarPlane / (zfarPlane - znearPlane)
            Return m
        End Function
#End Region

    End Structure

End Namespace
