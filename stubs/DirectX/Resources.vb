' Stand-in für Microsoft.DirectX.Direct3D VertexBuffer, CustomVertex, Texture/TextureLoader,
' ImageInformation, Mesh, ExtendedMaterial, EffectInstance, Material, GlyphMetricsFloat
' (Managed DirectX 1.1). Die Objekte halten ihre Daten, gezeichnet wird nichts.
Namespace Microsoft.DirectX.Direct3D

    <Flags()> Public Enum Usage
        None = 0
        [WriteOnly] = 8
    End Enum

    Public Enum Pool
        [Default] = 0
        Managed = 1
        SystemMemory = 2
    End Enum

    <Flags()> Public Enum LockFlags
        None = 0
    End Enum

    <Flags()> Public Enum VertexFormats
        None = 0
        Position = 2
        Diffuse = &H40
        Texture1 = &H100
        Texture = &H100
    End Enum

    <Flags()> Public Enum Filter
        None = 1
        Point = 2
        Linear = 3
        Triangle = 4
    End Enum

    <Flags()> Public Enum MeshFlags
        Managed = &H88
    End Enum

    Public Class CustomVertex
        Public Structure PositionColored
            Public X As Single, Y As Single, Z As Single
            Public Color As Integer
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Diffuse

            Public Sub New(ByVal xvalue As Single, ByVal yvalue As Single, ByVal zvalue As Single, ByVal c As Integer)
                X = xvalue : Y = yvalue : Z = zvalue : Color = c
            End Sub
        End Structure

        Public Structure PositionTextured
            Public X As Single, Y As Single, Z As Single
            Public Tu As Single, Tv As Single
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Texture1

            Public Sub New(ByVal xvalue As Single, ByVal yvalue As Single, ByVal zvalue As Single, ByVal u As Single, ByVal v As Single)
                X = xvalue : Y = yvalue : Z = zvalue : Tu = u : Tv = v
            End Sub
        End Structure

        Public Structure PositionOnly
            Public X As Single, Y As Single, Z As Single
            Public Const Format As VertexFormats = VertexFormats.Position

            Public Sub New(ByVal xvalue As Single, ByVal yvalue As Single, ByVal zvalue As Single)
                X = xvalue : Y = yvalue : Z = zvalue
            End Sub
        End Structure
    End Class

    ''' <summary>Hält die Eckpunkte als Feld des Vertex-Typs; Lock gibt dieses Feld zurück.</summary>
    Public Class VertexBuffer
        Inherits Resource

        Private ReadOnly _data As Array

        Public Sub New(ByVal typeVertexType As Type, ByVal numVerts As Integer, ByVal device As Device, _
                       ByVal usage As Usage, ByVal vertexFormat As VertexFormats, ByVal pool As Pool)
            _data = Array.CreateInstance(typeVertexType, numVerts)
        End Sub

        Public Function Lock(ByVal offsetToLock As Integer, ByVal flags As LockFlags) As Array
            ' offsetToLock is ignored and the whole stored array comes back, whereas Direct3D
            ' locks from the given offset.
            Return _data
        End Function

        Public Sub Unlock()
        End Sub
    End Class

    Public Class BaseTexture
        Inherits Resource
    End Class

    Public Class Texture
        Inherits BaseTexture

        Public ReadOnly Width As Integer
        Public ReadOnly Height As Integer

        Public Sub New(ByVal w As Integer, ByVal h As Integer)
            Width = w : Height = h
        End Sub
    End Class

    Public Structure ImageInformation
        Public Width As Integer
        Public Height As Integer
    End Structure

    ''' <summary>Liest nur die Bildgröße (über System.Drawing), damit ein kaputtes Bild wie in
    ''' D3DX einen Fehler gibt.</summary>
    Public NotInheritable Class TextureLoader
        Private Sub New()
        End Sub

        Private Shared Function Load(ByVal stream As IO.Stream, ByRef info As ImageInformation) As Texture
            ' Image formats that System.Drawing cannot open, such as DDS or TGA, throw here
            ' although D3DX loads them.
            Using img As System.Drawing.Image = System.Drawing.Image.FromStream(stream)
                info.Width = img.Width
                info.Height = img.Height
            End Using
            Return New Texture(info.Width, info.Height)
        End Function

        Public Shared Function FromStream(ByVal device As Device, ByVal stream As IO.Stream) As Texture
            Return Load(stream, New ImageInformation)
        End Function

        Public Shared Function FromStream(ByVal device As Device, ByVal stream As IO.Stream, ByVal width As Integer, ByVal height As Integer, _
                ByVal mipLevels As Integer, ByVal usage As Usage, ByVal format As Format, ByVal pool As Pool, _
                ByVal filter As Filter, ByVal mipFilter As Filter, ByVal colorKey As Integer) As Texture
            ' Width, height and the other creation arguments are ignored, and the texture always
            ' takes the image's own size, whereas D3DX uses a requested size when one is given.
            Return Load(stream, New ImageInformation)
        End Function

        Public Shared Function FromStream(ByVal device As Device, ByVal stream As IO.Stream, ByVal width As Integer, ByVal height As Integer, _
                ByVal mipLevels As Integer, ByVal usage As Usage, ByVal format As Format, ByVal pool As Pool, _
                ByVal filter As Filter, ByVal mipFilter As Filter, ByVal colorKey As Integer, ByRef srcInformation As ImageInformation) As Texture
            Return Load(stream, srcInformation)
        End Function

        Public Shared Function FromFile(ByVal device As Device, ByVal srcFile As String, ByVal width As Integer, ByVal height As Integer, _
                ByVal mipLevels As Integer, ByVal usage As Usage, ByVal format As Format, ByVal pool As Pool, _
                ByVal filter As Filter, ByVal mipFilter As Filter, ByVal colorKey As Integer, ByRef srcInformation As ImageInformation) As Texture
            Using fs As New IO.FileStream(srcFile, IO.FileMode.Open, IO.FileAccess.Read)
                Return Load(fs, srcInformation)
            End Using
        End Function
    End Class

    Public Structure Material
        Public Ambient As System.Drawing.Color
        Public Diffuse As System.Drawing.Color
        Public Specular As System.Drawing.Color
        Public Emissive As System.Drawing.Color
    End Structure

    Public Structure ExtendedMaterial
        Public Material3D As Material
        Public TextureFilename As String
    End Structure

    Public Structure EffectInstance
        Public EffectFilename As String
    End Structure

    Public Structure GlyphMetricsFloat
        Public BlackBoxX As Single
        Public BlackBoxY As Single
        Public CellIncX As Single
        Public CellIncY As Single
    End Structure

    ''' <summary>Ein Netz ohne Geometrie. FromStream/FromFile prüfen nur den Kopf der .x-Datei
    ''' ("xof ") und geben je Material-Block ("Material") ein Material mit seinem
    ''' TextureFilename zurück.</summary>
    Public Class Mesh
        Inherits Resource

        Public Shared Function FromStream(ByVal stream As IO.Stream, ByVal options As MeshFlags, ByVal device As Device, _
                ByRef adjacency As ExtendedMaterial(), ByRef effects As EffectInstance()) As Mesh
            Dim strText As String = New IO.StreamReader(stream, Text.Encoding.ASCII).ReadToEnd()
            If Not strText.StartsWith("xof ") Then Throw New DirectXException("Keine .x-Datei")
            Dim lst As New List(Of ExtendedMaterial)
            For Each strTeil As String In strText.Split(New String() {"Material "}, StringSplitOptions.None).Skip(1)
                Dim m As New ExtendedMaterial With {.TextureFilename = ""}
                m.Material3D.Diffuse = System.Drawing.Color.White
                Dim i As Integer = strTeil.IndexOf("TextureFilename")
                If i >= 0 Then
                    Dim a As Integer = strTeil.IndexOf(""""c, i)
                    m.TextureFilename = strTeil.Substring(a + 1, strTeil.IndexOf(""""c, a + 1) - a - 1)
                End If
                lst.Add(m)
            Next
            adjacency = lst.ToArray()
            effects = New EffectInstance(lst.Count - 1) {}
            Return New Mesh
        End Function

        Public Shared Function FromFile(ByVal filename As String, ByVal options As MeshFlags, ByVal device As Device, _
                ByRef adjacency As ExtendedMaterial(), ByRef effects As EffectInstance()) As Mesh
            Using fs As New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
                Return FromStream(fs, options, device, adjacency, effects)
            End Using
        End Function

        ''' <summary>3-D-Text: die Glyphenmaße kommen aus System.Drawing (Höhe 1 = Schriftgröße).</summary>
        Public Shared Function TextFromFont(ByVal device As Device, ByVal font As System.Drawing.Font, ByVal text As String, _
                ByVal deviation As Single, ByVal extrusion As Single, ByRef glyphMetrics As GlyphMetricsFloat()) As Mesh
            ' Deviation and extrusion are ignored, and every glyph gets BlackBoxY 1 and CellIncY
            ' 0, whereas D3DX measures each glyph's outline.
            ReDim glyphMetrics(text.Length - 1)
            Using bmp As New System.Drawing.Bitmap(1, 1), g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                For i As Integer = 0 To text.Length - 1
                    Dim sz As System.Drawing.SizeF = g.MeasureString(text(i), font)
                    glyphMetrics(i).CellIncX = sz.Width / font.Size
                    glyphMetrics(i).BlackBoxX = glyphMetrics(i).CellIncX
                    glyphMetrics(i).BlackBoxY = 1.0F
                Next
            End Using
            Return New Mesh
        End Function

        Public Sub DrawSubset(ByVal attributeID As Integer)
        End Sub
    End Class

End Namespace
