' Common base for 3D chart primitives: it keeps a position, a placement mode and render options,
' and turns them into device render states and a world matrix. Positions are stored divided by
' 100, so one world unit is 100 pixels. A subclass sets blending, depth and culling on the shared
' device through initDraw, then calls calcWorldTransform with its own model matrix before reading
' matWorldTransform. Rotations follow the core's chart tilt (ChartNeigung) and turn
' (ChartRotation), according to the gamma and alpha rotation modes.
Imports elvelix.vistanaut.VistaCore
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D


Namespace vistanaut.ChartEngine
Public MustInherit Class cPrimObject
 Inherits cDXBase

 Protected MustOverride Overrides Sub On_CoreReset(ByVal sender As Object)
 Protected MustOverride Overrides Sub InitDX()
 Protected MustOverride Overrides Sub DisposeDX()
 Public MustOverride Overrides Sub Dispose()

 Private _posObject As Vector3
 Private _enCoordRef As ObjCoordRef
 Private _blnVisible As Boolean
 Private _enTransparency As ObjTransparency
 Private _enAlphaRotation As ObjAlphaRotation
 Private _enGammaRotation As ObjGammaRotation
 Private _enCulling As ObjCulling
 Private _enObjAlign As System.Drawing.ContentAlignment
 ''' <summary>
 ''' Raised by the alignObject setter; subclasses read and reset it through ReInit.
 ''' </summary>
 Private _blnNewInit As Boolean

 ' Die Position kommt in Pixeln und wird wie bei Pos_Pixel in 1/100 abgelegt. Neue Objekte sind
 ' sichtbar.
 Protected Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef)
  MyBase.New(oDXCore)
  _posObject = pos_Pix
  ' For example, a position of (250, 100, 0) px is stored as (2.5, 1, 0).
  _posObject.Scale(0.01!)
  _enCoordRef = enCoordRef
  _blnVisible = True
 End Sub

 Public Overridable Property Pos_Pixel() As Vector3
  Get
   ' The stored value is scaled back by 100 on a new vector, so _posObject keeps its 1/100 form.
   Pos_Pixel = New Vector3(_posObject.X, _posObject.Y, _posObject.Z)
   Pos_Pixel.Scale(100.0!)
  End Get
  Set(ByVal value As Vector3)
   ' The components are copied and then scaled in place, so setting (300, 150, 0) stores (3, 1.5,
   ' 0).
   _posObject.X = value.X
   _posObject.Y = value.Y
   _posObject.Z = value.Z
   _posObject.Scale(0.01!)
  End Set
 End Property

 Public Property Visible() As Boolean
  Get
   Visible = _blnVisible
  End Get
  Set(ByVal value As Boolean)
   _blnVisible = value
  End Set
 End Property

 Public Property Transparency() As ObjTransparency
  Get
   Transparency = _enTransparency
  End Get
  Set(ByVal value As ObjTransparency)
   _enTransparency = value
  End Set
 End Property

 Public Property AlphaRotation() As ObjAlphaRotation
  Get
   AlphaRotation = _enAlphaRotation
  End Get
  Set(ByVal value As ObjAlphaRotation)
   _enAlphaRotation = value
  End Set
 End Property

 Public Property GammaRotation() As ObjGammaRotation
  Get
   GammaRotation = _enGammaRotation
  End Get
  Set(ByVal value As ObjGammaRotation)
   _enGammaRotation = value
  End Set
 End Property

 Public Property Culling() As ObjCulling
  Get
   Culling = _enCulling
  End Get
  Set(ByVal value As ObjCulling)
   _enCulling = value
  End Set
 End Property

 Public Property alignObject() As System.Drawing.ContentAlignment
  Get
   alignObject = _enObjAlign
  End Get
  Set(ByVal value As System.Drawing.ContentAlignment)
   _enObjAlign = value
   ' Only alignment marks the object for reinitialisation. Transparency and Culling take effect in
   ' initDraw, and the rotation modes in calcWorldTransform.
   _blnNewInit = True
  End Set
 End Property

 Protected Property ReInit() As Boolean
  Get
   ReInit = _blnNewInit
  End Get
  Set(ByVal value As Boolean)
   _blnNewInit = value
  End Set
 End Property

 ''' <summary>
 ''' Render states persist on the device, so a value matched by no branch leaves the previous
 ''' object's settings in place.
 ''' </summary>
 Protected Sub initDraw()
  If _enTransparency = ObjTransparency.alphablend Then
   _device.RenderState.SourceBlend = Blend.SourceAlpha
   _device.RenderState.DestinationBlend = Blend.InvSourceAlpha
   _device.RenderState.AlphaBlendEnable = True
   ' Blended objects draw with depth testing off, so draw order decides what shows on top.
   _device.RenderState.ZBufferEnable = False
  ElseIf _enTransparency = ObjTransparency.none Then
   _device.RenderState.AlphaBlendEnable = False
   _device.RenderState.ZBufferEnable = True
  End If
  If _enCulling = ObjCulling.front_only Then
   _device.RenderState.CullMode = Cull.CounterClockwise
  ElseIf _enCulling = ObjCulling.back_only Then
   _device.RenderState.CullMode = Cull.Clockwise
  ElseIf _enCulling = ObjCulling.front_and_back Then
   _device.RenderState.CullMode = Cull.None
  End If

 End Sub


 ''' <summary>
 ''' The world matrix is matrixInput followed, in this order, by the tilt about X, the turn about Z
 ''' and the translation. DirectX multiplies row vectors, so matrixInput acts on the model first.
 ''' </summary>
 Protected Sub calcWorldTransform(ByVal matrixInput As Matrix)
  Dim alpha As Single
  Dim gamma As Single
  Dim matBasic As Matrix
  matWorld = matrixInput
  'Rotation auf X-Achse (cCoord3D.rotateAroundX) Mit Neigungswinkel der Chart (Gamma-Rotation)
  If _enCoordRef = ObjCoordRef.viewport_coord Then
   matBasic = Matrix.Identity

   If _enGammaRotation = ObjGammaRotation.flatOnChart Then
    gamma = _dxCore.ChartNeigung / 180.0! * Math.PI
   ElseIf _enGammaRotation = ObjGammaRotation.verticalToChart Then
    ' With a chart tilt of 30 degrees, flatOnChart turns by 30, verticalToChart by -90 + 30 = -60,
    ' and flatOnScreen not at all.
    gamma = -CSng(Math.PI / 2.0!) + CSng(_dxCore.ChartNeigung / 180.0! * Math.PI)
   ElseIf _enGammaRotation = ObjGammaRotation.flatOnScreen Then
    gamma = 0.0
   End If
   ' If no mode matched, gamma keeps its default 0 and no rotation is added.
   If gamma <> 0.0 Then
    matBasic.RotateX(gamma)
    matWorld = Matrix.Multiply(matWorld, matBasic)
   End If

   'Rotation auf Z-Achse (cCoord3D.rotateAroundZ) Mit Drehwinkel der CHart (Alpha-Rotation)
   matBasic = Matrix.Identity
   If _enAlphaRotation = ObjAlphaRotation.chartNorth Then
    alpha = _dxCore.ChartRotation / 180.0! * Math.PI
   ElseIf _enAlphaRotation = ObjAlphaRotation.chartUpDirection Then
    alpha = 0
   End If
   If alpha <> 0.0 Then
    ' The turn is applied negated: a chart rotation of 90 degrees turns the object by -90 about Z.
    matBasic.RotateZ(-alpha)
    matWorld = Matrix.Multiply(matWorld, matBasic)
   End If

   'Translation +- WidthScreenPixel/2.0, +- HeightScreenPixel/2.0 (da Null-Punkt unten links)
   Dim width As Single = _dxCore.WidthScreenPixel / 100.0!
   Dim height As Single = _dxCore.HeightScreenPixel / 100.0!
   Dim vecTranslate As Vector3 = _posObject
   vecTranslate.X -= width / 2
   vecTranslate.Y -= height / 2
   vecTranslate.Y = -vecTranslate.Y
   matBasic.Translate(vecTranslate)

   matWorld = Matrix.Multiply(matWorld, matBasic)

  ElseIf _enCoordRef = ObjCoordRef.chart_coord Or _enCoordRef = ObjCoordRef.chart_refpoint Then

   'Rotation auf X-Achse (cCoord3D.rotateAroundX) Mit Neigungswinkel der Chart (Gamma-Rotation)
   matBasic = Matrix.Identity
   ' In chart coordinates flatOnChart needs no tilt, verticalToChart stands the object up by -90
   ' degrees, and flatOnScreen undoes the chart tilt, for example -30 for a 30-degree tilt.
   If _enGammaRotation = ObjGammaRotation.flatOnChart Then
    gamma = 0.0
   ElseIf _enGammaRotation = ObjGammaRotation.verticalToChart Then
    gamma = -Math.PI / 2.0!
   ElseIf _enGammaRotation = ObjGammaRotation.flatOnScreen Then
    gamma = -_dxCore.ChartNeigung / 180.0! * Math.PI
   End If
   If gamma <> 0.0 Then
    matBasic.RotateX(gamma)
    matWorld = Matrix.Multiply(matWorld, matBasic)
   End If

   'Rotation auf Z-Achse (cCoord3D.rotateAroundZ) Mit Drehwinkel der CHart (Alpha-Rotation)
   If _enAlphaRotation = ObjAlphaRotation.chartNorth Then
   ElseIf _enAlphaRotation = ObjAlphaRotation.chartUpDirection Then
    ' chartNorth adds no turn here. chartUpDirection turns by +ChartRotation, the opposite sign
    ' from the viewport case.
    matBasic = Matrix.Identity
    alpha = _dxCore.ChartRotation / 180.0! * Math.PI
    matBasic.RotateZ(alpha)
    matWorld = Matrix.Multiply(matWorld, matBasic)
   End If
   'Translation +_posObject, bei _enCoordRef = ObjCoordRef.chart_refpoint  +pixPos_ReferenzPunkt
   matBasic = Matrix.Identity
   If _enCoordRef = ObjCoordRef.chart_coord Then
    ' chart_coord uses the stored position directly, in units of 100 px.
    matBasic.Translate(New Vector3 With {.X = _posObject.X, .Y = _posObject.Y, .Z = _posObject.Z})
   ElseIf _enCoordRef = ObjCoordRef.chart_refpoint Then
    Dim pos As Vector2 = New Vector2(_dxCore.pixPos_ReferenzPunkt.x, _dxCore.pixPos_ReferenzPunkt.y)
    ' The reference point is in pixels and is divided by 100 here, so reference (500, 200) with
    ' stored (1, 0.5, 0) gives (6, 2.5, 0).
    matBasic.Translate(New Vector3 With {.X = pos.X / 100 + _posObject.X, .Y = pos.Y / 100 + _posObject.Y, .Z = _posObject.Z})
   End If
   matWorld = Matrix.Multiply(matWorld, matBasic)
  End If

 End Sub

 ''' <summary>
 ''' Holds the last result of calcWorldTransform until the next call.
 ''' </summary>
 Private matWorld As Matrix

 Protected ReadOnly Property matWorldTransform() As Matrix
  Get
   matWorldTransform = matWorld
  End Get
 End Property

 Protected ReadOnly Property posObject() As Vector3
  Get
   posObject = _posObject
  End Get
 End Property

 ''' <summary>
 ''' Loads a texture of the given pixel size from an image stream. Mip level count 0 asks for a full
 ''' chain, Pool.Managed lets the texture survive device resets, and Format.Unknown takes the format
 ''' from the image.
 ''' </summary>
 Protected Function TextureFromStream(ByVal stream As System.IO.Stream, ByVal intPicWidth As Integer, ByVal intPicHeight As Integer) As Texture
  Dim texture As Texture
  Dim usage As Usage = Nothing
  ' Without a live device no texture is made, and the caller gets Nothing.
  If _device Is Nothing Then Return Nothing
  If _device.Disposed Then Return Nothing

  texture = TextureLoader.FromStream(_device, stream, intPicWidth, intPicHeight, 0, usage, Format.Unknown, Pool.Managed, Filter.Triangle, Filter.Linear, 0)
  TextureFromStream = texture

 End Function


End Class
End Namespace
