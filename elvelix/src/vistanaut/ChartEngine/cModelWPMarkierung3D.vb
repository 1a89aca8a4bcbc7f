' Draws the waypoint marker model from the WPMarkierung_x resource with two textures taken from
' bundled images and scaled by an opacity value. The constructor and the Opacity setter both
' rebuild the images through CreateBilder and then call Reload. The On_LoadTexture handler then
' supplies images that match the current opacity.
Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
	Public Class cModelWPMarkierung3D
		Inherits c3DObjekt
		
		Private Const cstrTextur_1 As String = "wpmark_textur"
        Private Const cstrTextur_2 As String = "wpmark_textur_o"

        Private intOpacity As Integer

        Public Property Opacity As Integer
            Get
                Opacity = intOpacity
            End Get
            Set(value As Integer)
                ' Capped at 100 from above only. The constructor's default is 100.
                intOpacity = Math.Min(value, 100)

                CreateBilder()
                Reload()
            End Set
        End Property

        Public Sub New(ByVal engine As cEngine)
            MyBase.New(engine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), My.Resources.WPMarkierung_x, ObjCoordRef.chart_coord)
            AlphaRotation = ObjAlphaRotation.chartUpDirection
            Transparency = ObjTransparency.alphablend
            intOpacity = 100
            CreateBilder()
            Reload()
        End Sub

        Private imgTextur_1 As System.Drawing.Image
        Private imgTextur_2 As System.Drawing.Image

        ''' <summary>
        ''' Old images are disposed before cChartObject.CreateImageOpacity builds new ones from the
        ''' resources using intOpacity.
        ''' </summary>
        Private Sub CreateBilder()
            Try
                If imgTextur_1 IsNot Nothing Then imgTextur_1.Dispose()
                If imgTextur_2 IsNot Nothing Then imgTextur_2.Dispose()

                imgTextur_1 = Nothing
                imgTextur_2 = Nothing
            Catch ex As Exception
            End Try

            imgTextur_1 = cChartObject.CreateImageOpacity(My.Resources.wpmark_textur, intOpacity)
            imgTextur_2 = cChartObject.CreateImageOpacity(My.Resources.wpmark_textur_o, intOpacity)
        End Sub

		''' <summary>
		''' Matches the two texture names without regard to case. Any other name leaves img
		''' unchanged.
		''' </summary>
		Private Sub cModelWPMarkierung_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles MyBase.On_LoadTexture
			Select Case strTextureName.ToUpper
                Case cstrTextur_1.ToUpper
                    img = CType(imgTextur_1, System.Drawing.Bitmap)
                Case cstrTextur_2.ToUpper
                    img = CType(imgTextur_2, System.Drawing.Bitmap)
            End Select
		End Sub
		
		''' <summary>
		''' Base resources are released first, then the two generated images.
		''' </summary>
		Public Overrides Sub Dispose()
			MyBase.Dispose()
			
			If imgTextur_1 IsNot Nothing Then imgTextur_1.Dispose()
            If imgTextur_2 IsNot Nothing Then imgTextur_2.Dispose()
		End Sub
	End Class
End Namespace
