' Draws a waypoint flag model from the Fahne_x resource, with the flag and foot parts coloured by
' generated solid-colour textures. CreateBilder rebuilds four images from colFlagge and colFuss.
' Every colour setter calls CreateBilder and then Reload, so On_LoadTexture runs again and the
' handler supplies the new images by texture name. The defaults are a red flag and a black foot.
Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.VistaCore
Imports TeamKernel

Namespace vistanaut.ChartEngine
	Public Class cModelWPFahne3D
		Inherits c3DObjekt
		
		Private Const cstrFahneTexturFlagge_v As String = "Fahne_Textur_flagge_v"
		Private Const cstrFahneTexturFlagge_h As String = "Fahne_Textur_flagge_h"
		Private Const cstrFahneTexturFuss As String = "Fahne_Textur_Fuss"
		Private Const cstrFahneTexturFuss_o As String = "Fahne_Textur_Fuss_o"
		
		Private imgFahneTexturFlagge_v As System.Drawing.Image
		Private imgFahneTexturFlagge_h As System.Drawing.Image
		Private imgFahneTexturFuss As System.Drawing.Image
		Private imgFahneTexturFuss_o As System.Drawing.Image
		
		Private colFlagge As System.Drawing.Color
		Private colFuss As System.Drawing.Color
		
		Public Sub New(ByVal engine As cEngine)
			MyBase.New(engine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), My.Resources.Fahne_x, ObjCoordRef.chart_coord)
			AlphaRotation = ObjAlphaRotation.chartUpDirection
			Transparency = ObjTransparency.alphablend
			colFlagge = System.Drawing.Color.Red
			colFuss = System.Drawing.Color.Black
			CreateBilder()
			Reload()
		End Sub
		
		Public Property FlaggeColor() As System.Drawing.Color
			Get
				FlaggeColor = colFlagge
			End Get
			Set(ByVal value As System.Drawing.Color)
				' The plain setter always forces full opacity and discards any alpha in value.
				colFlagge = System.Drawing.Color.FromArgb(255, value)
				CreateBilder()
				Reload()
			End Set
		End Property
		
        ''' <summary>
        ''' sngAlpha is a percentage: 50 gives 50/100*255 = 127.5, which Math.Round rounds to even,
        ''' giving 128. Values above 100 are capped at 255. A negative sngAlpha gives a negative
        ''' alpha, which Color.FromArgb rejects with an exception.
        ''' </summary>
        Public WriteOnly Property FlaggeColor(ByVal sngAlpha As Single) As System.Drawing.Color
            Set(ByVal value As System.Drawing.Color)
                Dim intAlpha As Integer = Math.Round(sngAlpha / 100 * 255)
                intAlpha = Math.Min(intAlpha, 255)
                colFlagge = System.Drawing.Color.FromArgb(intAlpha, value)
                CreateBilder()
                Reload()
            End Set
        End Property

        Public Property FussColor() As System.Drawing.Color
            Get
                FussColor = colFuss
            End Get
            Set(ByVal value As System.Drawing.Color)
                colFuss = System.Drawing.Color.FromArgb(255, value)
                CreateBilder()
                Reload()
            End Set
        End Property

        ''' <summary>
        ''' Uses the same percentage rule as the indexed FlaggeColor.
        ''' </summary>
        Public WriteOnly Property FussColor(ByVal sngAlpha As Single) As System.Drawing.Color
            Set(ByVal value As System.Drawing.Color)
                Dim intAlpha As Integer = Math.Round(sngAlpha / 100 * 255)
                intAlpha = Math.Min(intAlpha, 255)
                colFuss = System.Drawing.Color.FromArgb(intAlpha, value)
                CreateBilder()
                Reload()
            End Set
        End Property

        ''' <summary>
        ''' Disposes the previous images before replacing them. Only that disposal is inside the
        ''' Try, so a failure while creating a new image still propagates. Both flag textures get
        ''' the same colour.
        ''' </summary>
        Private Sub CreateBilder()
            Try
                If imgFahneTexturFlagge_v IsNot Nothing Then imgFahneTexturFlagge_v.Dispose()
                If imgFahneTexturFlagge_h IsNot Nothing Then imgFahneTexturFlagge_h.Dispose()
                If imgFahneTexturFuss IsNot Nothing Then imgFahneTexturFuss.Dispose()
                If imgFahneTexturFuss_o IsNot Nothing Then imgFahneTexturFuss_o.Dispose()

                imgFahneTexturFlagge_v = Nothing
                imgFahneTexturFlagge_h = Nothing
                imgFahneTexturFuss = Nothing
                imgFahneTexturFuss_o = Nothing
            Catch ex As Exception
            End Try

            imgFahneTexturFlagge_v = cChartObject.CreateColorImage(colFlagge)
            imgFahneTexturFlagge_h = cChartObject.CreateColorImage(colFlagge)

            imgFahneTexturFuss = cChartObject.CreateColorImage(colFuss)

            ' The upper foot texture uses a colour derived through TeamTools.Color_Aufhellen with
            ' 40, then given colFuss's own alpha so both foot parts share one transparency.
            Dim colFuss_o As System.Drawing.Color = TeamTools.Color_Aufhellen(colFuss, 40)
            colFuss_o = System.Drawing.Color.FromArgb(colFuss.A, colFuss_o)
            imgFahneTexturFuss_o = cChartObject.CreateColorImage(colFuss_o)
        End Sub

		''' <summary>
		''' Texture names are compared in upper case, so matching ignores case. A name that matches
		''' none of the four leaves img unchanged. The stored images are handed out by reference,
		''' not copied.
		''' </summary>
		Private Sub cModelWPFahne_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles MyBase.On_LoadTexture
			Select Case strTextureName.ToUpper
				Case cstrFahneTexturFlagge_v.ToUpper
					img = CType(imgFahneTexturFlagge_v, System.Drawing.Bitmap)
				Case cstrFahneTexturFlagge_h.ToUpper
					img = CType(imgFahneTexturFlagge_h, System.Drawing.Bitmap)
				Case cstrFahneTexturFuss.ToUpper
					img = CType(imgFahneTexturFuss, System.Drawing.Bitmap)
				Case cstrFahneTexturFuss_o.ToUpper
					img = CType(imgFahneTexturFuss_o, System.Drawing.Bitmap)
			End Select
		End Sub
		
		''' <summary>
		''' Base resources are released first, then the four generated images.
		''' </summary>
		Public Overrides Sub Dispose()
			MyBase.Dispose()
			
			If imgFahneTexturFlagge_v IsNot Nothing Then imgFahneTexturFlagge_v.Dispose()
			If imgFahneTexturFlagge_h IsNot Nothing Then imgFahneTexturFlagge_h.Dispose()
			If imgFahneTexturFuss IsNot Nothing Then imgFahneTexturFuss.Dispose()
			If imgFahneTexturFuss_o IsNot Nothing Then imgFahneTexturFuss_o.Dispose()
		End Sub
	End Class
End Namespace
