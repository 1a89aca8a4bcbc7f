' Stand-in für Microsoft.DirectX.Direct3D.Device, PresentParameters, Manager/Caps, RenderState,
' Transform, Lights und SamplerState (Managed DirectX 1.1). Das Gerät merkt sich nur den
' Zustand, den es bekommt, und zeichnet nichts.
Imports System.Windows.Forms

Namespace Microsoft.DirectX.Direct3D

    Public Enum DeviceType
        Hardware = 1
        Reference = 2
        Software = 3
    End Enum

    <Flags()> Public Enum CreateFlags
        PureDevice = &H10
        SoftwareVertexProcessing = &H20
        HardwareVertexProcessing = &H40
    End Enum

    Public Enum SwapEffect
        Discard = 1
        Flip = 2
        Copy = 3
    End Enum

    <Flags()> Public Enum PresentFlag
        None = 0
        LockableBackBuffer = 1
    End Enum

    Public Enum Format
        Unknown = 0
    End Enum

    <Flags()> Public Enum ClearFlags
        Target = 1
        ZBuffer = 2
        Stencil = 4
    End Enum

    Public Enum Cull
        None = 1
        Clockwise = 2
        CounterClockwise = 3
    End Enum

    Public Enum Blend
        SourceAlpha = 5
        InvSourceAlpha = 6
    End Enum

    Public Enum TextureFilter
        None = 0
        Point = 1
        Linear = 2
        Anisotropic = 3
    End Enum

    Public Enum LightType
        Point = 1
        Spot = 2
        Directional = 3
    End Enum

    Public Enum PrimitiveType
        PointList = 1
        LineList = 2
        LineStrip = 3
        TriangleList = 4
        TriangleStrip = 5
        TriangleFan = 6
    End Enum

    Public Class PresentParameters
        Public Windowed As Boolean
        Public SwapEffect As SwapEffect
        Public BackBufferCount As Integer
        Public BackBufferFormat As Format
        Public BackBufferWidth As Integer
        Public BackBufferHeight As Integer
        Public PresentFlag As PresentFlag
    End Class

    Public Structure DeviceCaps
        Public SupportsHardwareTransformAndLight As Boolean
        Public SupportsPureDevice As Boolean
    End Structure

    Public Structure Caps
        Public MaxTextureWidth As Integer
        Public MaxTextureHeight As Integer
        Public DeviceCaps As DeviceCaps
    End Structure

    Public NotInheritable Class Manager
        Private Sub New()
        End Sub

        ''' <summary>Ein gedachter Adapter mit 4096er Texturgrenze.</summary>
        Public Shared Function GetDeviceCaps(ByVal adapter As Integer, ByVal deviceType As DeviceType) As Caps
            ' The adapter and device type are ignored, and every call returns the same fixed caps,
            ' whereas Direct3D reports what the installed adapter supports.
            Dim c As New Caps With {.MaxTextureWidth = 4096, .MaxTextureHeight = 4096}
            c.DeviceCaps.SupportsHardwareTransformAndLight = True
            c.DeviceCaps.SupportsPureDevice = True
            Return c
        End Function
    End Class

    Public Class RenderStateManager
        Public CullMode As Cull
        Public ZBufferEnable As Boolean
        Public Lighting As Boolean
        Public AlphaBlendEnable As Boolean
        Public SourceBlend As Blend
        Public DestinationBlend As Blend
        Public Ambient As System.Drawing.Color
    End Class

    Public Class Transforms
        Public World As Matrix = Matrix.Identity
        Public View As Matrix = Matrix.Identity
        Public Projection As Matrix = Matrix.Identity
    End Class

    Public Class Light
        Public Type As LightType
        Public Diffuse As System.Drawing.Color
        Public Ambient As System.Drawing.Color
        Public Specular As System.Drawing.Color
        Public Direction As Vector3
        Public Enabled As Boolean

        ''' <summary>
        ''' Update does nothing in this stub, whereas Managed DirectX uses it to pass the light's
        ''' settings to the device.
        ''' </summary>
        Public Sub Update()
        End Sub
    End Class

    Public Class Sampler
        Public MinFilter As TextureFilter
        Public MagFilter As TextureFilter
        Public MipFilter As TextureFilter
    End Class

    ''' <summary>Grundklasse der Stand-in-Objekte, die Dispose/Disposed kennen.</summary>
    Public MustInherit Class Resource
        Implements IDisposable

        Private blnDisposed As Boolean

        Public ReadOnly Property Disposed() As Boolean
            Get
                Return blnDisposed
            End Get
        End Property

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
            blnDisposed = True
        End Sub
    End Class

    Public Class Device
        Inherits Resource

        Private ReadOnly _lights As New Dictionary(Of Integer, Light)
        Private ReadOnly _samplers As New Dictionary(Of Integer, Sampler)
        Private ReadOnly _textures As New Dictionary(Of Integer, BaseTexture)

        Public ReadOnly RenderState As New RenderStateManager
        Public ReadOnly Transform As New Transforms
        Public VertexFormat As VertexFormats
        Public Material As Material

        ''' <summary>
        ''' This stub never raises these events, and Present never reports a lost device, so code
        ''' that handles device loss or reset never runs here.
        ''' </summary>
        Public Event DeviceLost As EventHandler
        Public Event DeviceReset As EventHandler
        Public Event DeviceResizing As System.ComponentModel.CancelEventHandler

        ''' <summary>
        ''' The constructor ignores all its arguments and never fails, whereas Managed DirectX
        ''' throws when the device cannot be created.
        ''' </summary>
        Public Sub New(ByVal adapter As Integer, ByVal deviceType As DeviceType, ByVal renderWindow As Control, _
                       ByVal behaviorFlags As CreateFlags, ByVal ParamArray presentationParameters() As PresentParameters)
        End Sub

        Public ReadOnly Property Lights(ByVal index As Integer) As Light
            Get
                If Not _lights.ContainsKey(index) Then _lights(index) = New Light
                Return _lights(index)
            End Get
        End Property

        Public ReadOnly Property SamplerState(ByVal index As Integer) As Sampler
            Get
                If Not _samplers.ContainsKey(index) Then _samplers(index) = New Sampler
                Return _samplers(index)
            End Get
        End Property

        Public Sub SetTexture(ByVal stage As Integer, ByVal texture As BaseTexture)
            _textures(stage) = texture
        End Sub

        Public Sub SetStreamSource(ByVal streamNumber As Integer, ByVal streamData As VertexBuffer, ByVal offsetInBytes As Integer)
        End Sub

        Public Sub DrawPrimitives(ByVal primitiveType As PrimitiveType, ByVal startVertex As Integer, ByVal primitiveCount As Integer)
        End Sub

        Public Sub Clear(ByVal flags As ClearFlags, ByVal color As System.Drawing.Color, ByVal zdepth As Single, ByVal stencil As Integer)
        End Sub

        Public Sub BeginScene()
        End Sub

        Public Sub EndScene()
        End Sub

        Public Sub Present()
        End Sub

    End Class

End Namespace
