' Loads chart images from disk either as Direct3D textures or as System.Drawing images, choosing a
' path from the first two bytes of the file. Both LoadFromFile overloads parse palettised BMP, TG3
' and TG4 files through one shared cBitmap field, in order: file header, info block, palette (with
' the night-view flag), pixel data. Each rebuilds the result as a BMP in a memory stream and hands
' it to D3DX or GDI+, then calls ResetData so the next call starts empty. Files marked TGF or TG2
' are refused with a message, and any other marker goes straight to the library loader.
' Color_Nachsicht is a separate shared function that turns one color into its night-view variant.
Imports Microsoft.DirectX.Direct3D
Imports System.Runtime.InteropServices
Imports Microsoft.DirectX
Imports System.IO
Imports BelneNix

Namespace vistanaut.ChartEngine
Public Class cTGFLoader
    ''' <summary>
    ''' One parser reused by every call on this loader instance: each load reads into it, writes it
    ''' back out and clears it with ResetData, so calls on the same instance must not overlap.
    ''' </summary>
    Dim oBmp As New cBitmap

    ''' <summary>
    ''' Builds the night-view color in three steps: invert each channel, reorder the inverted
    ''' channels by their relative sizes, then pull each toward mid-grey and shift it down. Alpha is
    ''' copied unchanged, and if anything throws, the input color is returned as it is.
    ''' </summary>
    Public Shared Function Color_Nachsicht(ByVal col As Color) As Color
        '
        'Gibt die Farbe einer Nachtsicht-Farbpalette zurück.
        'Das Bild wird um 20% heller.
        '
        'Warum 20% ?
        'Weil, am besten Erfahrungswert, ca. 20% sind.
        'Ist ein Bild mehr als 20% heller, erscheinen die Bilder hellrot.
        'Ist ein Bild weniger als 20% heller, erscheinen die Bilder
        'nur schwach heller als in der Tagesansicht.
        '20% erhellen ist bei allen Farben am besten.
        '
        Try
            Dim r As Integer = col.R
            Dim g As Integer = col.G
            Dim b As Integer = col.B

            Dim r2 As Integer = r
            Dim g2 As Integer = g
            Dim b2 As Integer = b

            '
            ' Negativ
            '
            r2 = 255 - r
            g2 = 255 - g
            b2 = 255 - b

            Dim n1 As Integer      'Niedriger Wert
            Dim n2 As Integer      'Nächsthöherer Wert
            Dim h1 As Integer      'Höchster Wert

            ' The equal-pair cases are tested first, so the later comparisons only ever see three
            ' distinct values. Computed terms such as g2 + (r2 - g2) - (g2 - b2) reduce to r2 - g2
            ' + b2, which lies between the other two channels, so every result stays within
            ' 0..255.
            If r2 = g2 Then
                n1 = b2
                n2 = b2
                h1 = r2
            ElseIf r2 = b2 Then
                n1 = g2
                n2 = r2
                h1 = g2
            ElseIf g2 = b2 Then
                n1 = g2
                n2 = r2
                h1 = r2
            ElseIf r2 > g2 And r2 > b2 Then
                If g2 > b2 Then
                    n1 = b2
                    n2 = g2 + (r2 - g2) - (g2 - b2)
                    h1 = r2
                Else
                    n1 = g2
                    n2 = r2
                    h1 = b2 + (r2 - b2) - (b2 - g2)
                End If
            ElseIf g2 > r2 And g2 > b2 Then
                If r2 > b2 Then
                    n1 = r2 + (g2 - r2) - (r2 - b2)
                    n2 = b2
                    h1 = g2
                Else
                    n1 = g2
                    n2 = r2
                    h1 = b2 + (g2 - b2) - (b2 - r2)
                End If
            ElseIf r2 > g2 Then
                n1 = r2 + (b2 - r2) - (r2 - g2)
                n2 = b2
                h1 = g2
            Else
                ' Example: col (200, 100, 50) inverts to (55, 155, 205) and lands here, giving n1
                ' = 205, n2 = 155 + 50 - 100 = 105 and h1 = 55.
                n1 = b2
                n2 = g2 + (b2 - g2) - (g2 - r2)
                h1 = r2
            End If

            r2 = n1
            g2 = n2
            b2 = h1

            '
            ' 20% heller
            '
            Dim a As Single
            ' Each channel becomes x - 0.2 * (x - 128), that is 20% closer to 128, and is then
            ' lowered by 26. Input 0 gives 25.6, then 26, then 0, and 255 gives 230, then 204, so
            ' FromArgb always receives 0..204. Continuing the example, 205, 105 and 55 become 190,
            ' 110 and 70, and finally (164, 84, 44).
            a = CSng(r2 - 128) * 0.2F
            a = r2 - a
            r2 = CInt(a)
            a = CSng(g2 - 128) * 0.2F
            a = g2 - a
            g2 = CInt(a)
            a = CSng(b2 - 128) * 0.2F
            a = b2 - a
            b2 = CInt(a)

            r2 = r2 - 26
            g2 = g2 - 26
            b2 = b2 - 26

            'r2, g2 und b2 sichern.
            Dim c As Color = Color.FromArgb(CInt(col.A), r2, g2, b2)

            Return c
        Catch ex As Exception
            Return col
        End Try
    End Function

    ''' <summary>
    ''' Returns a texture created on dev, or Nothing when the file is missing, its marker is
    ''' refused, or reading or texture creation throws. intColorTransparent is passed to D3DX as the
    ''' color key, whose matching pixels become transparent black; the default 0 turns color keying
    ''' off. intSizePixel sets a minimum edge length for BMP and TG4 input.
    ''' </summary>
    Public Function LoadFromFile(ByVal strFilename As String, _
                                    ByVal dev As Device, _
                                    Optional ByVal intColorTransparent As Integer = 0, _
                                    Optional ByVal intColorAlphaVaue As Integer = 255, _
                                    Optional ByVal intSizePixel As Integer = 0, _
                                    Optional ByVal blnNachtsichtmodus As Boolean = False) As Texture
        Dim texBackfloor As Texture
        Dim oInfo As New ImageInformation()
        Dim intTF As Integer = -1
        Dim blnUseTransparency As Boolean
        Dim oFileInfo As New IO.FileInfo(strFilename)

        'Existiert Datei ?
        If oFileInfo.Exists = False Then
            Return Nothing
        End If

        ' Filter_Image (Triangle) is used whenever D3DX has to resample the source to the
        ' requested width and height, and Filter_mip (Linear) builds the lower mip levels.
        Dim Filter_mip As Filter = Filter.Linear
        Dim Filter_Image As Filter = Filter.Triangle

        Dim intWidth As Integer = 0
        Dim intHeight As Integer = 0
        ' Level 0 asks D3DX for a full mip chain, Format.Unknown takes the pixel format from the
        ' image data, and Pool.Managed lets Direct3D restore the texture after a device loss.
        Dim level As Integer = 0
        Dim enuUsage As Usage = Usage.None
        Dim enuFormat As Format = Format.Unknown
        Dim enuPool As Pool = Pool.Managed
        blnUseTransparency = False
        If intColorAlphaVaue < 255 Then
            blnUseTransparency = True
        End If

        Try
            'Get filetype from header
            Dim oFS As New FileStream(strFilename, FileMode.Open, FileAccess.Read)
            ' Closing the BinaryReader also closes oFS, so the header peek releases the file
            ' before it is reopened below.
            Dim oBR As New BinaryReader(oFS)

            Dim intType As Short
            Try
                ' The first two bytes, read little-endian, are compared with the cBitmap type
                ' markers; a file shorter than two bytes throws here and ends in the outer Catch.
                intType = oBR.ReadInt16()
            Finally
                oBR.Close()
            End Try
            oBR = Nothing

            ' intTF codes: 1 and 2 are rejected below, 3 and 4 go through the TGF info readers,
            ' 1000 is a BMP parsed by cBitmap, and 0 is any other marker handed directly to D3DX.
            Select Case intType
                Case cBitmap.BFTYPE_TGF
                    intTF = 1
                Case cBitmap.BFTYPE_TG2
                    intTF = 2
                Case cBitmap.BFTYPE_TG3
                    intTF = 3
                Case cBitmap.BFTYPE_TG4
                    intTF = 4
                Case cBitmap.BFTYPE_BMP
                    intTF = 1000
                Case Else
                    intTF = 0
            End Select

            Dim strTmp As String
            If (intTF = 1) Or (intTF = 2) Or (intTF < 0) Then
                'The image could not be loaded, we need to throw an Error
                strTmp = My.Resources.Msg_UngueltigesBildformat
                ' The resource text carries a %1 placeholder that is filled with the file name
                ' before the message is shown.
                strTmp = strTmp.Replace("%1", strFilename)
                Msg_DK.Message(strTmp, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Return Nothing
            End If

            Dim texTemp As Texture

            texTemp = Nothing
            'LOAD BMP (NOT TGF4-NEW-FILEFORMAT)
            If intTF = 1000 Then

                ' BMP input is parsed by cBitmap rather than loaded directly so the palette can be
                ' recolored for night view and the bitmap enlarged; the four reads must follow the
                ' file order.
                Try
                    Dim fs As New System.IO.FileStream(strFilename, IO.FileMode.Open, IO.FileAccess.Read)

                    Try
                        oBmp.ReadFileHeaderFromStream(fs)
                        oBmp.ReadBitmapInfoFromStream(fs)
                        oBmp.ReadPaletteFromStream(fs, blnNachtsichtmodus)
                        oBmp.ReadDataFromStream(fs)
                    Finally
                        fs.Close()
                    End Try

                    intWidth = oBmp.biWidth
                    intHeight = oBmp.biHeight
                    ' ExtendSize runs only when intSizePixel is positive and either edge is below
                    ' it, e.g. a 100x120 bitmap with intSizePixel 256. The texture size is then
                    ' taken from whatever biWidth and biHeight report afterwards.
                    If intSizePixel > 0 Then
                        If (intWidth < intSizePixel) Or (intHeight < intSizePixel) Then
                            oBmp.ExtendSize(intSizePixel, intSizePixel)
                            intWidth = oBmp.biWidth
                            intHeight = oBmp.biHeight
                        End If
                    End If

                    ' The buffer is pre-sized to TotalBytes, and Position is rewound afterwards
                    ' because writing leaves it at the end and D3DX reads from the current
                    ' position.
                    Dim mstr_BMP2 As New System.IO.MemoryStream(oBmp.TotalBytes)
                    oBmp.WriteToStream(mstr_BMP2)

                    mstr_BMP2.Position = 0

                    ' Requests the texture at the bitmap's own, possibly extended, dimensions, so
                    ' no stretching is intended on this path.
                    texTemp = TextureLoader.FromStream(dev, _
                                                  mstr_BMP2, _
                                                  intWidth, _
                                                  intHeight, _
                                                    level, _
                                                    enuUsage, _
                                                    enuFormat, _
                                                    enuPool, _
                                                    Filter_Image, _
                                                    Filter_mip, _
                                                    intColorTransparent, _
                                                    oInfo)

                    mstr_BMP2.Close()
                    mstr_BMP2.Dispose()

                    ' oBmp is cleared on success and in the Catch alike, so the shared parser
                    ' keeps no pixel data between calls.
                    oBmp.ResetData()
                Catch ex As Exception
                    oBmp.ResetData()
                    Return Nothing
                End Try
            End If

            'LOAD BMP
            If intTF = 0 Then
                Try
                    ' Any unrecognised marker is left entirely to D3DX at a fixed 512x512 request,
                    ' without palette recoloring or intSizePixel handling.
                    texTemp = TextureLoader.FromFile(dev, _
                                                  strFilename, _
                                                  512, _
                                                  512, _
                                                  0, _
                                                    enuUsage, _
                                                    enuFormat, _
                                                    enuPool, _
                                                    Filter_Image, _
                                                    Filter_mip, _
                                                    intColorTransparent, _
                                                    oInfo)
                Catch ex As Exception
                    Return Nothing
                End Try
                'LOAD TGF4-NEW-FILEFORMAT
            ElseIf intTF = 4 Then
                Dim fs As New System.IO.FileStream(strFilename, IO.FileMode.Open, IO.FileAccess.Read)

                ' Unlike the BMP branch there is no local Catch here; exceptions reach the outer
                ' handler, which also resets oBmp.
                Try
                    oBmp.ReadFileHeaderFromStream(fs)
                    oBmp.ReadTGF4InfoFromStream(fs)
                    ' TG4 has its own info block, and bfType is overwritten so the rebuilt stream
                    ' is marked as an ordinary BMP for the loader.
                    oBmp.bfType = cBitmap.BFTYPE_BMP   'Force BMP

                    oBmp.ReadPaletteFromStream(fs, blnNachtsichtmodus)
                    oBmp.ReadDataFromStream(fs)
                Finally
                    fs.Close()
                End Try

                Dim mstr_BMP As New System.IO.MemoryStream(oBmp.TotalBytes)
                oBmp.WriteToStream(mstr_BMP)

                mstr_BMP.Position = 0

                'DIES IST DER ENTSCHEIDENDE PUNKT:
                'mstr_BMP enhält das geladene Bild.
                Dim w As Integer
                w = oBmp.biWidth
                Dim h As Integer = oBmp.biHeight
                ' Here the bitmap itself is not extended; only the requested size is raised. A
                ' 100x300 image with intSizePixel 256 asks for 256x300, and D3DX stretches the
                ' image to that size with Filter_Image.
                If intSizePixel > 0 Then
                    If w < intSizePixel Then
                        w = intSizePixel
                    End If
                    If h < intSizePixel Then
                        h = intSizePixel
                    End If
                End If

                texTemp = TextureLoader.FromStream(dev, _
                                              mstr_BMP, _
                                              w, _
                                              h, _
                                              level, _
                                              enuUsage, _
                                              enuFormat, _
                                              enuPool, _
                                              Filter_Image, _
                                              Filter_mip, _
                                              intColorTransparent, _
                                              oInfo)

                mstr_BMP.Close()
                mstr_BMP.Dispose()


                oBmp.ResetData()


                'LOAD TGF3
            ElseIf intTF = 3 Then
                Dim fs As New System.IO.FileStream(strFilename, IO.FileMode.Open, IO.FileAccess.Read)

                Try
                    oBmp.ReadFileHeaderFromStream(fs)
                    oBmp.ReadTGF3InfoFromStream(fs)
                    oBmp.bfType = cBitmap.BFTYPE_BMP   'Force BMP

                    oBmp.ReadPaletteFromStream(fs, blnNachtsichtmodus)
                    oBmp.ReadDataFromStream(fs)
                Finally
                    fs.Close()
                End Try

                Dim mstr_BMP As New System.IO.MemoryStream(oBmp.TotalBytes)
                oBmp.WriteToStream(mstr_BMP)

                mstr_BMP.Position = 0

                'DIES IST DER ENTSCHEIDENDE PUNKT:
                'mstr_BMP enhält das geladene Bild.
                Dim w As Integer
                w = oBmp.biWidth
                ' TG3 is requested at exactly its stored size, and intSizePixel has no effect on
                ' this path.
                Dim h As Integer = oBmp.biHeight

                '
                ' Loada das Bild als Logische Größe
                texTemp = TextureLoader.FromStream(dev, _
                                           mstr_BMP, _
                                           w, _
                                           h, _
                                           level, _
                                           enuUsage, _
                                           enuFormat, _
                                           enuPool, _
                                           Filter_Image, _
                                           Filter_mip, _
                                           intColorTransparent, _
                                           oInfo)

                mstr_BMP.Close()
                mstr_BMP.Dispose()


                oBmp.ResetData()
            End If
            'RETURN

            texBackfloor = texTemp
            Return texBackfloor
        Catch ex As Exception
            ' Any failure while parsing, writing or creating the texture clears the shared parser
            ' and returns Nothing.
            oBmp.ResetData()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same type detection, rejection message and cBitmap parsing as the texture overload, but the
    ''' result is a GDI+ image and no device is needed. The returned image keeps the decoded size;
    ''' nothing here resamples it.
    ''' </summary>
    Public Function LoadFromFile(ByVal strFilename As String, _
                                    Optional ByVal intColorTransparent As Integer = 0, _
                                    Optional ByVal intColorAlphaVaue As Integer = 255, _
                                    Optional ByVal intSizePixel As Integer = 0, _
                                    Optional ByVal blnNachtsichtmodus As Boolean = False) As System.Drawing.Image

        Dim intTF As Integer = -1
        Dim blnUseTransparency As Boolean
        Dim oFileInfo As New IO.FileInfo(strFilename)

        'Existiert Datei ?
        If oFileInfo.Exists = False Then
            Return Nothing
        End If

        Dim Filter_mip As Filter = Filter.Linear
        Dim Filter_Image As Filter = Filter.None

        Dim intWidth As Integer = 0
        Dim intHeight As Integer = 0
        Dim level As Integer = 0
        Dim enuUsage As Usage = Usage.None
        Dim enuFormat As Format = Format.Unknown
        blnUseTransparency = False
        If intColorAlphaVaue < 255 Then
            blnUseTransparency = True
        End If

        Try
            'Get filetype from header
            Dim oFS As New FileStream(strFilename, FileMode.Open, FileAccess.Read)
            ' Closing the reader also closes oFS, so the header peek does not keep the file open.
            Dim oBR As New BinaryReader(oFS)

            Dim intType As Short
            Try
                intType = oBR.ReadInt16()
            Finally
                oBR.Close()
            End Try
            oBR = Nothing

            ' Same marker mapping as the texture overload, so both overloads accept and refuse the
            ' same files.
            Select Case intType
                Case cBitmap.BFTYPE_TGF
                    intTF = 1
                Case cBitmap.BFTYPE_TG2
                    intTF = 2
                Case cBitmap.BFTYPE_TG3
                    intTF = 3
                Case cBitmap.BFTYPE_TG4
                    intTF = 4
                Case cBitmap.BFTYPE_BMP
                    intTF = 1000
                Case Else
                    intTF = 0
            End Select

            Dim strTmp As String
            ' Marked TGF and TG2 files produce the same message and Nothing here as in the texture
            ' overload.
            If (intTF = 1) Or (intTF = 2) Or (intTF < 0) Then
                'The image could not be loaded, we need to throw an Error
                strTmp = My.Resources.Msg_UngueltigesBildformat
                strTmp = strTmp.Replace("%1", strFilename)
                Msg_DK.Message(strTmp, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Return Nothing
            End If

            Dim texTemp As System.Drawing.Image

            texTemp = Nothing
            'LOAD BMP (NOT TGF4-NEW-FILEFORMAT)
            If intTF = 1000 Then

                Try
                    Dim fs As New System.IO.FileStream(strFilename, IO.FileMode.Open, IO.FileAccess.Read)

                    Try
                        oBmp.ReadFileHeaderFromStream(fs)
                        oBmp.ReadBitmapInfoFromStream(fs)
                        ' The night-view flag reaches the palette reader, so the GDI+ image gets
                        ' the same recolored palette as a texture would.
                        oBmp.ReadPaletteFromStream(fs, blnNachtsichtmodus)
                        oBmp.ReadDataFromStream(fs)
                    Finally
                        fs.Close()
                    End Try


                    Dim mstr_BMP2 As New System.IO.MemoryStream(oBmp.TotalBytes)
                    oBmp.WriteToStream(mstr_BMP2)

                    mstr_BMP2.Position = 0

                    intWidth = oBmp.biWidth
                    intHeight = oBmp.biHeight
                    If intSizePixel > 0 Then
                        If intWidth < intSizePixel Then intWidth = intSizePixel
                        If intHeight < intSizePixel Then intHeight = intSizePixel
                    End If
                    ' GDI+ needs the source stream to stay open for as long as an image made by
                    ' FromStream lives, so a Bitmap copy is taken inside the Using; the temporary
                    ' image and memory stream can then be released.
                    Using imgTmp As System.Drawing.Image = System.Drawing.Image.FromStream(mstr_BMP2)
                        texTemp = New System.Drawing.Bitmap(imgTmp)
                    End Using
                    mstr_BMP2.Close()
                    mstr_BMP2.Dispose()
                    oBmp.ResetData()
                Catch ex As Exception
                    oBmp.ResetData()
                    Return Nothing
                End Try
            End If

            'LOAD BMP
            If intTF = 0 Then
                Try
                    ' Other formats are handed straight to System.Drawing without any palette
                    ' conversion.
                    ' Über einen Datenstrom gelesen: libgdiplus liest den Pfad selbst und kennt MONO_IOMAP nicht
                    texTemp = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(strFilename)))
                Catch ex As Exception
                    Return Nothing
                End Try
                'LOAD TGF4-NEW-FILEFORMAT
            ElseIf intTF = 4 Then
                ' TG4 is read exactly as in the texture overload, including the forced BMP marker,
                ' before GDI+ decodes the rebuilt stream.
                Dim fs As New System.IO.FileStream(strFilename, IO.FileMode.Open, IO.FileAccess.Read)

                Try
                    oBmp.ReadFileHeaderFromStream(fs)
                    oBmp.ReadTGF4InfoFromStream(fs)
                    oBmp.bfType = cBitmap.BFTYPE_BMP   'Force BMP

                    oBmp.ReadPaletteFromStream(fs, blnNachtsichtmodus)
                    oBmp.ReadDataFromStream(fs)
                Finally
                    fs.Close()
                End Try

                Dim mstr_BMP As New System.IO.MemoryStream(oBmp.TotalBytes)
                oBmp.WriteToStream(mstr_BMP)

                mstr_BMP.Position = 0

                'DIES IST DER ENTSCHEIDENDE PUNKT:
                'mstr_BMP enhält das geladene Bild.
                intWidth = oBmp.biWidth
                intHeight = oBmp.biHeight
                If intSizePixel > 0 Then
                    If intWidth < intSizePixel Then intWidth = intSizePixel
                    If intHeight < intSizePixel Then intHeight = intSizePixel
                End If
                ' Copying into a new Bitmap detaches the result from mstr_BMP, which is closed
                ' right after.
                Using imgTmp As System.Drawing.Image = System.Drawing.Image.FromStream(mstr_BMP)
                    texTemp = New System.Drawing.Bitmap(imgTmp)
                End Using
                mstr_BMP.Close()
                mstr_BMP.Dispose()
                oBmp.ResetData()


                'LOAD TGF3
            ElseIf intTF = 3 Then
                ' TG3 follows the same read order, with its own info block reader, and is likewise
                ' re-marked as BMP.
                Dim fs As New System.IO.FileStream(strFilename, IO.FileMode.Open, IO.FileAccess.Read)

                Try
                    oBmp.ReadFileHeaderFromStream(fs)
                    oBmp.ReadTGF3InfoFromStream(fs)
                    oBmp.bfType = cBitmap.BFTYPE_BMP   'Force BMP

                    oBmp.ReadPaletteFromStream(fs, blnNachtsichtmodus)
                    oBmp.ReadDataFromStream(fs)
                Finally
                    fs.Close()
                End Try

                Dim mstr_BMP As New System.IO.MemoryStream(oBmp.TotalBytes)
                oBmp.WriteToStream(mstr_BMP)

                mstr_BMP.Position = 0

                'DIES IST DER ENTSCHEIDENDE PUNKT:
                'mstr_BMP enhält das geladene Bild.
                intWidth = oBmp.biWidth
                intHeight = oBmp.biHeight
                If intSizePixel > 0 Then
                    If intWidth < intSizePixel Then intWidth = intSizePixel
                    If intHeight < intSizePixel Then intHeight = intSizePixel
                End If
                Using imgTmp As System.Drawing.Image = System.Drawing.Image.FromStream(mstr_BMP)
                    texTemp = New System.Drawing.Bitmap(imgTmp)
                End Using
                mstr_BMP.Close()
                mstr_BMP.Dispose()
                oBmp.ResetData()
            End If
            'RETURN
            Return texTemp
        Catch ex As Exception
            ' Clears the shared parser on any failure so the next load on this instance starts
            ' from an empty cBitmap.
            oBmp.ResetData()
            Return Nothing
        End Try
    End Function

End Class
End Namespace
