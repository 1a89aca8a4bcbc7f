' Draws an open polyline on the chart view, reusing one 3D line model for every segment and
' scaling, turning and placing it afresh before each draw. Points are pixel positions in an array
' that is sized through NoPoints and filled through Point_Pos_Pixel. The point, colour, width and
' activity setters call setUpdateFlag on the engine. The segment maths is the same as in cLine_3D.
Imports System.Drawing
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
Public Class cPolygon_3D

 Private WithEvents oModel As c3DObjekt
 Private oEngine As cEngine

 Private posPix As cPixPos()

 Private blnAktiv As Boolean = True
 Private sngLen As Single = 0.0!
 Private sngAlpha As Single = 0.0!
 Private colLine As System.Drawing.Color = Color.Black
 Private sngLineWidth As Single = 1.0!

 Private blnLinewidth_Anpassen As Boolean

 Public Sub New(ByVal engine As cEngine, ByVal colLineInit As Color, ByVal sngLineWidthInit As Single)
  colLine = colLineInit
  sngLineWidth = sngLineWidthInit
  oEngine = engine
  oModel = New c3DObjekt(oEngine.dxCore, New Microsoft.DirectX.Vector3(0.0!, 0.0!, 0.0!), My.Resources.Line3D_x, ObjCoordRef.viewport_coord)
  initModel()
 End Sub


 Private Sub initModel()
  With oModel
   .AlphaRotation = ObjAlphaRotation.chartNorth
   .GammaRotation = ObjGammaRotation.verticalToChart
   .Transparency = ObjTransparency.alphablend
   .Culling = ObjCulling.front_only
   .Reload()
  End With
 End Sub


 Public Property NoPoints() As Integer
  Get
   If posPix Is Nothing Then Return 0
   ' This is the upper bound, not the count: after NoPoints = 3 there are slots 0 to 3 and the
   ' getter returns 3.
   NoPoints = posPix.GetUpperBound(0)
  End Get
  Set(ByVal value As Integer)
   ' Zero discards every point and leaves one empty slot. Other values keep the existing points,
   ' and new slots stay Nothing until set.
   If value = 0 Then
    ReDim posPix(0)
   Else
    ReDim Preserve posPix(value)
   End If
  End Set
 End Property

 Public Property LineColor() As Color
  Get
   LineColor = colLine
  End Get
  Set(ByVal value As Color)
   colLine = value
   oModel.Reload()
   oEngine.setUpdateFlag()
  End Set
 End Property

 Public Property LineWidth() As Single
  Get
   LineWidth = sngLineWidth
  End Get
  Set(ByVal value As Single)
   sngLineWidth = value
   oEngine.setUpdateFlag()
  End Set
 End Property

 Public Property Linewidth_Anpassen() As Boolean
  Get
   Linewidth_Anpassen = blnLinewidth_Anpassen
  End Get
  Set(ByVal value As Boolean)
   blnLinewidth_Anpassen = value
   oEngine.setUpdateFlag()
  End Set
 End Property

 Public Property Point_Pos_Pixel(ByVal idx As Integer) As cPixPos
  Get
   ' idx must lie between 0 and NoPoints, or the array access throws.
   Point_Pos_Pixel = posPix(idx)
  End Get
  Set(ByVal value As cPixPos)
   posPix(idx) = value
   oEngine.setUpdateFlag()
  End Set
 End Property

 Public Property Aktiv() As Boolean
  Get
   Aktiv = blnAktiv
  End Get
  Set(ByVal value As Boolean)
   blnAktiv = value
   oEngine.setUpdateFlag()
  End Set
 End Property

 ''' <summary>
 ''' The single model is redrawn once per segment. An exception ends the remaining segments of this
 ''' call.
 ''' </summary>
 Public Sub Draw()

  If blnAktiv = False Then
   Exit Sub
  End If
  Try
   ' With a single slot, the loop runs from 0 to -1 and draws nothing.
   If posPix Is Nothing Then Exit Sub
   ' Segment i joins point i to point i + 1. An empty start or end point skips its segment, and
   ' later segments are still drawn.
   For intControl As Integer = 0 To posPix.GetUpperBound(0) - 1
    If posPix(intControl) Is Nothing OrElse posPix(intControl + 1) Is Nothing Then Continue For
    Dim alpha As Double
    Dim dX As Single = posPix(intControl).x - posPix(intControl + 1).x
    Dim dY As Single = posPix(intControl).y - posPix(intControl + 1).y
    Dim lenPix As Single = Math.Sqrt(Math.Pow(dX, 2) + Math.Pow(dY, 2))
    ' Two equal consecutive points give no segment.
    If lenPix = 0 Then Continue For
    alpha = CSng(Math.PI / 2)
    ' For example, (0, 0) to (0, 10) gives atan(0) = 0 degrees, and (0, 0) to (10, 0) has dY = 0
    ' and gets 90 degrees.
    If dY <> 0 Then alpha = CSng(Math.Atan(dX / dY))
    oModel.Gamma = 0
    oModel.Betta = TeamKernel.TeamTools.RadToGrad(alpha)
    oModel.Alpha = 0
    oModel.ZoomfaktorX = sngLineWidth
    oModel.ZoomfaktorY = 1.0!
    oModel.ZoomfaktorZ = lenPix
    ' The model is centred on the segment's midpoint.
    oModel.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix(intControl).x - dX / 2.0!, posPix(intControl).y - dY / 2.0!, 0)
    oModel.Draw()
   Next
  Catch ex As Exception

  End Try
 End Sub

 Public Sub Dispose()
  If Not oModel Is Nothing Then
   oModel.Dispose()
   oModel = Nothing
  End If
 End Sub

 ''' <summary>
 ''' Every texture is the line colour passed through SetTransparency with 70, whatever name or
 ''' number is asked for.
 ''' </summary>
 Private Sub oModel_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles oModel.On_LoadTexture
  Dim _img As System.Drawing.Image
  _img = cChartObject.CreateColorImage(colLine)
  img = TeamKernel.TeamTools.SetTransparency(_img, 70)
 End Sub

End Class
End Namespace
