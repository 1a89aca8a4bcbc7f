' Draws one straight line on the chart view by stretching a 3D line model between two pixel
' points. The end point is either set directly through Pos_Pixel2 or derived from the start point
' plus a length and an angle in degrees. Setting Pos_Pixel2 fixes the end point until Alpha or
' Len_Pixel is set again. Visible changes call setUpdateFlag on the engine, and Draw scales, turns
' and places the model afresh on each call.
Imports System.Drawing
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
Public Class cLine_3D
 Private WithEvents oModel As c3DObjekt
 Private oEngine As cEngine

 Private posPix As cPixPos
 Private posPix2 As cPixPos
 Private blnAktiv As Boolean = True
 Private sngLen As Single = 0.0!
 Private sngAlpha As Single = 0.0!
 ''' <summary>
 ''' True once Pos_Pixel2 was set directly. While it is true, moving the start point leaves the end
 ''' point where it is.
 ''' </summary>
 Private blnPos2Set As Boolean = False
 Private colLine As System.Drawing.Color = Color.Black
 Private sngLineWidth As Single = 1.0!

 Private blnLinewidth_Anpassen As Boolean

 Public Sub New(ByVal engine As cEngine, ByVal colLineInit As Color, ByVal sngLineWidthInit As Single)
  colLine = colLineInit
  sngLineWidth = sngLineWidthInit
  oEngine = engine
  oModel = New c3DObjekt(oEngine.dxCore, New Microsoft.DirectX.Vector3(0.0!, 0.0!, 0.0!), My.Resources.Line3D_x, ObjCoordRef.viewport_coord)
  initModel()
  posPix = New cPixPos(0.0!, 0.0!)
  posPix2 = New cPixPos(0.0!, 0.0!)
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

 Public Property LineColor() As Color
  Get
   LineColor = colLine
  End Get
  Set(ByVal value As Color)
   colLine = value
   ' colLine is stored before Reload because the texture handler builds its image from colLine.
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
   ' The width only becomes the model's X scale in Draw, so no reload is needed.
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


 Public Property Pos_Pixel() As cPixPos
  Get
   Pos_Pixel = posPix
  End Get
  Set(ByVal value As cPixPos)
   posPix = value
   ' The end point follows the start point and keeps the length and angle. For example, start (10,
   ' 20), length 5 and angle 90 give end (10, 25).
   If Not blnPos2Set Then
    Dim blnSave As Boolean = Aktiv
    Aktiv = False
    posPix2.x = posPix.x + sngLen * CSng(Math.Cos(sngAlpha * Math.PI / 180))
    posPix2.y = posPix.y + sngLen * CSng(Math.Sin(sngAlpha * Math.PI / 180))
    Aktiv = blnSave
   End If
   oEngine.setUpdateFlag()
  End Set
 End Property

 Public Property Pos_Pixel2() As cPixPos
  Get
   Pos_Pixel2 = posPix2
  End Get
  Set(ByVal value As cPixPos)
   posPix2 = value
   ' From now on, moving the start point keeps this end point.
   blnPos2Set = True
   oEngine.setUpdateFlag()
  End Set
 End Property


 Public Property Alpha() As Single
  Get
   Alpha = sngAlpha
  End Get
  Set(ByVal value As Single)
   ' A directly set end point is dropped and recomputed from start, length and the new angle. With
   ' length 0 the end equals the start, and Draw draws nothing.
   blnPos2Set = False
   sngAlpha = value
   Dim blnSave As Boolean = Aktiv
   Aktiv = False
   posPix2.x = posPix.x + sngLen * CSng(Math.Cos(sngAlpha * Math.PI / 180))
   posPix2.y = posPix.y + sngLen * CSng(Math.Sin(sngAlpha * Math.PI / 180))
   Aktiv = blnSave
   oEngine.setUpdateFlag()
  End Set
 End Property


 Public Property Len_Pixel() As Single
  Get
   Len_Pixel = sngLen
  End Get
  Set(ByVal value As Single)
   ' For example, start (0, 0), angle 0 and length 50 give end (50, 0).
   blnPos2Set = False
   sngLen = value
   Dim blnSave As Boolean = Aktiv
   Aktiv = False
   posPix2.x = posPix.x + sngLen * CSng(Math.Cos(sngAlpha * Math.PI / 180))
   posPix2.y = posPix.y + sngLen * CSng(Math.Sin(sngAlpha * Math.PI / 180))
   Aktiv = blnSave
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
 ''' Inactive or zero-length lines draw nothing. Any exception while drawing, including one after
 ''' Dispose, is caught and the line is skipped.
 ''' </summary>
 Public Sub Draw()

  If blnAktiv = False Then
   Exit Sub
  End If
  Try
   Dim alpha As Double
   Dim dX As Single = posPix.x - posPix2.x
   Dim dY As Single = posPix.y - posPix2.y
   Dim lenPix As Single = Math.Sqrt(Math.Pow(dX, 2) + Math.Pow(dY, 2))
   If lenPix = 0 Then Exit Sub
   alpha = CSng(Math.PI / 2)
   ' The model's turn is atan(dX/dY), with 90 degrees when dY is 0. For example, (0, 0) to (10,
   ' 10) gives dX = dY = -10, which is 45 degrees. Swapping the ends gives the same angle.
   If dY <> 0 Then alpha = CSng(Math.Atan(dX / dY))
   oModel.Gamma = 0
   oModel.Betta = TeamKernel.TeamTools.RadToGrad(alpha)
   oModel.Alpha = 0
   oModel.ZoomfaktorX = sngLineWidth
   oModel.ZoomfaktorY = 1.0!
   oModel.ZoomfaktorZ = lenPix
   ' The model sits at the midpoint: start minus half the difference, so (0, 0) to (10, 10) is
   ' placed at (5, 5).
   oModel.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x - dX / 2.0!, posPix.y - dY / 2.0!, 0)
   oModel.Draw()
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
 ''' Every texture the model asks for becomes a plain image in the line colour, passed through
 ''' SetTransparency with 70. The texture name and number are not consulted.
 ''' </summary>
 Private Sub oModel_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles oModel.On_LoadTexture
  Dim _img As System.Drawing.Image
  _img = cChartObject.CreateColorImage(colLine)
  img = TeamKernel.TeamTools.SetTransparency(_img, 70)
 End Sub
End Class
End Namespace
