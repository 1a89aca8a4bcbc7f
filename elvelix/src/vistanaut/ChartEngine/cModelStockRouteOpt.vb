' Loads the StockRouteOpt_x 3D model and textures it with one solid colour, black by default. The
' colour image is made by cChartObject.CreateColorImage and passed through
' TeamTools.SetTransparency with 70.
Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.VistaCore
Imports TeamKernel

Namespace vistanaut.ChartEngine
	Public Class cModelStockRouteOpt
		Inherits c3DObjekt
		
		Public Sub New(ByVal engine As cEngine)
			MyBase.New(engine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), My.Resources.StockRouteOpt_x, ObjCoordRef.chart_coord)
			AlphaRotation = ObjAlphaRotation.chartUpDirection
			Transparency = ObjTransparency.alphablend
			col = System.Drawing.Color.Black
			Reload()
		End Sub
		
		Public Overrides Sub Dispose()
			MyBase.Dispose()
		End Sub
		
		Private col As System.Drawing.Color
		
		Public Property Color() As System.Drawing.Color
			Get
				Color = col
			End Get
			Set(ByVal value As System.Drawing.Color)
				col = value
				
				' Unlike the constructor, this setter does not call Reload. It only sets the base
				' class's ReInit flag.
				ReInit = True
			End Set
		End Property
		
		''' <summary>
		''' strTextureName is ignored, so every texture of the mesh gets the same colour image.
		''' </summary>
		Private Sub cModelStockRouteOpt_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles MyBase.On_LoadTexture
			Dim imgNeu As System.Drawing.Image = cChartObject.CreateColorImage(col)
			
			img = TeamTools.SetTransparency(imgNeu, 70)
		End Sub
	End Class
End Namespace
