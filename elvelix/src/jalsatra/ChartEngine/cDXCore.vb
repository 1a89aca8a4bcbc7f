' Drives a Direct3D device bound to a Windows Forms control and draws a tiled chart on it, with
' overlay layers supplied through events. The constructor builds the device first and then a
' cMapMatrix that loads and draws the tiles. Each Render call clears the back buffer and places a
' camera from the zoom, rotation, tilt and reference point. It then draws the tile matrix and
' raises dxRender for layers 0 to 10, 1000 and 90 under that camera, and for 99 and 100 under a
' fixed screen camera, before presenting. Device failures set a reset flag that the next Render
' uses to rebuild the device, and the load methods hold a lock flag that makes Render skip frames.
Imports elvelix.jalsatra.VistaCore
Imports elvelix.jalsatra.DirectXDeviceCheck

Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Imports System.Math

Imports System.Runtime.InteropServices

Imports BelneNix.Msg_DK
Imports System.ComponentModel


Namespace jalsatra.ChartEngine
'*****************************************************************************
'*****************************************************************************
Public Class cDXCore

  ' **************************************************************************
  ' * Konstanten 
  ' **************************************************************************
    ' -----------------------------------------------------------------------------------------
    ' Festlegung der Art der Ausgabe:
    ' True: Ausgabe der Loutput-Freigabe-Bilder aus denen die Flaeche erzeugt wird
    ' False: Ausgabe der Flaechen flaechenhaft
    '   (bessere Ausgabequalitaet, da die kartogr. Petroglyphen auf den Bildern i.d.R. nicht
    '   an den Bildraendern berausanschliessen)
    ' -----------------------------------------------------------------------------------------
    Private Const cblnRender_BitBlt As Boolean = False
    Private Const cblnAnzeige_Kachelraster As Boolean = False


    ''' <summary>
    ''' Vertical field of view; the chart and screen cameras derive their distance from half of it,
    ''' tan(PI/8) ≈ 0.4142.
    ''' </summary>
    Private Const csngFieldOfViewY As Single = PI / 4          ' 45Grad -> PI/4
    Private Const csngZNearPlane As Single = 0.0F
    Private Const csngZFarPlane As Single = 1000.0F
    ''' <summary>
    ''' Range the Zoomfaktor setter clamps into; zoom divides the camera distance, so 4 puts the
    ''' camera at a quarter of its zoom-1 distance.
    ''' </summary>
    Private Const csngZoom_Min As Single = 0.25
    Private Const csngZoom_Max As Single = 4

    ' **************************************************************************
    ' * Variablen
    ' **************************************************************************
    Private blnResetDevice As Boolean = False

    ''' <summary>
    ''' Control the device renders into; its size feeds the back buffer, the aspect ratio and both
    ''' camera distances.
    ''' </summary>
    Private ctlView As Control = Nothing
    ''' <summary>
    ''' Control size in pixels captured by d3dDevice_Init; it stays fixed until the next device
    ''' rebuild even if the control is resized.
    ''' </summary>
    Private sngWidthScreenPixel As Single = 0.0F
    Private sngHeightScreenPixel As Single = 0.0F

    Private strChartDirectory As String = ""
    ''' <summary>
    ''' Adapter index for both the caps query and device creation; nothing in this class changes it
    ''' from 0.
    ''' </summary>
    Private intAdapter As Integer = 0

    ''' <summary>
    ''' Replaced on every rebuild by d3dDevice_Create, which also moves the loss, reset and resize
    ''' handlers to the new instance.
    ''' </summary>
    Private WithEvents d3dDevice As Device = Nothing
    ''' <summary>
    ''' Created once and reused by each rebuild, with the back buffer size refreshed from the
    ''' control every time.
    ''' </summary>
    Private ppDevice As PresentParameters = Nothing

    ''' <summary>
    ''' Texture size limits read from the adapter caps during each rebuild.
    ''' </summary>
    Public Structure typDeviceParam
        Public intMaxTextureWidth As Integer
        Public intMaxTextureHeight As Integer
    End Structure
    Private udtDeviceParam As typDeviceParam
    ''' <summary>
    ''' Set by the load methods so that Render returns False instead of drawing while tiles are
    ''' being replaced.
    ''' </summary>
    Private blnLockRendering As Boolean = False
    ''' <summary>
    ''' False from the start of a rebuild or a device loss until d3dDevice_Init completes; Render
    ''' draws nothing while it is False.
    ''' </summary>
    Private blnDeviceValid As Boolean = False

    ' *************************************************************************
    ' **
    ' *************************************************************************
    Public oTGFLoader As cTGFLoader

    ''' <summary>
    ''' Owns the chart tiles; it is created after the first device build and reset whenever the
    ''' device is rebuilt.
    ''' </summary>
    Private oMapMatrix As cMapMatrix
    Private udtMapRegion As typMapRegion

    ' **************************************************************************
    ' * Viewport Variablen *** ACHTUNG: Bezugspunkt ist oberer, linker Ecke d. Rechtecks ***
    ' **************************************************************************
    Private pixPos_Bezugspunkt As New cPixPos(0, 0)

    ' **************************************************************************
    ' * Hintergrund
    ' **************************************************************************
    Private cColBackground_Default As Color = Color.White
    ''' <summary>
    ''' Clear colour in night mode; otherwise the control's own BackColor is used.
    ''' </summary>
    Private cColBackground_Night As Color = Color.Black

    ' **************************************************************************
    ' * Kartenausschnitt
    ' **************************************************************************
    Private sngZoomFaktor As Single = 1.0
    ''' <summary>
    ''' Degrees, wrapped by the ChartRotation setter into the open range -360 to 360.
    ''' </summary>
    Private sngChartRotation As Single = 0.0
    ''' <summary>
    ''' Tilt in degrees, clamped to 0..70 by its setter; 0 looks straight down on the chart.
    ''' </summary>
    Private sngChartNeigung As Single = 0.0

    ''' <summary>
    ''' Shared, so switching night mode through one instance changes the clear colour of every
    ''' cDXCore.
    ''' </summary>
    Private Shared blnNachtsichtModus As Boolean

    Public ReadOnly Property Device() As Device
        Get
            Return d3dDevice
        End Get
    End Property

    Public Shared ReadOnly Property LineAntialias() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Delegates to the shared limit of cMapMatrix, so it does not depend on the loaded map.
    ''' </summary>
    Public ReadOnly Property NoTiles_Max() As Integer
        Get
            Return cMapMatrix.Dimension_Max
        End Get
    End Property

    Public ReadOnly Property WidthScreenPixel() As Single
        Get
            Return sngWidthScreenPixel
        End Get
    End Property

    Public ReadOnly Property HeightScreenPixel() As Single
        Get
            Return sngHeightScreenPixel
        End Get
    End Property

    ''' <summary>
    ''' The getter hands out a new cPixPos, so changing the returned object does not move the
    ''' camera; the setter copies the coordinates into the existing field rather than keeping the
    ''' caller's object.
    ''' </summary>
    Public Property pixPos_ReferenzPunkt() As cPixPos
        Get
            Return New cPixPos(pixPos_Bezugspunkt.x, pixPos_Bezugspunkt.y)
        End Get
        Set(ByVal Value As cPixPos)
            pixPos_Bezugspunkt.x = Value.x
            pixPos_Bezugspunkt.y = Value.y
        End Set
    End Property

    ' **************************************************************************
    ' *
    ' **************************************************************************
    Public Event dxRender(ByVal sender As Object, ByVal intEbene As Integer)
    ''' <summary>
    ''' Raised by d3dDevice_Init after the device states are set but before the device is marked
    ''' valid and the map matrix is reset; AfterCoreReset follows both.
    ''' </summary>
    Public Event CoreReset(ByVal sender As Object)
    Public Event AfterCoreReset(ByVal sender As Object)

    Private Declare Function BitBlt Lib "gdi32" (ByVal hDestDC As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer
    Private Declare Function GetDC Lib "user32" (ByVal hWnd As Integer) As IntPtr
    Private Declare Function ReleaseDC Lib "user32" (ByVal hWnd As Integer, ByVal hDc As IntPtr) As Integer

    Private Const SRCCOPY As Integer = &HCC0020

    ' **************************************************************************
    ' *
    ' **************************************************************************
    Public Sub New(ByVal ctlViewport As Control, _
                    ByVal strChartDirectory As String)

        ' The control is stored first because d3dDevice_InitComplete reads its client size; if
        ' that build fails, the reset flag stays set and the first Render retries it.
        Me.ctlView = ctlViewport
        Me.strChartDirectory = strChartDirectory

        oTGFLoader = New cTGFLoader

        ' Runs before oMapMatrix exists, so d3dDevice_Init skips the matrix reset on this first
        ' build.
        d3dDevice_InitComplete()

        oMapMatrix = New cMapMatrix(Me, Me.strChartDirectory, 3, 1024)

    End Sub
    ' **************************************************************************
    ' *
    ' **************************************************************************
    Private Sub DisposeObjects()
        ' Errors from disposing the matrix are swallowed.
        Try
            oMapMatrix.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    ' **************************************************************************
    ' *
    ' **************************************************************************
    Private Function d3dDevice_InitComplete() As Boolean

        ' Rebuilds the whole device: present parameters, caps, creation and initial states.
        ' Returns True on success; any exception leaves blnResetDevice set so the next Render
        ' calls this again.
        Try

            ' Marked invalid first so that a failure part way through leaves Render skipping
            ' frames.
            blnDeviceValid = False

            ' *************************************************************************
            ' * +++ Screen +++
            ' *************************************************************************
            If (ppDevice Is Nothing) Then ppDevice = New PresentParameters
            ' Windowed with Discard and one back buffer sized to the control's client area at
            ' rebuild time; a later resize only takes effect after another rebuild.
            With ppDevice
                .Windowed = True
                .SwapEffect = SwapEffect.Discard

                .BackBufferCount = 1
                ' Format.Unknown lets a windowed device use the current display format.
                .BackBufferFormat = Format.Unknown

                .BackBufferWidth = ctlView.ClientRectangle.Width
                .BackBufferHeight = ctlView.ClientRectangle.Height

                ' Requests a back buffer that can be locked.
                .PresentFlag = PresentFlag.LockableBackBuffer
            End With

            ' Retrieve constraints from the adapter
            Dim deviceCapabilities As Microsoft.DirectX.Direct3D.Caps = Microsoft.DirectX.Direct3D.Manager.GetDeviceCaps(intAdapter, DeviceType.Hardware)
            ' Limits come from the hardware device type on the same adapter the device is created
            ' on.
            udtDeviceParam.intMaxTextureWidth = deviceCapabilities.MaxTextureWidth
            udtDeviceParam.intMaxTextureHeight = deviceCapabilities.MaxTextureHeight

            ' Creation must come before d3dDevice_Init, which sets transforms and states on the
            ' new device.
            Call d3dDevice_Create()
            Call d3dDevice_Init()

            ' Cleared only when both steps succeeded; Render tests this flag before anything else.
            blnResetDevice = False

            Return (True)

        Catch ex As Exception

            ' A failure leaves the device invalid with a reset pending, so the next Render tries
            ' again.
            blnResetDevice = True
            Return (False)

        End Try

    End Function

    ''' <summary>
    ''' Requests a full rebuild: Render stops drawing at once, and its next call runs
    ''' d3dDevice_InitComplete and returns False for that frame.
    ''' </summary>
    Public Sub setDeviceReset()
        blnDeviceValid = False
        blnResetDevice = True
    End Sub

    ''' <summary>
    ''' The old device is unhooked and disposed before the new one is made, so its events no longer
    ''' reach this instance. Vertex processing follows adapt: a pure hardware device when it reports
    ''' IsAPureDevice and SupportsHardwareTnL, hardware processing when only SupportsHardwareTnL
    ''' holds, otherwise software processing.
    ''' </summary>
    Private Sub d3dDevice_Create()

        If (Not d3dDevice Is Nothing) Then
            RemoveHandler d3dDevice.DeviceLost, New System.EventHandler(AddressOf Me.On_LostDevice)
            RemoveHandler d3dDevice.DeviceReset, New System.EventHandler(AddressOf Me.On_ResetDevice)
            RemoveHandler d3dDevice.DeviceResizing, AddressOf Me.On_DeviceResizing

            d3dDevice.Dispose()
            d3dDevice = Nothing
        End If

        Dim adapt As Adapter
        adapt = New Adapter(intAdapter, ctlView)

        If adapt.IsAPureDevice And adapt.SupportsHardwareTnL Then

            d3dDevice = New Device(intAdapter, DeviceType.Hardware, ctlView, CreateFlags.HardwareVertexProcessing Or CreateFlags.PureDevice, ppDevice)

        ElseIf adapt.SupportsHardwareTnL Then

            d3dDevice = New Device(intAdapter, DeviceType.Hardware, ctlView, CreateFlags.HardwareVertexProcessing, ppDevice)

        Else

            d3dDevice = New Device(intAdapter, DeviceType.Hardware, ctlView, CreateFlags.SoftwareVertexProcessing, ppDevice)

        End If

        ' Handlers are attached to each new Device, since every rebuild replaces the instance.
        AddHandler d3dDevice.DeviceLost, New System.EventHandler(AddressOf Me.On_LostDevice)
        AddHandler d3dDevice.DeviceReset, New System.EventHandler(AddressOf Me.On_ResetDevice)
        AddHandler d3dDevice.DeviceResizing, AddressOf Me.On_DeviceResizing

    End Sub

    ''' <summary>
    ''' Sets the initial camera, projection and render states on a freshly created device, then
    ''' announces the reset; exits without changes if the control or the device is missing.
    ''' </summary>
    Private Sub d3dDevice_Init()
        
        If ctlView Is Nothing Then Exit Sub
        If d3dDevice Is Nothing Or ppDevice Is Nothing Then Exit Sub

        ' These pixel sizes give the aspect ratio for the projection below (800 by 600 gives
        ' 1.333), which stays fixed until the next rebuild, and they drive the camera distances in
        ' every frame.
        sngWidthScreenPixel = ctlView.Width
        sngHeightScreenPixel = ctlView.Height

        d3dDevice.RenderState.CullMode = Cull.CounterClockwise

        Dim sngRatio_X_to_Y As Single
        Dim vecEyePosition As Vector3
        Dim vecLookAt_Target As Vector3
        Dim vecLookup_Up As Vector3

        Dim sngEyePosition_X As Single = 0.0
        Dim sngEyePosition_Y As Single = 0.0

        ' Parameter für die Viewmatrix
        vecEyePosition = New Vector3(sngEyePosition_X, sngEyePosition_Y, -100.0F)
        ' Placeholder view 100 units in front of the origin; Render replaces it through
        ' setCamPosition_Chart before drawing.
        vecLookAt_Target = New Vector3(sngEyePosition_X, sngEyePosition_Y, 0.0F)
        vecLookup_Up = New Vector3(0.0F, 1.0F, 0.0F)

        ' Here change the view position and angle of the camera
        d3dDevice.Transform.View = Matrix.LookAtLH(vecEyePosition, _
                        vecLookAt_Target, vecLookup_Up)

        ' Parameter für die Projektionsmatrix
        sngRatio_X_to_Y = sngWidthScreenPixel / sngHeightScreenPixel

        ' Set the projection matrix. 
        d3dDevice.Transform.Projection = Matrix.PerspectiveFovLH(csngFieldOfViewY, _
                                                        sngRatio_X_to_Y, csngZNearPlane, csngZFarPlane)

        ' Set up lighting.
        d3dDevice.Lights(0).Type = LightType.Directional
        ' The light is configured, but lighting is switched off below, so geometry is drawn with
        ' its own vertex colours.
        d3dDevice.Lights(0).Diffuse = Color.Black
        d3dDevice.Lights(0).Ambient = Color.White
        d3dDevice.Lights(0).Specular = Color.Black
        d3dDevice.Lights(0).Direction = New Vector3(0.0F, 0.0F, 1.0F)
        d3dDevice.Lights(0).Enabled = True
        d3dDevice.Lights(0).Update()

        d3dDevice.RenderState.Lighting = False
        d3dDevice.RenderState.Ambient = Color.FromArgb(255, 255, 255)

        ' Handlers run while the device is still marked invalid, and before the tile matrix is
        ' reset.
        RaiseEvent CoreReset(Me)
        blnDeviceValid = True

        ' Nothing on the first build from the constructor.
        If Not oMapMatrix Is Nothing Then oMapMatrix.Reset_MapMatrix(True)

        RaiseEvent AfterCoreReset(Me)

    End Sub

    ''' <summary>
    ''' Render then returns False until something requests a reset, because only d3dDevice_Init sets
    ''' the valid flag back.
    ''' </summary>
    Private Sub On_LostDevice(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not (TypeOf sender Is Microsoft.DirectX.Direct3D.Device) Then Exit Sub
        blnDeviceValid = False

    End Sub

    ''' <summary>
    ''' Checks only the sender type; validity is restored by a rebuild, not here.
    ''' </summary>
    Private Sub On_ResetDevice(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not (TypeOf sender Is Microsoft.DirectX.Direct3D.Device) Then Exit Sub

    End Sub

    Private Sub On_DeviceResizing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles d3dDevice.DeviceResizing


    End Sub

    ''' <summary>
    ''' Presents one empty frame in the current background colour; unlike Render, it checks only
    ''' that the device exists, not the valid or lock flags.
    ''' </summary>
    Public Sub ClearView()

        If d3dDevice Is Nothing Then Exit Sub
        If (blnNachtsichtModus = False) Then
            d3dDevice.Clear(ClearFlags.Target, ctlView.BackColor, 1.0F, 0)
        Else
            d3dDevice.Clear(ClearFlags.Target, cColBackground_Night, 1.0F, 0)
        End If
        d3dDevice.BeginScene()
        d3dDevice.EndScene()
        d3dDevice.Present()

    End Sub

    ''' <summary>
    ''' Places the chart camera on a sphere around the reference point. World units are pixels
    ''' divided by 100, and the distance makes the view height at z = 0 equal the control height:
    ''' for 600 pixels, 3 / tan(PI/8) ≈ 7.243 units, or 3.621 at zoom 2.
    ''' </summary>
    Private Sub setCamPosition_Chart()

        Dim sngCamDist As Single

        Dim vecEyePosition As Vector3
        Dim vecLookAt_Target As Vector3
        Dim vecLookup_Up As Vector3
        Dim matLookAt As Matrix

        ' *************************************************************************
        ' * Das horizontale Bildeck (head)eines Dreiecks betraegt 45Grad (vertikal)
        ' *************************************************************************
        sngCamDist = CSng((sngHeightScreenPixel / 2.0F / 100.0) / Math.Tan(0.5 * csngFieldOfViewY))

        ' A higher zoom moves the camera closer, so the same view angle covers less chart.
        sngCamDist = sngCamDist / sngZoomFaktor

        ' *************************************************************************
        ' * In WinDirectX sind angegebene Winkel variiert gegenueber normaler Sehne
        ' *************************************************************************
        Dim sngNeigung_Rad As Single
        Dim sngChartRotation_Rad As Single

        ' Tilt swings the eye away from straight above the target: tilt 0 puts it at (ref.x/100,
        ' ref.y/100, -d), and tilt 30 with rotation 0 gives y = ref.y/100 - 0.5·d and z =
        ' -0.866·d.
        sngNeigung_Rad = CSng(sngChartNeigung / 180.0F * PI)
        ' The rotation enters negated, and both the eye offset and the up vector use this negated
        ' value.
        sngChartRotation_Rad = -CSng(sngChartRotation / 180.0F * PI) ' - ist wichtig!!!

        ' -------------------------------------------------------------------------
        ' - Eye Position: Position des theoretischen Bildes in der 3D Szene 
        ' -------------------------------------------------------------------------
        Dim sngEyePosition_X As Single
        Dim sngEyePosition_Y As Single
        Dim sngEyePosition_Z As Single

        ' The eye moves d·sin(tilt) opposite to the up vector set below, so a tilted view looks
        ' toward the top of the screen.
        sngEyePosition_X = -sngCamDist * CSng(Sin(sngNeigung_Rad) * Sin(sngChartRotation_Rad)) + (pixPos_Bezugspunkt.x / 100.0F)
        sngEyePosition_Y = -sngCamDist * CSng(Sin(sngNeigung_Rad) * Cos(sngChartRotation_Rad)) + (pixPos_Bezugspunkt.y / 100.0F)
        sngEyePosition_Z = -sngCamDist * CSng(Cos(sngNeigung_Rad))


        ' -------------------------------------------------------------------------
        ' - Parameter für die Viewmatrix
        ' -------------------------------------------------------------------------
        vecEyePosition = New Vector3(sngEyePosition_X, sngEyePosition_Y, sngEyePosition_Z)

        ' -------------------------------------------------------------------------
        ' -------------------------------------------------------------------------
        Dim sngChartCenter_X As Single
        Dim sngChartCenter_Y As Single
        Dim sngChartCenter_Z As Single

        ' The camera always aims at the reference point on the plane z = 0, so that point stays at
        ' the centre of the view.
        sngChartCenter_X = (pixPos_Bezugspunkt.x / 100.0F)
        sngChartCenter_Y = (pixPos_Bezugspunkt.y / 100.0F)
        sngChartCenter_Z = 0.0F

        vecLookAt_Target = New Vector3(sngChartCenter_X, sngChartCenter_Y, 0.0F)

        ' -------------------------------------------------------------------------
        ' -------------------------------------------------------------------------
        Dim sngUpVector_X As Single
        Dim sngUpVector_Y As Single
        Dim sngUpVector_Z As Single

        ' Cos, sodass zum Topp oben ist 
        sngUpVector_X = Sin(sngChartRotation_Rad)
        ' Up vector (sin r, cos r, 0) with r the negated rotation; a rotation of 90 gives r =
        ' -PI/2 and up (-1, 0, 0), turning the chart on screen.
        sngUpVector_Y = Cos(sngChartRotation_Rad)

        sngUpVector_Z = 0.0F

        vecLookup_Up = New Vector3(sngUpVector_X, sngUpVector_Y, 0.0F)


        ' Set the actual view matrix 
        matLookAt = Matrix.LookAtLH(vecEyePosition, vecLookAt_Target, vecLookup_Up)

        d3dDevice.Transform.View = matLookAt

    End Sub
    ''' <summary>
    ''' Fixed camera for screen-space layers, with no zoom, rotation, tilt or reference point. At
    ''' the zoom-1 distance one world unit is 100 pixels, and the origin is the centre of the view.
    ''' </summary>
    Private Sub setCamPosition_Screen()

        Dim vecEyePosition As Vector3
        Dim vecLookAt_Target As Vector3
        Dim vecLookup_Up As Vector3
        Dim matLookAt As Matrix

        ' -------------------------------------------------------------------------
        ' - Eye Position: Position des theoretischen Bildes in der 3D Szene 
        ' -------------------------------------------------------------------------
        Dim sngCamPos_X As Single
        Dim sngCamPos_Y As Single
        Dim sngCamPos_Z As Single

        sngCamPos_X = 0.0F
        sngCamPos_Y = 0.0F
        ' Same distance formula as the chart camera without the zoom divisor; 600 pixels gives
        ' about -7.243.
        sngCamPos_Z = -1.0F * CSng((sngHeightScreenPixel / 2.0F / 100.0) / Math.Tan(0.5 * csngFieldOfViewY))


        ' -------------------------------------------------------------------------
        ' - Parameter für die Viewmatrix
        ' -------------------------------------------------------------------------
        vecEyePosition = New Vector3(sngCamPos_X, sngCamPos_Y, sngCamPos_Z)

        ' -------------------------------------------------------------------------
        ' -------------------------------------------------------------------------
        vecLookAt_Target = New Vector3(0.0F, 0.0F, 0.0F)

        ' -------------------------------------------------------------------------
        ' -------------------------------------------------------------------------
        vecLookup_Up = New Vector3(0.0F, 1.0F, 0.0F)

        ' -------------------------------------------------------------------------
        ' Set the actual view matrix 
        matLookAt = Matrix.LookAtLH(vecEyePosition, vecLookAt_Target, vecLookup_Up)

        d3dDevice.Transform.View = matLookAt

    End Sub

    ' *************************************************************************
    ' * Zoomfaktor
    ' ************************************************************************
    Public Property Zoomfaktor() As Single
        Get
            Return sngZoomFaktor
        End Get
        Set(ByVal Value As Single)
            ' Clamps into 0.25..4; for example, 10 becomes 4 and 0.1 becomes 0.25.
            If Value < csngZoom_Min Then Value = csngZoom_Min
            If Value > csngZoom_Max Then Value = csngZoom_Max
            sngZoomFaktor = Value
        End Set
    End Property

    ' *************************************************************************
    ' * Kameraabstand
    ' ************************************************************************
    Public ReadOnly Property zDistance_Camera() As Single
        Get
            ' Same distance as the chart camera, but in pixels rather than world units: 600 pixels
            ' gives 300 / 0.4142 ≈ 724.3, and 362.1 at zoom 2.
            Dim sngzDistance_Camera As Single

            ' -------------------------------------------------------------------------
            ' - Entfernung des 'Kamera' berechnen (Hier wird eine 'Kamera' als ein Winkel definiert 
            ' -------------------------------------------------------------------------
            sngzDistance_Camera = CSng((sngHeightScreenPixel / 2.0F) / Math.Tan(0.5 * csngFieldOfViewY))

            ' -------------------------------------------------------------------------
            ' - Je größer der Abstand desto kleiner das Bild. Ein Zoomfaktor von 2 nimmt ein 
            ' - Bildausschnitt in der halben Entfernung auf
            ' -------------------------------------------------------------------------
            sngzDistance_Camera = sngzDistance_Camera / sngZoomFaktor

            Return sngzDistance_Camera
        End Get
    End Property

    ' ************************************************************************
    ' * Verdrehung der Chartorientierung
    ' ************************************************************************
    Public Property ChartRotation() As Single
        Get
            Return sngChartRotation
        End Get
        Set(ByVal Value As Single)
            ' Mod keeps the sign of the input, so 370 becomes 10, -450 becomes -90 and 360 becomes
            ' 0.
            Value = Value Mod 360.0F
            sngChartRotation = Value
        End Set
    End Property

    ' *************************************************************************
    ' * Chartneigung - Winkel, indem das Chart gedreht wird
    ' **************************************************************************************
    Public Property ChartNeigung() As Single
        Get
            Return sngChartNeigung
        End Get
        Set(ByVal Value As Single)
            ' Clamps to 0..70 degrees; for example, 85 becomes 70 and -5 becomes 0.
            If Value > 70.0 Then Value = 70.0
            If Value < 0 Then Value = 0
            sngChartNeigung = Value
        End Set
    End Property

    ' **************************************************************************
    ' * Rotation des Kartenbildes
    ' **************************************************************************
    Public Sub doChartTransformation(ByVal matrixInput As Matrix, Optional ByVal sngGamma_Add As Single = 0)
        ' *********************************************************************
        ' *********************************************************************
        Dim sngAlpha As Single
        Dim sngBeta As Single
        Dim sngGamma As Single

        ' *********************************************************************
        ' *********************************************************************
        Dim matrizResult As Matrix
        Dim matrix_RotateZ As Matrix
        Dim matrix_Translate As Matrix
        Dim matrix_RotateX As Matrix

        ' The world matrix is built as input × translation × Z rotation × X rotation, so in
        ' Direct3D's row-vector convention the input acts first.
        matrizResult = matrixInput

        ' ***********************************************************************
        ' ***********************************************************************
        d3dDevice.Transform.World = Matrix.Identity

        ' ***********************************************************************
        ' Translate ***
        ' ***********************************************************************
        Dim vecTranslate As Vector3

        vecTranslate = New Vector3(0, 0, 0)

        matrix_Translate = Matrix.Identity
        matrix_Translate.Translate(vecTranslate)
        matrizResult = Matrix.Multiply(matrizResult, matrix_Translate)

        ' ***********************************************************************
        ' *** Rotation um z-Achse ***
        ' ***********************************************************************
        matrix_RotateZ = Matrix.Identity

        sngAlpha = 0.0F
        matrix_RotateZ.RotateZ(sngAlpha)
        matrizResult = Matrix.Multiply(matrizResult, matrix_RotateZ)

        ' ***********************************************************************
        ' Nieigung der Chart (Bild liegt oder Blick senkrecht von oben
        ' ***********************************************************************
        matrix_RotateX = Matrix.Identity

        sngBeta = CSng(sngChartNeigung / 180.0F * PI)

        sngBeta = 0

        matrix_RotateX.RotateX(sngBeta)
        matrizResult = Matrix.Multiply(matrizResult, matrix_RotateX)

        ' ***********************************************************************
        ' ***********************************************************************
        d3dDevice.Transform.World = matrizResult

    End Sub

    ' ***********************************************************************************************
    ' Clear the scene
    ' Setup the world-, view-, and projection matrices.
    ' Call device's BeginScene() method, draw the plane object and call the
    ' EndScene() method to stop rendering and post rendering output back to the viewing window.
    ' ***********************************************************************************************
    Public Function Render() As Boolean

        ' Mutex um nur einen Thread pro Zeit
        If (blnLockRendering = True) Then Return (False)

        ' Returns True only when a frame was presented. The lock check above sits outside the Try,
        ' so a frame skipped during a load does not reach Finally and leaves the lock for the
        ' loader to clear.
        Try

            If (blnResetDevice = True) Then
                ' A pending reset is handled instead of drawing: the device is rebuilt, and this
                ' frame returns False even when the rebuild succeeds.
                Call d3dDevice_InitComplete()
                Return (False)
            End If

            ' *****************************************************************************************************
            ' *****************************************************************************************************
            If (blnDeviceValid = False Or ctlView.Visible = False) Then Return (False)

            ' ***********************************************************************************************
            ' Clear the scene 
            ' Setup the world-, view-, and projection matrices.
            ' Call device's BeginScene() method, draw the plane object and call the
            ' EndScene() method to stop rendering and post rendering output back to the viewing window.
            ' ***********************************************************************************************
            If (blnNachtsichtModus = False) Then
                ' The background is the control's BackColor unless night mode is on.
                d3dDevice.Clear(ClearFlags.Target, ctlView.BackColor, 1.0F, 0)
            Else
                d3dDevice.Clear(ClearFlags.Target, cColBackground_Night, 1.0F, 0)
            End If

            ' The view must be set before the map is drawn; the projection is the one left from
            ' the last rebuild.
            Call setCamPosition_Chart()

            d3dDevice.BeginScene()
            ' -------------------------------------------------------------------------------------------
            d3dDevice.SamplerState(0).MinFilter = TextureFilter.Linear
            ' Linear filtering for minification, magnification and mip levels on texture stage 0
            ' applies to the map tiles and to every layer after them.
            d3dDevice.SamplerState(0).MagFilter = TextureFilter.Linear
            d3dDevice.SamplerState(0).MipFilter = TextureFilter.Linear

            ' The world matrix becomes identity for drawing the map.
            Call doChartTransformation(Matrix.Identity, 0)


            d3dDevice.RenderState.Lighting = False
            d3dDevice.RenderState.CullMode = Cull.CounterClockwise
            ' -------------------------------------------------------------------------------------------
            d3dDevice.RenderState.ZBufferEnable = True

            ' Karte
            oMapMatrix.Render(False)

            d3dDevice.RenderState.Ambient = Color.FromArgb(255, 255, 255)
            ' -------------------------------------------------------------------------------------------
            d3dDevice.Transform.World = Matrix.Identity

            ' **********************************************************************************************************
            ' * +++ Schichtendurchlauf +++
            ' **********************************************************************************************************
            For intSchichten As Integer = 0 To 10
                ' The chart view is restored before each layer, so each handler starts from the
                ' same camera whatever the previous handler left in the View transform.
                Call setCamPosition_Chart()

                ' Eleven chart-space layers, 0 to 10, in ascending order, all drawn over the map.
                RaiseEvent dxRender(Me, intSchichten)
            Next

            ' Layers 1000 and then 90 still use the chart camera left by the loop.
            RaiseEvent dxRender(Me, 1000)

            RaiseEvent dxRender(Me, 90)

            ' From here on, layers 99 and then 100 draw with the fixed screen camera.
            Call setCamPosition_Screen()

            RaiseEvent dxRender(Me, 99)

            ' ********************************************************************************************************
            ' Cockpit / Gui ...
            ' ********************************************************************************************************
            RaiseEvent dxRender(Me, 100)

            ' ********************************************************************************************************
            ' ********************************************************************************************************
            d3dDevice.EndScene()
            ' Shows the finished frame in the control.
            d3dDevice.Present()

            Return (True)

        Catch ex As DirectXException

            ' Only Direct3D exceptions are caught; any other exception propagates to the caller,
            ' with Finally still clearing the lock.
            blnDeviceValid = False

            ' The user is warned and a full rebuild is requested, so the following call rebuilds
            ' the device.
            Warning(My.Resources.Msg_DeviceUngueltig, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)

            Call tryRecovery()
            Return (False)

        Finally

            blnLockRendering = False

        End Try

    End Function

    Private Sub tryRecovery()

        ' A lost device, one waiting for reset and any other error all get the full rebuild
        ' through setDeviceReset.
        setDeviceReset()

    End Sub

    Public Shared ReadOnly Property isNachtsichtmodus() As Boolean
        Get
            Return blnNachtsichtModus
        End Get
    End Property

    ''' <summary>
    ''' Write-only; updates the shared flag and forwards it to this instance's map matrix.
    ''' </summary>
    Public WriteOnly Property NachtsichtModus() As Boolean
        Set(ByVal Value As Boolean)
            blnNachtsichtModus = Value

            ' *
            oMapMatrix.Nachtsichtmodus = blnNachtsichtModus
        End Set
    End Property

    '****************************************************************************************************************************************************
    '* Laden der Kartendaten als Matrix (Main)
    '****************************************************************************************************************************************************
    Public Function Load_txMap(ByVal intMapDim As Integer, _
                                    ByVal intKachelSize As Integer, _
                                    ByVal astrKachelmatrix As String(,), _
                                    ByVal pixPos_RefPunkt As cPixPos _
                                    ) As Boolean
        ' Rendering is locked, the reference point is copied and the tiles named in
        ' astrKachelmatrix are loaded by the matrix. Any exception is swallowed and gives False;
        ' the cursor and the lock are restored on both paths.
        Try
            blnLockRendering = True
            Cursor.Current = Cursors.WaitCursor

            ' Bezugspunkt
            '************************************************************************************************************************************************************
            pixPos_Bezugspunkt.x = pixPos_RefPunkt.x
            pixPos_Bezugspunkt.y = pixPos_RefPunkt.y

            '************************************************************************************************************************************************************
            oMapMatrix.LoadMap_TGF(intMapDim, intKachelSize, astrKachelmatrix)

            ' ***********************************************************************************************************************************************************
            ' ***********************************************************************************************************************************************************
            Cursor.Current = Cursors.Default

            blnLockRendering = False

            Return (True)

        Catch ex As Exception

            Cursor.Current = Cursors.Default

            blnLockRendering = False
            Return False

        End Try

    End Function

    Public Function Load_txMap_FromNavImg(ByVal intMapDim As Integer, _
                                          ByVal intKachelSize As Integer, _
                                          ByVal intIdx_X0 As Integer, _
                                          ByVal intIdx_Y0 As Integer, _
                                          ByVal img As System.Drawing.Image, _
                                    ByVal pixPos_RefPunkt As cPixPos) As Boolean

        ' Same sequence as Load_txMap, but the tiles come from img, starting at the given tile
        ' indices.
        Try
            blnLockRendering = True
            Cursor.Current = Cursors.WaitCursor


            ' Bezugspunkt
            '************************************************************************************************************************************************************
            pixPos_Bezugspunkt.x = pixPos_RefPunkt.x
            pixPos_Bezugspunkt.y = pixPos_RefPunkt.y

            '************************************************************************************************************************************************************
            oMapMatrix.LoadMap_NavImg(intMapDim, intKachelSize, intIdx_X0, intIdx_Y0, img)

            ' ***********************************************************************************************************************************************************
            ' ***********************************************************************************************************************************************************
            Cursor.Current = Cursors.Default

            blnLockRendering = False

            Return (True)

        Catch ex As Exception

            Cursor.Current = Cursors.Default

            blnLockRendering = False
            Return (False)

        End Try


    End Function

    Public Sub Reset_txMap()
        ' Passes False, while the rebuild in d3dDevice_Init passes True.
        oMapMatrix.Reset_MapMatrix(False)
    End Sub

    Public Sub Reset_txFiles()
        oMapMatrix.Reset_MapFiles()
    End Sub

    Public ReadOnly Property isReset_txMap() As Boolean
        Get
            Return oMapMatrix.isReset
        End Get
    End Property

    Public Sub getMap_RegionPix(ByRef sngL_Pix As Single, ByRef sngR_Pix As Single, ByRef sngU_Pix As Single, ByRef sngO_Pix As Single)
        ' Results come back through the four ByRef parameters, filled by the matrix.
        oMapMatrix.getMap_Region(sngL_Pix, sngR_Pix, sngU_Pix, sngO_Pix)
    End Sub

End Class
End Namespace
