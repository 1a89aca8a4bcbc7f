' Produces images for chart display: a 128 by 128 bitmap filled with a single solid colour, and a
' copy of an existing image with an opacity level applied through TeamTools.SetTransparency. Both
' are shared helpers that keep no state.
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
    Public Class cChartObject

        Public Shared Function CreateColorImage(colFill As Color) As Image
            Try
                Dim g As Graphics
                Dim br As Brush

                Dim img As Bitmap = New Bitmap(128, 128)
                g = Graphics.FromImage(img)
                br = New SolidBrush(colFill)
                g.FillRectangle(br, New RectangleF(0, 0, img.Width, img.Height))
                br.Dispose()
                g.Dispose()

                Return img
            Catch ex As Exception
                ' Any failure while drawing gives Nothing instead of an exception, so callers need
                ' to check the result.
                Return Nothing
            End Try
        End Function

        Public Shared Function CreateImageOpacity(img As Image, intOpacity As Integer) As Image
            Dim ximage As Bitmap

            ximage = New Bitmap(img)

            Dim o As Image
            o = TeamTools.SetTransparency(ximage, intOpacity)

            ximage.Dispose()
            ximage = Nothing

            Return o
        End Function

    End Class
End Namespace
