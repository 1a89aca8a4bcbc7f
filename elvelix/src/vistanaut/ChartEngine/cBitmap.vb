' Loads palette-based bitmap images from disk into public header fields, a palette byte array and
' a pixel byte array, and writes them back in BMP layout. Three file kinds are accepted: plain
' BMP, plus two kinds whose info header is stored as encoded 64-bit words and decoded through the
' external GetMap routine. ReadFromFile peeks at the two-byte signature, then calls the stream
' readers in a fixed order: file header, info header, palette, pixel data. Each reader seeks on
' its own, but the palette and data readers start at offsets that earlier steps store in
' nBytesHeader and nBytesPalette, so the order cannot change. The conversion members then work in
' place on the loaded arrays: RLE8 expansion, palette and pixel access, and canvas enlargement.
Option Explicit On
Option Strict On

Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports BelneNix


Namespace vistanaut.ChartEngine

    ''' <summary>
    ''' TVN Bitmap: Bitmap class with TVN extensions
    ''' </summary>
    Public Class cBitmap

#Region "Declarations"

        ''' <summary>
        ''' Read little-endian from file offset 0 and compared with the BFTYPE_* values. After a TG3
        ''' or TG4 load it is overwritten with BFTYPE_BMP, so a later write emits a BMP signature.
        ''' </summary>
        Public bfType As Int16
        Public bfSize As Int32
        Public bfReserved1 As Int16
        Public bfReserved2 As Int16
        Public bfOffBits As Int32
        '--- BitmapInfoHeader
        Public biSize As Int32
        ''' <summary>
        ''' Width and height in pixels. The conversion members round the width up to a 4-byte
        ''' scanline and treat the height as the number of stored rows.
        ''' </summary>
        Public biWidth As Int32
        Public biHeight As Int32
        Public biPlanes As Int16
        Public biBitCount As Int16
        Public biCompression As Int32
        Public biSizeImage As Int32
        Public biXPelsPerMeter As Int32
        Public biYPelsPerMeter As Int32
        Public biClrUsed As Int32
        Public biClrImportant As Int32
        '--- TVN Info
        Public tiSatzkennung As Int32
        Public tiReserve As Int16
        Public tiRevision As Int16
        ''' <summary>
        ''' The five encoded words of a TG3/TG4 info header, kept exactly as read until
        ''' DecodeTGF_4_3 unpacks them into the bi* fields.
        ''' </summary>
        Private bi8Byte_1 As UInt64
        Private bi8Byte_2 As UInt64
        Private bi8Byte_3 As UInt64
        Private bi8Byte_4 As UInt64
        Private bi8Byte_5 As UInt64

        ''' <summary>
        ''' Byte offset where the palette starts. It is 54 for BMP and TG3 and 62 for TG4, and it
        ''' must be set before ReadPaletteFromStream and ReadDataFromStream run, because both seek
        ''' from it.
        ''' </summary>
        Private nBytesHeader As Int32 = 0 '54 bei TGF3 oder TGF4
        ''' <summary>
        ''' The number of palette bytes actually read, 0 when there is no palette. Pixel data is
        ''' taken to start at nBytesHeader + nBytesPalette.
        ''' </summary>
        Private nBytesPalette As Int32 = 0
        Private nBytesData As Int32 = 0
        ''' <summary>
        ''' Raw palette with 4 bytes per entry in blue, green, red, flags order. It is kept in step
        ''' with audtPalette by setPalette and the PaletteColor setter, and it is what gets written
        ''' out.
        ''' </summary>
        Private abytPalette() As Byte
        Private audtPalette() As typPalEntry
        ''' <summary>
        ''' One byte per pixel for 8-bit images, with each row padded to a multiple of 4 bytes. It
        ''' holds encoded bytes while biCompression is 1.
        ''' </summary>
        Private abytData() As Byte

        ' decodes an encoded header value
        Private Declare Sub GetMap Lib "TVNRtL32.dll" Alias "#4" (ByRef MapNum As UInt64)

        ''' <summary>
        ''' Each signature packs two characters with the first in the low byte, matching the
        ''' little-endian ReadInt16 in ReadFromFile. For example "BM" gives 66 + 77 * 256 = 19778.
        ''' </summary>
        Public Shared BFTYPE_BMP As Int16 = CShort(AscW("B"c) + AscW("M"c) * 256)
        Public Shared BFTYPE_TGF As Int16 = CShort(AscW("T"c) + AscW("G"c) * 256)
        Public Shared BFTYPE_TG2 As Int16 = CShort(AscW("T"c) + AscW("2"c) * 256)
        Public Shared BFTYPE_TG3 As Int16 = CShort(AscW("T"c) + AscW("3"c) * 256)
        Public Shared BFTYPE_TG4 As Int16 = CShort(AscW("T"c) + AscW("4"c) * 256)
        Public Shared BFTYPE_TGP As Int16 = CShort(AscW("T"c) + AscW("P"c) * 256)

        ''' <summary>
        ''' Unpacked palette entry. colValue holds the entry as a single ARGB integer from
        ''' Color.ToArgb.
        ''' </summary>
        Private Structure typPalEntry
            Public peRed As Byte
            Public peGreen As Byte
            Public peBlue As Byte
            Public peFlags As Byte
            Public colValue As Integer
        End Structure

#End Region

#Region "Loading and saving"

        Public Sub New()
            Call ResetData()
        End Sub

        ''' <summary>
        ''' Clears only the byte counts and the arrays, while the public header fields keep their
        ''' last values. TotalBytes is 0 afterwards.
        ''' </summary>
        Public Sub ResetData()
            nBytesHeader = 0
            nBytesPalette = 0
            nBytesData = 0
            abytPalette = Nothing
            abytData = Nothing
        End Sub

        ''' <summary>
        ''' Returns False when the file is missing, the signature is not TG3, TG4 or BM, any read
        ''' step fails, or an exception occurs; returns True once every step has succeeded.
        ''' </summary>
        Public Function ReadFromFile(strFilename As String) As Boolean

            Dim udtFileinfo As New FileInfo(strFilename)

            If Not udtFileinfo.Exists Then Return False

            Try

                Dim intTGFTyp As Integer = -1
                Dim fs As FileStream
                ' This first stream is used only to read the signature. Closing the BinaryReader
                ' also closes the stream, so each branch below opens the file again.
                fs = New FileStream(strFilename, FileMode.Open, FileAccess.Read)
                Dim binreader As New BinaryReader(fs)
                Dim i16 As Int16

                Try
                    i16 = binreader.ReadInt16
                Finally
                    binreader.Close()
                End Try
                binreader = Nothing

                ' The signature selects the branch, with 1000 marking a plain BMP. The other
                ' BFTYPE_* signatures fall into Case Else and are rejected.
                Select Case CInt(i16)
                    Case BFTYPE_TG3 : intTGFTyp = 3
                    Case BFTYPE_TG4 : intTGFTyp = 4
                    Case BFTYPE_BMP : intTGFTyp = 1000
                    Case Else
                        Return False
                End Select

                If (intTGFTyp <> 3) And (intTGFTyp <> 4) And (intTGFTyp <> 1000) Then
                    Dim strNachricht As String = My.Resources.Msg_UngueltigesBildformat
                    strNachricht = strNachricht.Replace("%1", strFilename)
                    Msg_DK.Message(strNachricht, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Return False
                End If

                If intTGFTyp = 1000 Then
                    '--- normales Bitmap
                    Try
                        fs = New FileStream(strFilename, FileMode.Open, FileAccess.Read)
                        ' Each step runs only while the previous ones succeeded, through AndAlso,
                        ' because the palette and data readers depend on the offsets set by the
                        ' header readers.
                        Dim blnOk As Boolean = ReadFileHeaderFromStream(fs)         ' 14Bytes
                        blnOk = blnOk AndAlso ReadBitmapInfoFromStream(fs)          ' 40Bytes
                        blnOk = blnOk AndAlso ReadPaletteFromStream(fs, False)      ' (nBytesHeader bis ...)
                        blnOk = blnOk AndAlso ReadDataFromStream(fs)                ' ab Offset
                        fs.Close()
                        If Not blnOk Then Return False
                    Catch lo_err As Exception
                        Call ResetData()
                        Return False
                    End Try
                Else
                    If intTGFTyp = 4 Then
                        '--- TGF4 - bitmapinfo verarbeiten
                        fs = New FileStream(strFilename, FileMode.Open, FileAccess.Read)
                        Dim blnOk As Boolean = ReadFileHeaderFromStream(fs)         ' 14Bytes
                        blnOk = blnOk AndAlso ReadTGF4InfoFromStream(fs)            ' 48Bytes
                        ' Setting bfType to BFTYPE_BMP here does not affect reading, since the
                        ' palette offset still comes from the 62-byte nBytesHeader that
                        ' ReadTGF4InfoFromStream set.
                        Me.bfType = BFTYPE_BMP
                        blnOk = blnOk AndAlso ReadPaletteFromStream(fs, False)      ' (nBytesHeader bis ...)
                        blnOk = blnOk AndAlso ReadDataFromStream(fs)                ' ab Offset
                        fs.Close()
                        If Not blnOk Then Return False
                    ElseIf intTGFTyp = 3 Then
                        '--- TGF3 - bitmapinfo verarbeiten
                        fs = New FileStream(strFilename, FileMode.Open, FileAccess.Read)
                        Dim blnOk As Boolean = ReadFileHeaderFromStream(fs)         ' 14Bytes
                        blnOk = blnOk AndAlso ReadTGF3InfoFromStream(fs)            ' 40Bytes
                        Me.bfType = BFTYPE_BMP
                        blnOk = blnOk AndAlso ReadPaletteFromStream(fs, False)      ' (nBytesHeader bis ...)
                        blnOk = blnOk AndAlso ReadDataFromStream(fs)                ' ab Offset
                        fs.Close()
                        If Not blnOk Then Return False
                    End If
                End If

                Return True

            Catch ue As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Read bytes 0 to 13 from stream
        ''' </summary>
        ''' <param name="stream"></param>
        ''' <returns></returns>
        Public Function ReadFileHeaderFromStream(stream As Stream) As Boolean

            ' Always seeks to position 0 and reads 14 bytes little-endian. The BinaryReader is
            ' left unclosed so the caller's stream stays open for the following readers.
            Try
                Dim binreader As New BinaryReader(stream)
                stream.Position = 0

                bfType = binreader.ReadInt16
                bfSize = binreader.ReadInt32
                bfReserved1 = binreader.ReadInt16
                bfReserved2 = binreader.ReadInt16
                bfOffBits = binreader.ReadInt32

                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Read Bitmap info from stream TVN-Bitmap --> BMP-Bitmap
        ''' </summary>
        ''' <param name="stream"></param>
        ''' <returns></returns>
        Public Function ReadBitmapInfoFromStream(stream As Stream) As Boolean

            Try
                Dim binreader As New BinaryReader(stream)
                ' The info header directly follows the 14-byte file header.
                stream.Position = 14

                biSize = binreader.ReadInt32
                biWidth = binreader.ReadInt32
                biHeight = binreader.ReadInt32
                biPlanes = binreader.ReadInt16
                biBitCount = binreader.ReadInt16
                biCompression = binreader.ReadInt32
                biSizeImage = binreader.ReadInt32
                biXPelsPerMeter = binreader.ReadInt32
                biYPelsPerMeter = binreader.ReadInt32
                biClrUsed = binreader.ReadInt32
                biClrImportant = binreader.ReadInt32
                ' Zero colours in an 8-bit bitmap means the full palette of 256 entries.
                If (biClrUsed = 0) AndAlso (biBitCount = 8) Then biClrUsed = 256

                ' Fixed at 14 + 40 bytes, whatever value biSize holds, so the palette is always
                ' expected right after a 40-byte info header.
                nBytesHeader = 54   ' Ende BitmapInfo
                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Read Bitmap info from stream TVN-Bitmap --> TVN-Bitmap
        ''' </summary>
        ''' <param name="stream"></param>
        ''' <returns></returns>
        Public Function ReadTGF3InfoFromStream(stream As Stream) As Boolean

            Try
                Dim binreader As New BinaryReader(stream)
                ' TG3 stores five 8-byte words in place of the 40-byte info header, so its header
                ' also ends at 14 + 40 = 54.
                stream.Position = 14

                bi8Byte_1 = binreader.ReadUInt64
                bi8Byte_2 = binreader.ReadUInt64
                bi8Byte_3 = binreader.ReadUInt64
                bi8Byte_4 = binreader.ReadUInt64
                bi8Byte_5 = binreader.ReadUInt64

                '--- decode
                Call DecodeTGF_4_3()

                nBytesHeader = 54   ' Ende BitmapInfo
                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Read Bitmap info from stream TVN-Bitmap --> TVN-Bitmap
        ''' </summary>
        ''' <param name="stream"></param>
        ''' <returns></returns>
        Public Function ReadTGF4InfoFromStream(stream As Stream) As Boolean

            Try
                Dim binreader As New BinaryReader(stream)
                ' TG4 has 8 extra bytes (one Int32 and two Int16 values) before the five words, so
                ' its header ends at 14 + 8 + 40 = 62.
                stream.Position = 14

                tiSatzkennung = binreader.ReadInt32
                tiReserve = binreader.ReadInt16
                tiRevision = binreader.ReadInt16
                bi8Byte_1 = binreader.ReadUInt64
                bi8Byte_2 = binreader.ReadUInt64
                bi8Byte_3 = binreader.ReadUInt64
                bi8Byte_4 = binreader.ReadUInt64
                bi8Byte_5 = binreader.ReadUInt64

                '--- decode
                Call DecodeTGF_4_3()

                nBytesHeader = 62 ' Ende BitmapInfo
                Return True
            Catch ex As Exception

                Return False
            End Try

        End Function

        ''' <summary>
        ''' Decode TGF3 and TGF4
        ''' </summary>
        ''' <returns></returns>
        Private Function DecodeTGF_4_3() As Boolean

            Dim ui64 As UInt64 = 0
            Dim ui64_ As UInt64 = 0

            Try
                ui64 = bi8Byte_1
                GetMap(ui64)
                biSize = Convert.ToInt32(ui64 And Convert.ToUInt64(65535))
                biWidth = Convert.ToInt32(ui64 >> 32 And Convert.ToUInt64(65535))

                ui64 = bi8Byte_2
                GetMap(ui64)
                biHeight = Convert.ToInt32(ui64 And Convert.ToUInt64(65535))
                biPlanes = Convert.ToInt16(ui64 >> 32 And Convert.ToUInt64(255))
                biBitCount = Convert.ToInt16(ui64 >> 48 And Convert.ToUInt64(255))

                ui64 = bi8Byte_3
                GetMap(ui64)
                biCompression = Convert.ToInt32(ui64 And Convert.ToUInt64(65535))
                biSizeImage = Convert.ToInt32(ui64 >> 32 And Convert.ToUInt64(65535))

                ui64 = bi8Byte_4
                GetMap(ui64)
                biXPelsPerMeter = Convert.ToInt32(ui64 And Convert.ToUInt64(65535))
                biYPelsPerMeter = Convert.ToInt32(ui64 >> 32 And Convert.ToUInt64(65535))

                ui64 = bi8Byte_5
                GetMap(ui64)
                biClrUsed = Convert.ToInt32(ui64 And Convert.ToUInt64(65535))
                biClrImportant = Convert.ToInt32(ui64 >> 32 And Convert.ToUInt64(65535))

                Return True
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Read the palette from stream
        ''' </summary>
        ''' <param name="stream"></param>
        ''' <returns></returns>
        Public Function ReadPaletteFromStream(stream As Stream, blnNachtsichtModus As Boolean) As Boolean

            Try
                Dim binreader As New BinaryReader(stream)
                Dim intBytesRead As Integer

                ' Palette begins after the header
                stream.Position = nBytesHeader

                ' Palette must fit into the remaining stream
                Dim lngMaxColors As Long = (stream.Length - nBytesHeader) \ 4
                If (biClrUsed < 0) OrElse (CLng(biClrUsed) > lngMaxColors) Then
                    nBytesPalette = 0
                    Return False
                End If

                ' Read palette
                ReDim abytPalette(biClrUsed * 4 - 1)
                intBytesRead = binreader.Read(abytPalette, 0, biClrUsed * 4)
                nBytesPalette = intBytesRead
                ' setPalette runs only after the bytes are in abytPalette, because it reads and
                ' rewrites them in place.
                Call setPalette(blnNachtsichtModus)

                Return True
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Walks abytPalette 4 bytes at a time, filling audtPalette and building a Color with the
        ''' flags byte as alpha. When blnNachtsichtModus is set, the colour is passed through
        ''' cTGFLoader.Color_Nachsicht, and the result is written back into both arrays, so a later
        ''' write stores the adjusted palette.
        ''' </summary>
        Private Sub setPalette(blnNachtsichtModus As Boolean)

            If biClrUsed < 1 Then Exit Sub

            ReDim audtPalette(biClrUsed - 1)

            Dim i As Integer
            Dim pb As Integer = 0
            For i = 0 To biClrUsed - 1
                audtPalette(i).peBlue = abytPalette(pb)
                audtPalette(i).peGreen = abytPalette(pb + 1)
                audtPalette(i).peRed = abytPalette(pb + 2)
                audtPalette(i).peFlags = abytPalette(pb + 3)
                ' Every argument comes from a byte, so FromArgb receives values in 0 to 255 and
                ' cannot fail on range.
                Dim c As Color = Color.FromArgb(CInt(audtPalette(i).peFlags), CInt(audtPalette(i).peRed), CInt(audtPalette(i).peGreen), CInt(audtPalette(i).peBlue))
                If blnNachtsichtModus Then c = cTGFLoader.Color_Nachsicht(c)
                audtPalette(i).colValue = c.ToArgb
                audtPalette(i).peBlue = c.B
                audtPalette(i).peGreen = c.G
                audtPalette(i).peRed = c.R
                audtPalette(i).peFlags = c.A

                abytPalette(pb) = audtPalette(i).peBlue
                abytPalette(pb + 1) = audtPalette(i).peGreen
                abytPalette(pb + 2) = audtPalette(i).peRed
                abytPalette(pb + 3) = audtPalette(i).peFlags
                pb += 4
            Next


        End Sub

        ''' <summary>
        ''' Read the data from the end of a BMP stream
        ''' </summary>
        ''' <param name="stream"></param>
        ''' <returns></returns>
        Public Function ReadDataFromStream(stream As Stream) As Boolean

            Try
                Dim intDiff As Integer
                Dim binreader As New BinaryReader(stream)
                Dim intBytesRead As Integer
                Dim intLen As Integer
                Dim intSize As Integer
                Dim intPos As Integer

                ' Seek the data start position
                intSize = CInt(stream.Length)
                ' Data is taken to start right after the palette bytes actually read; bfOffBits is
                ' not used to find it.
                intPos = nBytesHeader + nBytesPalette
                stream.Position = intPos
                intLen = intSize - intPos
                ' biSizeImage is only ever raised, never lowered. For example, a BMP that stores 0
                ' there gets the real trailing length, which RleToBmp8 later uses as its scan
                ' limit.
                If intLen > biSizeImage Then biSizeImage = intLen

                ' Extract data
                ReDim abytData(intLen - 1)
                intBytesRead = binreader.Read(abytData, 0, intLen)
                nBytesData = intBytesRead

                ' Size differences
                intDiff = nBytesData - biSizeImage
                intDiff = nBytesData + nBytesHeader + nBytesPalette - bfSize

                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Save to stream
        ''' </summary>
        ''' <param name="stream"></param>
        ''' <returns></returns>
        Public Function WriteToStream(stream As MemoryStream) As Boolean

            Try
                Dim binwriter As BinaryWriter

                stream.Position = 0
                binwriter = New BinaryWriter(stream)

                ' Update sizes
                bfSize = 54 + nBytesPalette + nBytesData

                ' Write to stream
                binwriter.Write(bfType)
                binwriter.Write(bfSize)
                binwriter.Write(bfReserved1)
                binwriter.Write(bfReserved2)
                binwriter.Write(bfOffBits)
                binwriter.Write(biSize)
                binwriter.Write(biWidth)
                binwriter.Write(biHeight)
                binwriter.Write(biPlanes)
                binwriter.Write(biBitCount)
                binwriter.Write(biCompression)
                binwriter.Write(biSizeImage)
                binwriter.Write(biXPelsPerMeter)
                binwriter.Write(biYPelsPerMeter)
                binwriter.Write(biClrUsed)
                binwriter.Write(biClrImportant)
                If nBytesPalette > 0 Then binwriter.Write(abytPalette, 0, nBytesPalette)
                binwriter.Write(abytData, 0, nBytesData)

                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Save to file
        ''' </summary>
        ''' <param name="strFilename"></param>
        ''' <returns></returns>
        Public Function WriteToBitmapfile(strFilename As String) As Boolean

            Try
                Dim binwriter As BinaryWriter
                Dim fs As FileStream
                fs = New FileStream(strFilename, FileMode.Create, FileAccess.ReadWrite)
                binwriter = New BinaryWriter(fs)
                Try

                ' Update sizes
                bfSize = 54 + nBytesPalette + nBytesData

                ' Write to stream
                binwriter.Write(bfType)
                binwriter.Write(bfSize)
                binwriter.Write(bfReserved1)
                binwriter.Write(bfReserved2)
                binwriter.Write(bfOffBits)
                binwriter.Write(biSize)
                binwriter.Write(biWidth)
                binwriter.Write(biHeight)
                binwriter.Write(biPlanes)
                binwriter.Write(biBitCount)
                binwriter.Write(biCompression)
                binwriter.Write(biSizeImage)
                binwriter.Write(biXPelsPerMeter)
                binwriter.Write(biYPelsPerMeter)
                binwriter.Write(biClrUsed)
                binwriter.Write(biClrImportant)
                If nBytesPalette > 0 Then binwriter.Write(abytPalette, 0, nBytesPalette)
                binwriter.Write(abytData, 0, nBytesData)
                Finally
                    binwriter.Close()
                End Try

                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

#End Region

#Region "Conversions"

        ''' <summary>
        ''' Reports the sizes as loaded. After a TG4 load this includes the 62-byte header, while
        ''' the write methods emit 54 header bytes.
        ''' </summary>
        Public ReadOnly Property TotalBytes() As Int32
            Get
                Return nBytesHeader + nBytesPalette + nBytesData
            End Get
        End Property

        ''' <summary>
        ''' Expands 8-bit RLE data (biCompression = 1) into uncompressed rows in place. Images
        ''' already uncompressed return True unchanged, and other bit counts or compressions return
        ''' False. A first pass walks the codes only to count rows, so nothing is allocated unless
        ''' the rows match biHeight. A second pass then decodes into a zero-filled buffer with
        ''' padded rows.
        ''' </summary>
        Public Function RleToBmp8() As Boolean

            ' Does image need conversion?
            If biBitCount <> 8 Then Return False
            If biCompression = 0 Then Return True
            If biCompression <> 1 Then Return False

            ' --------------------------------------------
            ' Calc image size
            Try
                Dim abytDat2() As Byte
                Dim bytRunlen As Byte
                Dim bytByte As Byte
                Dim intDataSize As Integer
                Dim intScanlen As Integer
                Dim intPos As Integer
                Dim intX As Integer
                Dim intY As Integer
                Dim intI As Integer
                Dim intJ As Integer
                Dim intRunlen As Integer
                Dim fin As Integer

                '--- Fetch actual length from the RLE data
                intDataSize = biSizeImage
                intPos = 0
                intJ = 0
                intY = 0
                fin = 0
                ' Escape 0 (end of line) and escape 1 (end of bitmap) each count as one row, and a
                ' delta adds its Y step. An absolute run skips its length rounded up to even, so a
                ' run of 5 skips 6 bytes. An encoded run skips its single value byte.
                While ((fin = 0) And (intPos < intDataSize) And (intY < biHeight))
                    bytRunlen = abytData(intPos) : intPos += 1
                    If bytRunlen = 0 Then
                        '--- Escape
                        bytRunlen = abytData(intPos) : intPos += 1 ' command
                        If (bytRunlen = 0) Or (bytRunlen = 1) Then
                            '--- Line end or file end
                            intY += 1
                        ElseIf bytRunlen = 2 Then
                            '--- Delta
                            bytRunlen = abytData(intPos) : intPos += 1 ' Delta X
                            bytRunlen = abytData(intPos) : intPos += 1 ' Delta Y
                            intY += bytRunlen
                        ElseIf bytRunlen > 2 Then
                            '--- Data
                            intRunlen = ((bytRunlen + 1) \ 2) * 2
                            intPos += intRunlen
                        End If
                    Else
                        '--- Repeat byte
                        bytRunlen = abytData(intPos) : intPos += 1 ' value
                    End If
                End While

                ' The counted rows must equal biHeight exactly. A negative height never enters the
                ' loop, so intY stays 0 and the method returns False.
                If intY <> biHeight Then Return False

                ' Determine length
                intScanlen = ((biWidth + 3) \ 4) * 4
                ' File size is the 54-byte header plus 4 bytes per palette entry plus the padded
                ' pixel rows.
                bfSize = 54 + biClrUsed * 4 + intScanlen * biHeight
                biCompression = 0
                biSizeImage = intScanlen * biHeight

                ' Now create a new array
                nBytesData = biSizeImage
                ReDim abytDat2(intScanlen * biHeight - 1)

                ' -------------------------------------
                ' Convert
                intX = 0
                intY = 0
                intPos = 0
                ' intX and intY are the write cursor, and each row starts at intY * intScanlen in
                ' the output. Pixels that the codes never reach, such as those skipped by a delta,
                ' keep the value 0.
                While (intPos < intDataSize)
                    If abytData(intPos) = 0 Then
                        intPos += 1
                        Select Case abytData(intPos)
                            Case 0
                                intPos += 1
                                intY += 1 ' line end
                                intX = 0
                            Case 1
                                intPos += 1
                                Exit While ' file end
                            Case 2
                                intPos += 1
                                intX += abytData(intPos) : intPos += 1 ' Delta X
                                intY += abytData(intPos) : intPos += 1 ' Delta Y
                            Case Else
                                intRunlen = abytData(intPos) : intPos += 1 ' Runlen
                                intI = intY * intScanlen
                                For intJ = 0 To intRunlen - 1
                                    abytDat2(intI + intX) = abytData(intPos) : intPos += 1
                                    intX += 1
                                Next
                                ' Absolute runs are stored padded to an even byte count, so one
                                ' filler byte follows an odd-length run.
                                If (intRunlen Mod 2) = 1 Then intPos += 1 ' skip byte
                        End Select
                    Else
                        intRunlen = abytData(intPos) : intPos += 1 ' Runlen
                        bytByte = abytData(intPos) : intPos += 1 ' byte
                        intI = intY * intScanlen
                        For intJ = 0 To intRunlen - 1
                            abytDat2(intI + intX) = bytByte : intX += 1
                        Next
                    End If
                End While

                ' Change length
                ReDim abytData(intScanlen * biHeight - 1 + 2)
                For intI = 0 To intScanlen * biHeight - 1
                    abytData(intI) = abytDat2(intI)
                Next intI
                abytData(intI) = 0
                abytData(intI + 1) = 1 ' end the data

                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Default property for palette access by index. Indices outside 0 to biClrUsed - 1 read as
        ''' Black and are ignored on write. The getter returns an opaque colour built from red,
        ''' green and blue only. The setter updates audtPalette and the matching 4 bytes in
        ''' abytPalette, keeping the existing flags byte. Exceptions, such as when no palette has
        ''' been loaded, are swallowed.
        ''' </summary>
        Public Default Property PaletteColor(intIdx As Int32) As Color
            Get
                If (intIdx < 0) Or (intIdx >= biClrUsed) Then Return Color.Black
                Try
                    Return Color.FromArgb(CInt(audtPalette(intIdx).peRed), CInt(audtPalette(intIdx).peGreen), CInt(audtPalette(intIdx).peBlue))
                Catch ex As Exception
                    Return Color.Black
                End Try
            End Get
            Set(value As Color)

                If (intIdx < 0) Or (intIdx >= biClrUsed) Then Exit Property

                Try
                    audtPalette(intIdx).peRed = value.R
                    audtPalette(intIdx).peGreen = value.G
                    audtPalette(intIdx).peBlue = value.B
                    audtPalette(intIdx).colValue = value.ToArgb

                    Dim pb As Integer = intIdx * 4
                    abytPalette(pb) = audtPalette(intIdx).peBlue
                    abytPalette(pb + 1) = audtPalette(intIdx).peGreen
                    abytPalette(pb + 2) = audtPalette(intIdx).peRed
                    abytPalette(pb + 3) = audtPalette(intIdx).peFlags
                Catch ex As Exception
                End Try

            End Set
        End Property

        ''' <summary>
        ''' Reads or writes the palette index of one pixel in an uncompressed 8-bit image, with y
        ''' counting stored rows. For example, width 10, x = 3 and y = 2 give offset 2 * 12 + 3 =
        ''' 27. Coordinates outside the image read as 0 and are ignored on write.
        ''' </summary>
        Public Property Pixel(x As Int32, y As Int32) As Byte
            Get
                If (x < 0) Or (y < 0) Then Return CByte(0)
                If (x >= biWidth) Then Return CByte(0)
                If (y >= biHeight) Then Return CByte(0)

                Try
                    Dim intScanline As Int32 = ((biWidth + 3) \ 4) * 4
                    Dim intPos As Int32 = y * intScanline + x
                    Pixel = abytData(intPos)
                Catch ex As Exception
                    Pixel = 0
                End Try
            End Get
            Set(value As Byte)

                If (x < 0) Or (y < 0) Then Exit Property
                If (x >= biWidth) Then Exit Property
                If (y >= biHeight) Then Exit Property

                Try
                    Dim intScanline As Int32 = ((biWidth + 3) \ 4) * 4
                    Dim intPos As Int32 = y * intScanline + x
                    abytData(intPos) = value
                Catch ex As Exception
                End Try

            End Set
        End Property

        ''' <summary>
        ''' Enlarges an 8-bit image to intWidth by intHeight. RLE data is expanded first. Each old
        ''' row is copied so that the old image occupies columns from 0 and the last biHeight stored
        ''' rows, and the new area is palette index 0. On success, all size fields are updated to
        ''' match.
        ''' </summary>
        Public Function ExtendSize(intWidth As Int32, intHeight As Int32) As Boolean

            ' Extends the current loaded image compatible to DXT1 rules

            Dim abytNew() As Byte
            Dim intScanlineOld As Int32
            Dim intScanlineNew As Int32
            Dim intDeltaY As Int32
            Dim intY As Int32
            Dim intX As Int32

            ' Does image need conversion?
            If (intWidth = biWidth) And (intHeight = biHeight) Then Return True
            If (intWidth < biWidth) Or (intHeight < biHeight) Then Return False ' cannot handle a bmp getting smaller, since no cropping positions known
            If (biBitCount <> 8) Then Return False
            If (biCompression = 1) AndAlso (RleToBmp8() = False) Then Return False ' try convert compression

            Try
                ' Old scanline
                intScanlineOld = ((biWidth + 3) \ 4) * 4
                ' Evaluate new scanline data (minimum size)
                intScanlineNew = ((intWidth + 3) \ 4) * 4
                ReDim abytNew(intScanlineNew * intHeight - 1)

                ' For example, growing 10x10 to 16x12 changes the scanline from 12 to 16 bytes and
                ' sets intDeltaY to 2, so old row 0 lands at new row 2, offset 32.
                intDeltaY = intHeight - biHeight

                ' Copy old to new
                For intY = 0 To biHeight - 1
                    For intX = 0 To biWidth - 1
                        abytNew((intY + intDeltaY) * intScanlineNew + intX) = abytData(intY * intScanlineOld + intX)
                    Next intX
                Next intY

                ' Save new image data
                ReDim abytData(abytNew.GetUpperBound(0))
                For intX = 0 To abytNew.GetUpperBound(0)
                    abytData(intX) = abytNew(intX)
                Next intX

                ' Update sizes
                biWidth = intWidth
                biHeight = intHeight
                ' Recomputed like RleToBmp8 does, with the new dimensions and no compression, so
                ' the write methods emit a consistent header.
                bfSize = 54 + biClrUsed * 4 + intScanlineNew * biHeight
                biCompression = 0
                biSizeImage = intScanlineNew * biHeight
                nBytesData = biSizeImage

                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

#End Region

    End Class

End Namespace
