' Splits an image into an equal grid of tiles, scales an image to a given pixel size, and saves an
' image by first redrawing it onto a new bitmap of the same size. The three shared functions work
' independently of each other.
Imports System.Drawing
Imports System.Drawing.Imaging

Namespace jalsatra.ChartEngine

    Public Class ImageToolbox
        ''' <summary>
        ''' Tiles are filled row by row. Tile index k takes column k Mod numX and row k \ numX, so
        ''' with numX = 3, tile 4 is column 1, row 1.
        ''' </summary>
        Public Shared Function tileImage(ByVal img As Image, ByVal numX As Integer, ByVal numY As Integer) As Image()
            Dim subPicrect As Rectangle
            Dim gr As Graphics
            Dim dekalX, dekalY As Integer

            Dim subPics(numX * numY - 1) As Image
            ' Tile size is the source size divided by the counts and rounded by CInt, so 100 px
            ' over 3 tiles gives 33 px.
            Dim rect As New Rectangle(0, 0, CInt(img.Width / numX), CInt(img.Height / numY))

            For stack As Integer = 0 To (numX * numY - 1)
                subPics(stack) = New Bitmap(CInt(img.Width / numX), CInt(img.Height / numY))

                dekalX = stack Mod numX
                dekalY = stack \ numX

                subPicrect = New Rectangle(dekalX * CInt(img.Width / numX), dekalY * CInt(img.Height / numY), CInt(img.Width / numX), CInt(img.Height / numY))

                gr = Graphics.FromImage(subPics(stack))
                gr.DrawImage(img, rect, subPicrect, GraphicsUnit.Pixel)
                gr.Dispose()
            Next

            Return subPics
        End Function

        Public Shared Function resizeImage(ByVal img As Image, ByVal x As Integer, ByVal y As Integer) As Image
            Dim dummy As Image = New Bitmap(x, y)
            Dim gr As Graphics = Graphics.FromImage(dummy)

            gr.DrawImage(img, 0, 0, x, y)
            gr.Dispose()

            Return dummy
        End Function

        Public Shared Sub saveImageToFile(ByVal img As Image, ByVal filename As String, ByVal format As ImageFormat)
            Using dummy As Bitmap = New Bitmap(img.Width, img.Height)
                Using gr As Graphics = Graphics.FromImage(dummy)
                    gr.DrawImage(img, 0, 0, img.Width, img.Height)
                End Using
                dummy.Save(filename, format)
            End Using
        End Sub
    End Class

End Namespace
