Option Strict On
Option Explicit On
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D


Namespace jalsatra.ChartEngine
Public Class c3DObjekt
    Inherits cPrimObject

    Private blnFill As Boolean = False
    Private colFill As Color

    Private meshObj As Mesh
    Private meshTextures() As Microsoft.DirectX.Direct3D.Texture
    Private meshMaterials() As Material
    Private Mat As Material

    Private worldFix As Matrix

    Private strXFile As String
    Private obytXFile() As Byte


    Public Event On_LoadMaterial(ByRef material As Material, ByVal intNr As Integer)
    Public Event On_LoadTexture(ByRef img As Image, ByVal strTextureName As String, ByVal intNr As Integer)
    Public Event After_LoadMesh(ByRef m As Mesh)

    '-----------------------------------------------------------------------
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal strXFileInit As String, ByVal enCoordRef As ObjCoordRef)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)
        strXFile = strXFileInit
        ' ReInit is set before InitDX, and InitDX clears it once loading is done.
        ReInit = True
        InitDX()
    End Sub

    '-----------------------------------------------------------------------
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal obytXFileInit() As Byte, ByVal enCoordRef As ObjCoordRef)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)
        obytXFile = obytXFileInit
        ReInit = True
        InitDX()
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub On_CoreReset(ByVal sender As Object)
        'Handle Device Reset
        _device = _dxCore.Device
        DisposeDX()
        InitDX()
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub InitDX()
        ' Textures and the mesh from the previous load are released before loading again.
        DisposeDX()

        ' The byte array wins over the file path when both are set. If neither is set, meshObj
        ' stays Nothing and Draw returns at once.
        If obytXFile IsNot Nothing Then
            meshObj = LoadMesh(obytXFile)
        ElseIf strXFile <> "" Then
            'else if exist load from File
            meshObj = LoadMesh(strXFile)
        End If

        ReInit = False
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub DisposeDX()

        If meshTextures IsNot Nothing Then
            For i As Integer = meshTextures.GetLowerBound(0) To meshTextures.GetUpperBound(0)
                If meshTextures(i) IsNot Nothing Then
                    If meshTextures(i).Disposed = False Then meshTextures(i).Dispose()
                    meshTextures(i) = Nothing
                End If
            Next
        End If

        If meshObj IsNot Nothing Then
            If meshObj.Disposed = False Then meshObj.Dispose()
            meshObj = Nothing
        End If

    End Sub

    '-----------------------------------------------------------------------
    Public Overrides Sub Dispose()
        DisposeDX()
        blnDisposed = True
    End Sub

#Region "Properties"

    'Load Mesh From File
    Public Property XFile() As String
        Get
            Return strXFile
        End Get
        Set(ByVal value As String)
            strXFile = value
            ReInit = True
        End Set

    End Property

    'Load Mesh From Resource
    Public Property XFileFromRes() As Byte()
        Get
            Return obytXFile
        End Get
        Set(ByVal value As Byte())
            obytXFile = value
            ReInit = True
        End Set

    End Property

