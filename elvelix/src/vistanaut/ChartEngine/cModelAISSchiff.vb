' Wraps one AIS ship 3D model loaded from the Schiff_AIS_x resource, whose texture is chosen by
' the enumAISSchiff variant given to the constructor. When the base class raises On_LoadTexture,
' the handler supplies that variant's texture image after TeamTools.SetTransparency has been
' applied to it with 70.
Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.VistaCore
Imports TeamKernel

Namespace vistanaut.ChartEngine
    Public Class cModelAISSchiff
		Inherits c3DObjekt
		
        Public Enum enumAISSchiff As Integer
            enBewegung = 0
            enOhneBewegung = 1
            enImUmkreis = 2
            enUnklar = 3
        End Enum

		Private udtTyp As enumAISSchiff

		Public Sub New(ByVal engine As cEngine, ByVal udtTypInit As enumAISSchiff)
			MyBase.New(engine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), My.Resources.Schiff_AIS_x, ObjCoordRef.chart_coord)
			AlphaRotation = ObjAlphaRotation.chartUpDirection
			Transparency = ObjTransparency.alphablend
			' Die Textur hängt vom Typ ab; der Handler greift erst nach dem Basis-Konstruktor.
			udtTyp = udtTypInit
			Reload()
		End Sub
		
		
		Public Overrides Sub Dispose()
			MyBase.Dispose()
		End Sub
		
		''' <summary>
		''' Only the four enum values are handled; any other udtTyp leaves img as the base class
		''' supplied it. strTextureName is ignored, so every texture of the mesh gets the same
		''' image.
		''' </summary>
		Private Sub cModelAISSchiff_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles MyBase.On_LoadTexture
			Select Case udtTyp
                Case enumAISSchiff.enBewegung
                    img = TeamTools.SetTransparency(My.Resources.Schiff_AIS_Text_Beweg, 70)
                Case enumAISSchiff.enImUmkreis
                    img = TeamTools.SetTransparency(My.Resources.Schiff_AIS_Text_imUmkreis, 70)
                Case enumAISSchiff.enOhneBewegung
                    img = TeamTools.SetTransparency(My.Resources.Schiff_AIS_Text_oBeweg, 70)
                Case enumAISSchiff.enUnklar
                    img = TeamTools.SetTransparency(My.Resources.Schiff_AIS_Text_Unklar, 70)
			End Select
		End Sub
	End Class
End Namespace
