' Loads the waypoint ring 3D model from the Ring_x resource in chart coordinates, rotated to chart
' up and alpha-blended, with no texture handling or state of its own.
Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
	Public Class cModelWPRing3D
		Inherits c3DObjekt
		
		Public Sub New(ByVal engine As cEngine)
			MyBase.New(engine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), My.Resources.Ring_x, ObjCoordRef.chart_coord)
			AlphaRotation = ObjAlphaRotation.chartUpDirection
			Transparency = ObjTransparency.alphablend
		End Sub
		
		Public Overrides Sub Dispose()
			MyBase.Dispose()
		End Sub
	End Class
End Namespace