#End Region
    '-----------------------------------------------------------------------
    Private Function LoadMesh(ByVal filename As String) As Mesh
        'Load Mesh

        Dim effects() As EffectInstance = Nothing
        Dim materials() As ExtendedMaterial = Nothing
        ' MeshFlags.Managed puts the mesh in the managed pool, where Direct3D keeps a
        ' system-memory copy.
        Dim m As Mesh = Mesh.FromFile(filename, MeshFlags.Managed, _device, materials, effects)

        m = ConfigMesh(m, materials)

        'FireEvent of Mesh just after loading
        RaiseEvent After_LoadMesh(m)

        Return m
    End Function

    '-----------------------------------------------------------------------
    Private Function LoadMesh(ByVal aByte As Byte()) As Mesh
        'Load Mesh
        Dim m As Mesh

        Dim tmpStream As New IO.MemoryStream(aByte)

        Dim materials() As ExtendedMaterial = Nothing
        Dim effects() As EffectInstance = Nothing
        m = Mesh.FromStream(tmpStream, MeshFlags.Managed, _device, materials, effects)

        tmpStream.Close()
        tmpStream.Dispose()

        ' ConfigMesh fills meshTextures and meshMaterials as a side effect, and the mesh itself is
        ' returned unchanged.
        m = ConfigMesh(m, materials)

        'FireEvent of Mesh just after loading
        RaiseEvent After_LoadMesh(m)

        Return m
    End Function

    '-----------------------------------------------------------------------
    Private Function ConfigMesh(ByVal m As Mesh, ByVal materials() As ExtendedMaterial) As Mesh
        'Config Mesh Loaded

        meshTextures = New Texture(materials.Length - 1) {}
        ' One material and one texture slot exist per subset. Draw draws exactly this many
        ' subsets, so a mesh swapped in After_LoadMesh must keep the same subset count.
        meshMaterials = New Material(materials.Length - 1) {}

        For n As Integer = 0 To materials.Length - 1
            'setting of our local materials array to that of the
            '.x file.. (ambient, diffuse, specular, etc..)
            meshMaterials(n) = materials(n).Material3D 'ambient= diffuse

            'FireEvent Load Material
            meshMaterials(n).Ambient = meshMaterials(n).Diffuse
            RaiseEvent On_LoadMaterial(meshMaterials(n), n)

            'if there is a texture, we create it even if there is already a texture, if there is not a texture we
            'do not want our object to be white (but rather default to the material values) so we create a default
            'white texture
            If materials(n).TextureFilename <> "" Then
                Dim tmpBmpImg As System.Drawing.Image = Nothing

                ' The resource key is the texture file name in lower case, without folder or
                ' extension, so "Tex\Wood.JPG" becomes "wood".
                Dim strRes As String = System.IO.Path.GetFileNameWithoutExtension(materials(n).TextureFilename.ToLower)
                'zuerst Ressource laden
                tmpBmpImg = TeamKernel.TeamTools.LoadImageFromRes(My.Resources.ResourceManager, strRes)
                Dim imgRes As System.Drawing.Image = tmpBmpImg

                'Textur aus Res-Bild erzeugen (Achtung durch Bmp-Stream,Bmp-Bildstream Anfangsposition zurücksetzen)

                'FireEvent Load Texture
                RaiseEvent On_LoadTexture(tmpBmpImg, strRes, n)
                ' A handler may hand in an image that it keeps itself; only the resource image is disposed here.
                If imgRes IsNot Nothing AndAlso imgRes IsNot tmpBmpImg Then imgRes.Dispose()

                If tmpBmpImg Is Nothing Then
                    Continue For
                End If

                Dim tmpBmpStream As New IO.MemoryStream
                tmpBmpImg.Save(tmpBmpStream, System.Drawing.Imaging.ImageFormat.Bmp)
                Dim intWidth As Integer = tmpBmpImg.Width
                Dim intHeight As Integer = tmpBmpImg.Height
                If tmpBmpImg Is imgRes Then tmpBmpImg.Dispose()
                tmpBmpImg = Nothing
                ' Save leaves the stream at its end, so it is rewound before the texture loader
                ' reads it. The image is re-encoded as BMP first.
                tmpBmpStream.Position = 0

                meshTextures(n) = TextureLoader.FromStream(_device, tmpBmpStream)

                tmpBmpStream.Close()
                tmpBmpStream.Dispose()
                tmpBmpStream = Nothing

            End If
        Next

        Return m
    End Function

    '-----------------------------------------------------------------------
    Public Property Alpha() As Single

    '-----------------------------------------------------------------------
    Public Property Betta() As Single

    '-----------------------------------------------------------------------
    Public Property Gamma() As Single

    '-----------------------------------------------------------------------
    Public Property Zoomfaktor() As Single = 1.0!

    '-----------------------------------------------------------------------
    Public Property ZoomfaktorX() As Single = 1.0!

    '-----------------------------------------------------------------------
    Public Property ZoomfaktorY() As Single = 1.0!

    '-----------------------------------------------------------------------
    Public Property ZoomfaktorZ() As Single = 1.0!

    '-----------------------------------------------------------------------
    Public Sub Draw()
        'draw Primitive
        If Visible = False Then Exit Sub

        ' The reload runs before initDraw, so the new mesh is used in this same call.
        If ReInit = True Then InitDX()
        'End Exit If No Object
        If meshObj Is Nothing Then Exit Sub

        initDraw()

        Dim i As Integer

        'Shift/Move
        Dim matUserOps As Matrix = Matrix.Identity
        Dim matOffset As Matrix = Matrix.Identity

        'Zoomfaktor
        'UserOps - Zoom
        If Zoomfaktor <> 1 Then
            matOffset = Matrix.Identity
            'z.B. Zoomfaktor 2 -> Strecke verlängern
            'z.B. Zoomfaktor 0,5 -> Strecke verkürzen
            matOffset.Scale(Zoomfaktor, Zoomfaktor, Zoomfaktor)
            ' Uniform and per-axis zoom multiply, so Zoomfaktor 2 with ZoomfaktorX 1.5 scales X by
            ' 3.
            matUserOps = Matrix.Multiply(matUserOps, matOffset)
        End If

        If ZoomfaktorX <> 1 Or ZoomfaktorY <> 1 Or ZoomfaktorZ <> 1 Then
            matOffset = Matrix.Identity
            matOffset.Scale(ZoomfaktorX, ZoomfaktorY, ZoomfaktorZ)
            matUserOps = Matrix.Multiply(matUserOps, matOffset)
        End If

        'UserOps - Rotate
        If Alpha <> 0.0! Then
            'Drehungen um die Z Achse
            matOffset = Matrix.Identity
            ' Degrees become radians, so 90 becomes pi/2. The steps apply in the order scale, Z,
            ' Y, X, and reordering them changes the result.
            matOffset.RotateZ(CSng(Alpha / 180 * System.Math.PI))
            matUserOps = Matrix.Multiply(matUserOps, matOffset)
        End If

        If Betta <> 0.0! Then
            'Drehungen um die Y Achse
            matOffset = Matrix.Identity
            matOffset.RotateY(CSng(Betta / 180 * System.Math.PI))
            matUserOps = Matrix.Multiply(matUserOps, matOffset)
        End If

        If Gamma <> 0.0! Then
            'Drehungen um die X Achse
            matOffset = Matrix.Identity
            matOffset.RotateX(CSng(Gamma / 180 * System.Math.PI))
            matUserOps = Matrix.Multiply(matUserOps, matOffset)
        End If

        'Lokale Welttransformtaionsmatrix ausrechnen (Zusammenstellung aller Einzeltransformationen)
        calcWorldTransform(matUserOps)

        'World-Transform setzen
        _device.Transform.World = matWorldTransform

        'drawmeshes
        For i = 0 To meshMaterials.Length - 1
            'set the material and texture for this subset
            _device.SetTexture(0, meshTextures(i))
            _device.Material = meshMaterials(i)
            'draw the mesh subset
            meshObj.DrawSubset(i)
        Next

        'clean up texture settings (important!!!)
        _device.SetTexture(0, Nothing)
    End Sub

    '-----------------------------------------------------------------------
    Public Sub Reload()
        ' Only a flag is set here. The mesh is reloaded on the next Draw.
        ReInit = True
    End Sub

End Class

End Namespace
