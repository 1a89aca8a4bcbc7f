Imports System.Globalization
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Imports System
Imports System.IO
Imports System.Threading

Public Class TeamTools
#Region "Konstanten"
    ''' <summary>
    ''' Seconds in one day: 24 * 60 * 60 = 86400.
    ''' </summary>
    Private Const cdblSecsPerDay As Double = 24 * 60 * 60
#End Region

#Region "Enums"
    ''' <summary>
    ''' Byte-backed zone choice. UTCOffset_Hours turns UTC, MEZ and MESZ into fixed offsets of 0, +1
    ''' and +2 hours whatever the date, and resolves WinSetting from the computer's zone for a given
    ''' date.
    ''' </summary>
    Public Enum enumTimezone As Byte
        UTC = 0                         'Koordinierte Weltzeit (Coordinated Universal Time)
        WinSetting = 1                  'Einstellung des Computers übernehmen
        MEZ = 2                         'Mitteleuropäische Zeit (Central European Time)
        MESZ = 3                        'Mitteleuropäische Sommerzeit (Central European Summer Time)
    End Enum
#End Region

#Region "Speziell"
    ''' <summary>
    ''' Launches a file with its associated program only if the path names an existing file. It
    ''' returns False for a missing file, when Process.Start hands back Nothing, or on any
    ''' exception.
    ''' </summary>
    Public Shared Function ProcessStart(ByVal strFullName As String) As Boolean
        Try
            Dim blnOK As Boolean = False
            If File.Exists(strFullName) Then
                blnOK = True
            End If

            If blnOK Then
                Dim ret As Process
                ret = Process.Start(strFullName)
                ' Blocks the calling thread for half a second after every successful start call,
                ' so callers on the UI thread freeze briefly.
                Thread.Sleep(500)
                ' Process.Start can return Nothing when the shell did not create a new process it
                ' can report, and this counts as failure here.
                If IsNothing(ret) Then
                    Return (False)
                End If
                Return (True)
            Else
                Return (False)
            End If
        Catch ex As Exception
            ' Exceptions such as a file type with no associated program are swallowed and reported
            ' only as False.
            Return (False)
        End Try
    End Function
#End Region

#Region "Zufallszahlengenerator"
    ''' <summary>
    ''' Thin wrapper so the whole program draws from one generator instead of creating Random
    ''' objects that could be seeded alike.
    ''' </summary>
    Public Class Team_Random
        ''' <summary>
        ''' Single generator shared by all callers, seeded once when the class is first used.
        ''' </summary>
        Public Shared z As Random = New Random()

        Public Shared Function NextInt() As Integer
            Return z.Next()
        End Function

        Public Shared Function NextInt(ByVal intMin As Integer, ByVal intMax As Integer) As Integer
            ' intMax is exclusive: NextInt(1, 7) yields 1 through 6. intMin greater than intMax
            ' makes Random.Next throw ArgumentOutOfRangeException.
            Return z.Next(intMin, intMax)
        End Function

        Public Shared Function NextDouble() As Double
            Return z.NextDouble()
        End Function

        Public Shared Function NextDouble(ByVal dblMin As Double, ByVal dblMax As Double) As Double
            ' Scales the [0, 1) sample linearly. Example: min 10, max 20, sample 0.25 gives 10 +
            ' 10 * 0.25 = 12.5. The upper bound itself is never returned.
            Return dblMin + (dblMax - dblMin) * z.NextDouble()
        End Function
    End Class
#End Region

#Region "Double"
    Public Shared Function DoubleGleich(ByVal dblValue1 As Double, ByVal dblValue2 As Double) As Boolean
        ' Treats two doubles as equal when they differ by less than TeamConst.cdblFastNull. The
        ' test is absolute, not relative to the size of the values.
        Return Math.Abs(dblValue1 - dblValue2) < TeamConst.cdblFastNull
    End Function
#End Region

#Region "Image"
    Public Shared Function LoadImageFromRes(ByVal myResManager As System.Resources.ResourceManager, ByVal strResName As String) As Image
        ' ResourceManager.GetObject returns Nothing for an unknown name, which leads to the
        ' Nothing return below.
        Dim objImageData As Object = myResManager.GetObject(strResName)
        If objImageData Is Nothing = False Then
            ' A resource that exists but is not a Bitmap makes this cast throw
            ' InvalidCastException, and the exception is not caught here.
            Return (CType(objImageData, Bitmap))
        End If
        Return (Nothing)
    End Function
#End Region

#Region "control"
    Public Shared Sub CenterControlHorizontal(ByVal ctl As Control)
        ' A control that is not yet placed in a parent is left untouched.
        If ctl.Parent Is Nothing Then Exit Sub

        ' CInt rounds halves to even. Example: parent 101 wide, control 50 wide gives 51 / 2 =
        ' 25.5, rounded to 26. A control wider than its parent gets a negative Left, so it
        ' overhangs on both sides.
        ctl.Left = CInt((ctl.Parent.Width - ctl.Width) / 2)
    End Sub

    Public Shared Sub CenterControlVertikal(ByVal ctl As Control)
        If ctl.Parent Is Nothing Then Exit Sub

        ' Same rounding as the horizontal case, applied to heights.
        ctl.Top = CInt((ctl.Parent.Height - ctl.Height) / 2)
    End Sub
#End Region

#Region "Formatierung Numbers"
    Public Shared Property NumberDecimalSeparator() As String
        Get
            ' Read fresh from the current culture on every call, so the value follows any culture
            ' change on the calling thread.
            Dim NI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Return (NI.NumberDecimalSeparator)
        End Get
        Set(ByVal Value As String)
            ' Writes into the NumberFormatInfo that the current culture returns rather than into a
            ' local copy. The getter and DoubleToString then see the new value.
            Dim NI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            NI.NumberDecimalSeparator = Value
        End Set
    End Property

    Public Shared Property NumberGroupSeparator() As String
        Get
            Dim NI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Return (NI.NumberGroupSeparator)
        End Get
        Set(ByVal Value As String)
            Dim NI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            NI.NumberGroupSeparator = Value
        End Set
    End Property

    'Converts double to string with specific number format. If strFormat is empty then a standard number format is used.
    Public Shared Function DoubleToString(ByVal dbl As Double, _
                                          Optional ByVal strFormat As String = "", _
                                          Optional ByVal strDecimalSep_ToUse As String = "") As String
        ' An empty target separator falls back to the current culture's separator, which turns the
        ' later replacement into a no-op.
        If strDecimalSep_ToUse = "" Then strDecimalSep_ToUse = NumberDecimalSeparator

        Dim strTmp As String
        If Not strFormat = "" Then
            ' Uses VB Format, so both .NET format strings such as "f2" and custom patterns such as
            ' "0.00" are accepted.
            strTmp = Format(dbl, strFormat)             'e.g. "f2"
        Else
            ' CStr applies the current culture, so the decimal separator in strTmp is the
            ' culture's own before it is replaced below.
            strTmp = CStr(dbl)                                          'standard format
        End If
        ' Group separators are removed before the decimal separator is swapped. Example with ","
        ' as decimal and "." as group separator, target ".": "1.234,5" becomes "1234,5" and then
        ' "1234.5". In the reverse order the new "." would be removed again, giving "12345".
        strTmp = strTmp.Replace(NumberGroupSeparator, "")               'remove number group separator
        strTmp = strTmp.Replace(NumberDecimalSeparator, strDecimalSep_ToUse) 'convert decimal separator
        Return (strTmp)
    End Function

    'Converts single to string with specific number format. If strFormat is empty then a standard number format is used.
    Public Function SingleToString(ByVal sng As Single, _
                                          Optional ByVal strFormat As String = "", _
                                          Optional ByVal strDecimalSep_ToUse As String = "") As String
        ' Same separator handling as DoubleToString. Because this method is not Shared, it is
        ' called on a TeamTools instance.
        If strDecimalSep_ToUse = "" Then strDecimalSep_ToUse = NumberDecimalSeparator

        Dim strTmp As String
        If Not strFormat = "" Then
            strTmp = Format(sng, strFormat)             'e.g. "f2"
        Else
            ' "0.0#" always shows one decimal and at most two: 3 becomes "3.0" and 3.456 becomes
            ' "3.46" before the separators are replaced.
            strTmp = Format(sng, "0.0#")                'standard format
        End If
        strTmp = strTmp.Replace(NumberGroupSeparator, "")               'remove number group separator
        strTmp = strTmp.Replace(NumberDecimalSeparator, strDecimalSep_ToUse) 'convert decimal separator
        Return (strTmp)
    End Function
#End Region

#Region "Formatieren, Skalieren, Converting Numbers"
    'Formatiert eine Zahl auf n signifikante Stellen
    Public Shared Function FormatSignifikant(ByVal Zahl As Double, ByVal SignifikanteStellen As Integer) As String
        ' The text comes from CStr, so it uses the current culture's decimal separator.
        Return (CStr(TeamTools.ZahlSignifikant(Zahl, SignifikanteStellen)))
    End Function

    'Runden von x auf n signifikante Stellen
    Public Shared Function ZahlSignifikant(ByVal Zahl As Double, ByVal SignifikanteStellen As Integer) As Double
        Try
            ' The factor shifts the first significant digit to just left of the point. Example:
            ' 1234.5 with 2 digits gives log10 = 3.09, ceiling 4, factor 10^(2-4) = 0.01.
            Dim LeftUmrechnungsfaktor As Double = Math.Pow(10, CInt(SignifikanteStellen - Math.Ceiling(Math.Log10(Math.Abs(Zahl)))))
            ' Continuing the example: 1234.5 * 0.01 = 12.345, Math.Round gives 12 (halves go to
            ' even), and 12 / 0.01 = 1200.
            Return Math.Round((Zahl * LeftUmrechnungsfaktor)) / LeftUmrechnungsfaktor
        Catch ex As Exception
            ' Zero makes Log10 negative infinity, so the exponent is infinite and CInt throws. The
            ' exception goes to AppError.Message and the input is returned unrounded.
            AppError.Message(ex, True)
            Return (Zahl)
        End Try
    End Function

    Public Shared Function Convert_Bits2Integer(ByVal b As Byte, ByVal intBits As Integer) As Integer
        ' Builds a mask of the low intBits bits. Values of 8 or more give 255 and values of 0 or
        ' less give 0.
        Dim bMaske As Byte = 0
        For i As Integer = 0 To 7
            If i < intBits Then
                bMaske += CByte(Math.Pow(2, i))
            End If
        Next i
        ' Example: b = &HB6 (binary 10110110) with intBits 3 gives mask 7 and result 6.
        Return (b And bMaske)
    End Function

    'Converts a byte array to Uinteger
    Public Shared Function Convert_ByteArrayToUInt(ByVal bytes() As Byte, Optional ByVal intStartIndex As Integer = 0, Optional ByVal intLenMax As Integer = -1) As Integer
        Try
            ' Decodes big-endian: the byte at intStartIndex is the most significant.
            Dim intSum As Integer = 0
            If intLenMax = -1 Then
                ' The default length is the whole array measured from index 0, so with a nonzero
                ' start the loop reaches past the end and ends in the error path.
                intLenMax = bytes.Length
            End If

            For i As Integer = intStartIndex To intStartIndex + intLenMax - 1
                Dim intExponent As Integer = intStartIndex + intLenMax - i - 1
                ' Example: bytes {1, 2} give 1 * 256 + 2 = 258. Four bytes whose first byte is 128
                ' or more, or five or more bytes, overflow Integer and end in the error path.
                intSum += CInt(Math.Pow(256, intExponent)) * CType(bytes(i), Int32)
            Next

            Return (intSum)
        Catch ex As Exception
            ' Out-of-range indices and overflow are shown in a message box and reported as 0,
            ' which cannot be told apart from a real zero.
            MsgBox(ex.ToString)
            Return (0)                  'Error
        End Try
    End Function

    'Converts a byte array to SInteger
    'Die Anzahl der Bytes, die in die Umwandlung mit einbezogen werden sollen, kann durch den
    'intLenMax-Parameter beschränkt werden.
    Public Shared Function Convert_ByteArrayToSInt(ByVal bytes() As Byte, Optional ByVal intStartIndex As Integer = 0, Optional ByVal intLenMax As Integer = -1) As Integer
        Try
            Dim intSum As Integer = 0
            Dim intPraeff As Integer = 1
            ' Works on a copy, because clearing the sign bit below would otherwise change the
            ' caller's array.
            bytes = CType(bytes.Clone(), Byte())
            'Vorzeichenwert?
            Dim blnMinus As Boolean = (bytes(intStartIndex) And &H80) <> 0
            If blnMinus Then
                intPraeff = -1
                ' Both branches clear the sign bit, so only intPraeff differs between positive and
                ' negative input.
                bytes(intStartIndex) = bytes(intStartIndex) And CType(&H7F, Byte)
            Else
                bytes(intStartIndex) = bytes(intStartIndex) And CType(&H7F, Byte)
            End If
            If intLenMax = -1 Then
                intLenMax = bytes.Length
            End If

            For i As Integer = intStartIndex To intStartIndex + intLenMax - 1
                Dim intExponent As Integer = intStartIndex + intLenMax - i - 1
                ' Same big-endian summation as Convert_ByteArrayToUInt. Example: {&H80, &H05}
                ' gives magnitude 5 and result -5, while {&HFF, &HFF} gives -32767, not -1.
                intSum += CInt(Math.Pow(256, intExponent)) * CType(bytes(i), Int32)
            Next

            Return (intSum * intPraeff)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return (0)                  'Error
        End Try
    End Function

    Public Shared Function Convert_NummericToSkalaString(ByVal dblWert As Double, ByVal strEinheit As String, ByVal strFormat As String) As String
        Dim dblKoeff As Double
        Dim strPraeff As String
        ' SkalaEinheit fills the prefix and divisor by reference. Example: 0.0042 with unit "A"
        ' and format "0.0" gives prefix "m", divisor 0.001, and the text "4.2 mA".
        SkalaEinheit(dblWert, strPraeff, dblKoeff)
        Return (Format(dblWert / dblKoeff, strFormat) & " " & strPraeff & strEinheit)
    End Function

    Public Shared Function Convert_TimeToSkalaString(ByVal dblTime As Double, ByVal strEinheit As String, ByVal strFormat As String) As String
        Dim dblKoeff As Double
        Dim strPraeff As String
        ' The prefix variable starts as Nothing, so SkalaEinheitTime returns just the prefix in
        ' it, and VB turns a Nothing string into an empty string when concatenating. Example:
        ' 0.005 with unit "s" gives "5.0 ms" for format "0.0".
        SkalaEinheitTime(dblTime, strPraeff, dblKoeff)
        Return (Format(dblTime / dblKoeff, strFormat) & " " & strPraeff & strEinheit)
    End Function

    Public Shared Sub SkalaEinheit(ByVal dblWert As Double, _
                                    ByRef strPraeffix As String, _
                                    ByRef dblKoeff As Double, _
                                    Optional ByVal blnRound As Boolean = True)
        ' Defaults, so values caught by the early exit below come back unscaled with no prefix.
        dblKoeff = 1
        strPraeffix = ""
        'Round to zero
        If blnRound Then
            ' Values within TeamConst.cdblFastNull of zero are treated as zero and get no prefix.
            If Math.Abs(dblWert) < TeamConst.cdblFastNull Then
                dblWert = 0
                Exit Sub                                            'Early exit
            End If
        End If
        ' Only the magnitude picks the prefix. The caller still divides the signed value, so
        ' -0.002 becomes "-2 m...".
        dblWert = Math.Abs(dblWert)                                 'nur Betrag beachten

        ' Each band covers three decades, with the lower bound inclusive. Example: 999 stays
        ' unscaled, while 1000 becomes "k" with divisor 1000.
        If dblWert > 0 And dblWert < 1.0E-9 Then
            strPraeffix = "p"
            dblKoeff = 1.0E-12

        ElseIf dblWert >= 1.0E-9 And dblWert < 1.0E-6 Then
            strPraeffix = "n"
            dblKoeff = 1.0E-9

        ElseIf dblWert >= 1.0E-6 And dblWert < 0.001 Then
            strPraeffix = "µ"
            dblKoeff = 1.0E-6

        ElseIf dblWert >= 0.001 And dblWert < 1 Then
            strPraeffix = "m"
            dblKoeff = 0.001

        ElseIf dblWert >= 1 And dblWert < 1000 Then
            strPraeffix = ""
            dblKoeff = 1

        ElseIf dblWert >= 1000 And dblWert < 1000000 Then
            strPraeffix = "k"
            dblKoeff = 1000

        ElseIf dblWert >= 1000000 And dblWert < 1.0E9 Then
            strPraeffix = "M"
            dblKoeff = 1000000

        ElseIf dblWert >= 1.0E9 Then
            strPraeffix = "G"
            dblKoeff = 1.0E9

        Else
            ' Reached by NaN, where every comparison is false, and by an exact 0 when blnRound is
            ' False.
            strPraeffix = ""
            dblKoeff = 1
        End If

    End Sub

    Public Shared Sub SkalaEinheitTime(ByVal dblWert As Double, _
                                      ByRef strEinh As String, _
                                      ByRef dblKoeff As Double, _
                                      Optional ByVal blnRound As Boolean = True)
        ' The divisor starts at 1. Magnitudes of 60 or more match no band below and are left
        ' unscaled.
        dblKoeff = 1
        Dim strPraeffix As String = ""
        'Round to zero
        If blnRound Then
            If Math.Abs(dblWert) < TeamConst.cdblFastNull Then
                dblWert = 0
                ' The early exit returns before the last line, so strEinh is left unprefixed.
                Exit Sub                                            'Early exit
            End If
        End If
        dblWert = Math.Abs(dblWert)                                 'nur Betrag beachten

        If dblWert > 0 And dblWert < 1.0E-9 Then
            strPraeffix = "p"
            dblKoeff = 1.0E-12

        ElseIf dblWert >= 1.0E-9 And dblWert < 1.0E-6 Then
            strPraeffix = "n"
            dblKoeff = 1.0E-9

        ElseIf dblWert >= 1.0E-6 And dblWert < 0.001 Then
            strPraeffix = "µ"
            dblKoeff = 1.0E-6

        ElseIf dblWert >= 0.001 And dblWert < 1 Then
            strPraeffix = "m"
            dblKoeff = 0.001

        ElseIf dblWert >= 1 And dblWert < 60 Then
            strPraeffix = ""
            dblKoeff = 1

        End If
        ' The prefix is put in front of whatever unit text the caller passed by reference.
        strEinh = strPraeffix & strEinh
    End Sub
#End Region

#Region "Color-Handling"
    Public Shared Function IstGleich(ByVal col1 As Color, ByVal col2 As Color) As Boolean
        ' Compares only the ARGB components. Color's own equality also compares name and
        ' known-colour state, so Color.Red and FromArgb(255, 255, 0, 0) are unequal there but
        ' equal here.
        Return col1.R = col2.R And col1.G = col2.G And col1.B = col2.B And col1.A = col2.A
    End Function

    Public Shared Function GetTransparentColor(ByVal col As Color, ByVal intOpacity As Integer) As Color
        'Klip
        intOpacity = Math.Max(intOpacity, 0)
        intOpacity = Math.Min(intOpacity, 100)
        ' Opacity is a percentage clamped to 0..100 and mapped to alpha. Example: 50 gives 127.5,
        ' which CInt rounds to 128.
        Return (Color.FromArgb(CInt(255 * intOpacity / 100), CType(col.R, Integer), CType(col.G, Integer), CType(col.B, Integer)))
    End Function

    'set luminance
    Public Shared Function Color_SetHelligkeit(ByVal col As Color, ByVal intV As Integer) As Color
        Dim colRef As Color
        ' Keeps hue and saturation from the HSV getters and replaces only the value. The
        ' three-argument FromArgb inside Color_from_HSV makes the result fully opaque.
        Dim intS As Integer = Color_GetSaettigung(col)
        Dim intH As Integer = Color_GetFarbton(col)
        colRef = TeamTools.Color_from_HSV(intH, intS, intV)
        Return (colRef)
    End Function

    'set saturation
    Public Shared Function Color_SetSaettigung(ByVal col As Color, ByVal intS As Integer) As Color
        Dim colRef As Color
        ' Uses the maximum channel as the HSV value, so only saturation changes.
        Dim intV As Integer = Color_GetGrauwert(col)
        Dim intH As Integer = Color_GetFarbton(col)
        colRef = TeamTools.Color_from_HSV(intH, intS, intV)
        Return (colRef)
    End Function

    'lighten color
    Public Shared Function Color_Aufhellen(ByVal col As Color, ByVal intK As Integer) As Color
        Dim colRef As Color
        ' Raises the HSV value by intK, capped at 255, then rebuilds the colour with the original
        ' hue and saturation.
        Dim intV As Integer = Math.Min(Color_GetGrauwert(col) + intK, 255)
        colRef = Color_SetHelligkeit(col, intV)
        Return (colRef)
    End Function

    'darken color
    Public Shared Function Color_Abdunkeln(ByVal col As Color, ByVal intK As Integer) As Color
        Dim colRef As Color
        ' Lowers the HSV value by intK, floored at 0.
        Dim intV As Integer = Math.Max(Color_GetGrauwert(col) - intK, 0)
        colRef = Color_SetHelligkeit(col, intV)
        Return (colRef)
    End Function

    'increase saturation
    Public Shared Function Color_SaettigungPlus(ByVal col As Color, ByVal intK As Integer) As Color
        Dim colRef As Color
        ' Not clamped here. Color_from_HSV clamps saturation to 0..255.
        Dim intS As Integer = Color_GetSaettigung(col) + intK
        colRef = Color_SetSaettigung(col, intS)
        Return (colRef)
    End Function

    'decrease saturation
    Public Shared Function Color_SaettigungMinus(ByVal col As Color, ByVal intK As Integer) As Color
        Dim colRef As Color
        Dim intS As Integer = Color_GetSaettigung(col) - intK
        colRef = Color_SetSaettigung(col, intS)
        Return (colRef)
    End Function

    'increase luminance
    Public Shared Function Color_AufhellenEx(ByVal col As Color, ByVal intK As Integer) As Color
        ' Adds intK to each channel with only an upper cap. A negative intK that takes a channel
        ' below zero makes FromArgb throw ArgumentException. Alpha becomes 255.
        Dim colRef As Color = Color.FromArgb( _
                              Math.Min(col.R + intK, 255), _
                              Math.Min(col.G + intK, 255), _
                              Math.Min(col.B + intK, 255))
        Return (colRef)
    End Function

    'decrease luminance
    Public Shared Function Color_AbdunkelnEx(ByVal col As Color, ByVal intK As Integer) As Color
        Dim colRef As Color = Color.FromArgb( _
                                      Math.Max(col.R - intK, 0), _
                                      Math.Max(col.G - intK, 0), _
                                      Math.Max(col.B - intK, 0))
        Return (colRef)
    End Function

    'increase luminance (better)
    Public Shared Function Color_AufhellenEx2(ByVal col As Color, ByVal intK As Integer) As Color
        ' Multiplies instead of adding. Zero channels are lifted to 1 first, so black can
        ' brighten. Example: (100, 50, 0) with intK 2 gives (200, 100, 2).
        Dim colRef As Color = Color.FromArgb( _
                              Math.Min(Math.Max(CInt(col.R), 1) * intK, 255), _
                              Math.Min(Math.Max(CInt(col.G), 1) * intK, 255), _
                              Math.Min(Math.Max(CInt(col.B), 1) * intK, 255))
        Return (colRef)
    End Function

    'decrease luminance (better)
    Public Shared Function Color_AbdunkelnEx2(ByVal col As Color, ByVal intK As Integer) As Color
        ' Divides each channel, rounding with CInt. Example: (200, 101, 0) with intK 2 gives (100,
        ' 50, 0), since 50.5 rounds to even.
        Dim colRef As Color = Color.FromArgb( _
                                      Math.Max(CInt(col.R / intK), 0), _
                                      Math.Max(CInt(col.G / intK), 0), _
                                      Math.Max(CInt(col.B / intK), 0))
        Return (colRef)
    End Function

    'Bildet die mittlere Farbe von col1 und col2
    Public Shared Function Color_Mischen(ByVal col1 As Color, ByVal col2 As Color) As Color
        Dim colRef As Color = Color.FromArgb( _
                                  Math.Min(Math.Max(CInt((CInt(col1.R) + col2.R) / 2), 0), 255), _
                                  Math.Min(Math.Max(CInt((CInt(col1.G) + col2.G) / 2), 0), 255), _
                                  Math.Min(Math.Max(CInt((CInt(col1.B) + col2.B) / 2), 0), 255))
        Return (colRef)
    End Function

    'Converts the color into a monochrome gray
    Public Shared Function Color_Monochrom(ByVal col As Color) As Color
        ' Plain mean of the three channels, widened to Integer for the same reason as in
        ' Color_Mischen.
        Dim intS As Integer = CInt((CInt(col.R) + col.G + col.B) / 3)
        Dim colRef As Color = Color.FromArgb( _
                                    intS, _
                                    intS, _
                                    intS)
        Return (colRef)
    End Function

    'Get the color's hue | Farbton der Farbe
    Public Shared Function Color_GetFarbton(ByVal col As Color) As Integer
        Dim dblH As Double
        Dim intR As Integer
        Dim intG As Integer
        Dim intB As Integer
        ' find values min and max
        Dim MaxV As Integer = Math.Max(col.R, Math.Max(col.G, col.B))
        Dim MinV As Integer = Math.Min(col.R, Math.Min(col.G, col.B))
        'set the color to convert
        intR = col.R
        intG = col.G
        intB = col.B
        ' if min and max are the same, then no hue - return 0
        If MinV = MaxV Then Return (0)
        Try
            ' Cases are tried in the order R, G, B, so when channels tie for the maximum, R wins
            ' and then G.
            Select Case MaxV
                Case col.R
                    ' Example: (255, 0, 128) gives (0 - 128) / 255 * 60 = -30.1, which becomes
                    ' 329.9 after adding 360.
                    dblH = (intG - intB) / (MaxV - MinV) * 60
                Case col.G
                    dblH = (2 + (intB - intR) / (MaxV - MinV)) * 60
                Case col.B
                    dblH = (4 + (intR - intG) / (MaxV - MinV)) * 60
            End Select
            ' if hue negative - add 360 degrees | wenn der Farbton negativ ist, addieren wir 360
            If dblH < 0 Then
                dblH += 360
            End If
            ' Degrees are rescaled to 0..255. 329.9 becomes 234, and pure green (120 degrees)
            ' becomes 85.
            Return (CInt(dblH / 360 * 255))
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return (0)
        End Try
    End Function

    'Get the color's saturation | die Sättigung der Farbe
    Public Shared Function Color_GetSaettigung(ByVal col As Color) As Integer
        Dim MinV As Integer
        Dim MaxV As Integer
        ' find values min and max
        MaxV = Math.Max(col.R, Math.Max(col.G, col.B))
        MinV = Math.Min(col.R, Math.Min(col.G, col.B))
        ' if max = 0 then saturation is also 0 | wenn max 0 ist, ist die Sättigung auch 0
        If MaxV = 0 Then Return (0)
        ' Example: (200, 100, 50) gives 1 - 50 / 200 = 0.75, times 255 = 191.
        Return (CInt((1 - (MinV / MaxV)) * 255))
    End Function

    'Get the color's reflected gray scale
    Public Shared Function Color_GetGrauwert(ByVal col As Color) As Integer
        'in this case is the same as max
        Return (Math.Max(col.R, Math.Max(col.G, col.B)))
    End Function

    'Invert the actual color
    Public Shared Function Color_Inverse(ByVal col As Color) As Color
        Dim colRef As Color
        ' The three-argument form drops the input alpha, so the inverse is always opaque.
        colRef = Color.FromArgb( _
                                255 - col.R, _
                                255 - col.G, _
                                255 - col.B)
        Return (colRef)
    End Function

    'Built color from HSV | von HSV zur RGB Color
    Public Shared Function Color_from_HSV(ByVal intH As Integer, ByVal intS As Integer, ByVal intV As Integer) As Color
        'Klipper
        intH = Math.Max(Math.Min(intH, 255), 0)
        ' All three inputs are clamped to 0..255 before use.
        intV = Math.Max(Math.Min(intV, 255), 0)
        intS = Math.Max(Math.Min(intS, 255), 0)
        ' With no saturation every channel equals the value, giving grey.
        If intS = 0 Then
            Return (Color.FromArgb(intV, intV, intV))
        End If
        Dim intSz As Integer
        Dim intF As Integer
        Dim sP As Integer
        Dim sQ As Integer
        Dim sT As Integer
        ' Bereich bestimmen und zukünftige Werte R,G,B errechnen
        intSz = CInt(intH / 256 * 360 * 6)
        intF = intSz Mod 360
        sP = CInt(Math.Round(intV * (255 - intS) / 255))
        ' Example continued, with S = V = 255: sP = 0 and sQ = 255 - 252.875 = 2.125, rounded to
        ' 2. Sector 1 then gives (2, 255, 0), close to the green that Color_GetFarbton mapped to
        ' 85.
        sQ = CInt(Math.Round(intV * (255 - (intS * intF) / 360) / 255))
        sT = CInt(Math.Round(intV * (255 - (intS * (360 - intF)) / 360) / 255))
        Try
            ' Integer division picks the sector. Each case places the value and the two falling or
            ' rising components on the channels.
            Select Case intSz \ 360
                Case 0
                    Return (Color.FromArgb(intV, sT, sP)) 'value, temp3, temp1
                Case 1
                    Return (Color.FromArgb(sQ, intV, sP)) 'temp2, value, temp1
                Case 2
                    Return (Color.FromArgb(sP, intV, sT)) 'temp1, value, temp3
                Case 3
                    Return (Color.FromArgb(sP, sQ, intV)) 'temp1, temp2, value
                Case 4
                    Return (Color.FromArgb(sT, sP, intV)) 'temp3, temp1, value
                Case 5
                    Return (Color.FromArgb(intV, sP, sQ)) 'value, temp1, temp2
                Case Else
                    ' The clamping above keeps the sector between 0 and 5.
                    Return (Color.Black)
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return (Color.Black)
        End Try
    End Function
#End Region

#Region "Mathematik"
    'Gets the next integer power of 2 greater than or equal to x. For example passing x= 128 will return 128.
    'Passing x= 129 will return 256 and 257 will return 512.
    Public Shared Function GetNext2erPower(ByVal intZ As Integer) As Integer
        ' Values that are already powers of two are returned unchanged.
        Dim intRefZ As Integer = intZ
        Dim dblVal As Double = Math.Log(intZ, 2)
        ' A logarithm with a fractional part means x lies between powers. Example: 129 gives 7.01,
        ' so 2^(7 + 1) = 256.
        If dblVal <> CInt(Int(dblVal)) Then
            intRefZ = CInt(Math.Pow(2, CInt(Int(dblVal)) + 1))
        End If
        Return (intRefZ)
    End Function

    'Rechtsweisender Winkel nach VWAZ von dy;dx
    Public Shared Function rwk(ByVal dx As Double, ByVal dy As Double) As Double
        Dim phi As Double
        ' On the x axis the bearing is 90 for positive dx and 270 otherwise, so dx = dy = 0 also
        ' returns 270.
        If dy = 0 Then
            If dx > 0 Then
                phi = 90
            Else
                phi = 270
            End If
            Return (phi)
        Else
            ' Bearing measured clockwise from the +y axis, from atan(dx / dy). Example: (1, 1)
            ' gives 45.
            phi = Math.Atan(dx / dy) * 180 / Math.PI
            If dy < 0 Then
                ' The southern half gets 180 added. Example: (1, -1) gives -45 + 180 = 135, and
                ' (-1, -1) gives 225.
                phi += 180
            ElseIf dx < 0 Then
                ' North-west results are negative and get 360 added. Example: (-1, 1) gives 315.
                ' The result stays within [0, 360).
                phi += 360
            End If
            Return (phi)
        End If
    End Function

    'Macht aus einem Gradwert einen Bogenmaßwert
    Public Shared Function GradToRad(ByVal Grad As Double) As Double
        ' Example: 180 degrees gives pi.
        Dim dblV As Double = Grad / 180 * Math.PI
        Return (dblV)
    End Function

    Public Shared Function RadToGrad(ByVal rad As Double) As Double
        ' VB Mod keeps the dividend's sign, so the result lies in (-360, 360). Example: 3 pi gives
        ' 180, and -pi/2 gives -90.
        Dim dblV As Double = (rad * (180 / Math.PI)) Mod 360
        Return (dblV)
    End Function

    '--- Winkel stellt bei Drehrichtung im Uhrzeigersinn sicher, dass dblPhi stets positiv von 0..2PI
    Public Shared Function WinkelKontrolleRad(ByVal dblPhiRad As Double) As Double
        ' Mod leaves negatives negative, so the next line shifts them. Example: -pi/2 becomes 3
        ' pi/2.
        dblPhiRad = dblPhiRad Mod (2 * Math.PI)
        If dblPhiRad < 0 Then dblPhiRad = 2 * Math.PI + dblPhiRad
        Return (dblPhiRad)
    End Function

    Public Shared Function WinkelKontrolleGrad(ByVal dblPhiGrad As Double) As Double
        ' Example: 725 gives 5, and -30 gives 330.
        dblPhiGrad = dblPhiGrad Mod (360)
        If dblPhiGrad < 0 Then dblPhiGrad = 360 + dblPhiGrad
        Return (dblPhiGrad)
    End Function

    Public Shared Function RotatePoint(ByVal pnt As Point, _
                                       ByVal sndRad As Single) As Point
        ' Standard rotation about the origin (0, 0), not about the point. With screen coordinates,
        ' where y points down, a positive angle turns clockwise on screen.
        Dim sndHelpX As Double = Math.Cos(sndRad) * pnt.X - Math.Sin(sndRad) * pnt.Y
        Dim sndHelpY As Double = Math.Sin(sndRad) * pnt.X + Math.Cos(sndRad) * pnt.Y
        ' CInt rounds to the nearest integer. Example: (10, 0) rotated by pi/2 gives about (6e-16,
        ' 10), which becomes (0, 10).
        Dim pntANew As New Point(CInt(sndHelpX), CInt(sndHelpY)) 'Convert to int
        Return (pntANew)
    End Function
#End Region

#Region "Image"
    Public Shared Sub DrawImagePart(ByVal g As Graphics, _
                                    ByVal img As Image, _
                                    ByVal DestPoint As Point, _
                                    ByVal SourceRect As Rectangle)
        ' The destination has the source rectangle's size, so DrawImage copies pixels without
        ' scaling. GraphicsUnit.Pixel makes SourceRect pixel coordinates.
        Dim rDest As New Rectangle(DestPoint.X, DestPoint.Y, SourceRect.Width, SourceRect.Height)
        g.DrawImage(img, rDest, SourceRect, GraphicsUnit.Pixel)
    End Sub

    Public Shared Function SetTransparency(ByVal source As Bitmap, ByVal intOpacity As Integer) As Bitmap
        ' A Bitmap made from width and height alone is 32bpp ARGB. That gives exactly 4 bytes per
        ' pixel and a stride of width * 4, which the flat buffer below relies on.
        Dim target As New Bitmap(source.Width, source.Height)
        Dim g As Graphics = Graphics.FromImage(target)
        g.DrawImageUnscaled(source, 0, 0)
        g.Dispose()

        Dim bmd As System.Drawing.Imaging.BitmapData = Nothing
        Try
            ' Locks the copy, not the source, so the caller's bitmap is never changed.
            bmd = target.LockBits(New Rectangle(0, 0, target.Width, target.Height), System.Drawing.Imaging.ImageLockMode.ReadWrite, target.PixelFormat)
            Dim p(target.Width * target.Height * 4 - 1) As Byte

            ' Pixels are stored as B, G, R, A in memory, so offset 3 in each group of four is
            ' alpha.
            Runtime.InteropServices.Marshal.Copy(bmd.Scan0, p, 0, p.Length)

            For i As Integer = 0 To p.Length - 1 Step 4
                ' Every pixel gets the same alpha, 255 * opacity / 100, and any transparency in
                ' the source is overwritten. Example: 40 gives 102. Values outside 0..100 overflow
                ' CByte and end in the catch.
                p(i + 3) = CByte(255 - 255 * (100 - intOpacity) / 100)
            Next i

            ' The edited buffer must be copied back before UnlockBits, or the changes are lost.
            Runtime.InteropServices.Marshal.Copy(p, 0, bmd.Scan0, p.Length)
            target.UnlockBits(bmd)

            Return (target)

        Catch ex As Exception
            ' On failure the lock is released and the half-built bitmap disposed before Nothing is
            ' returned. On success the caller owns the returned bitmap.
            If bmd IsNot Nothing Then target.UnlockBits(bmd)
            target.Dispose()
            MsgBox(ex.ToString)
            Return (Nothing)
        End Try

    End Function

    'Transparency with transparent color fix bits -> no gradation available
    Public Shared Function SetTransparency(ByVal source As Bitmap, _
                                           ByVal intOpacity As Integer, _
                                           ByVal colTransparent As Color) As Bitmap

        ' Same copy-and-lock procedure as the two-argument overload, with a colour key added.
        Dim target As New Bitmap(source.Width, source.Height)
        Dim g As Graphics = Graphics.FromImage(target)
        g.DrawImageUnscaled(source, 0, 0)
        g.Dispose()

        Dim bmd As System.Drawing.Imaging.BitmapData = Nothing
        Try
            bmd = target.LockBits(New Rectangle(0, 0, target.Width, target.Height), System.Drawing.Imaging.ImageLockMode.ReadWrite, target.PixelFormat)
            Dim p(target.Width * target.Height * 4 - 1) As Byte

            Runtime.InteropServices.Marshal.Copy(bmd.Scan0, p, 0, p.Length)

            'ist Color in Farbe und(&) Transparency.Color, wenn ja true wenn nein false
            For i As Integer = 0 To p.Length - 1 Step 4
                ' Only an exact match on B, G and R makes a pixel fully transparent. The key's
                ' alpha is ignored, and other pixels get the uniform opacity alpha.
                If colTransparent.B = p(i + 0) And colTransparent.G = p(i + 1) And colTransparent.R = p(i + 2) Then
                    p(i + 3) = 0
                Else
                    p(i + 3) = CByte(255 - 255 * (100 - intOpacity) / 100)
                End If
            Next i

            Runtime.InteropServices.Marshal.Copy(p, 0, bmd.Scan0, p.Length)
            target.UnlockBits(bmd)

            Return (target)

        Catch ex As Exception
            If bmd IsNot Nothing Then target.UnlockBits(bmd)
            target.Dispose()
            MsgBox(ex.ToString)
            Return (Nothing)
        End Try

    End Function

#End Region

#Region "Koordinatensysteme"
    'Breite in NMEA-Format ( ddmm.mmm ) umwandeln
    Public Shared Function DoubleToNMEABreite(ByVal dblBreite As Double) As String
        Try
            ' Later arithmetic runs on Single, so the minutes carry only Single precision.
            Dim sngRef As Single = CSng(dblBreite)                      'in Single Wertebereich bleiben!
            Dim strRef As String
            If sngRef < 0.0! Then
                strRef = "S"
            Else
                strRef = "N"
            End If
            sngRef = Math.Abs(sngRef)
            ' Two-digit degrees plus minutes from the fractional part. Example: 47.5 gives "N" &
            ' "47" & "30.0000", and -12.25 gives "S1215.0000".
            strRef += Format(Fix(sngRef), "00") & Format((sngRef - Fix(sngRef)) * 60, "00.0000")
            ' Character 6 (1-based) is the separator inside "00.0000". Overwriting it forces "."
            ' even when the current culture formats with ",".
            Mid(strRef, 6, 1) = "."                                 'mit . terminieren.
            Return (strRef)
        Catch ex As Exception
            ' Any exception yields an empty string rather than a partial position.
            Return ("")
        End Try
    End Function
    'Laenge in NMEA-Format ( dddmm.mmm ) umwandeln
    Public Shared Function DoubleToNMEALaenge(ByVal dblLaenge As Double) As String
        Try
            ' Same Single-precision rule as the latitude version.
            Dim sngRef As Single = CSng(dblLaenge)                      'in Single Wertebereich bleiben!
            Dim strRef As String
            If sngRef < 0.0! Then
                strRef = "W"
            Else
                strRef = "E"
            End If
            sngRef = Math.Abs(sngRef)
            ' Degrees take three digits here. Example: 8.5 gives "E00830.0000".
            strRef += Format(Fix(sngRef), "000") & Format((sngRef - Fix(sngRef)) * 60, "00.0000")
            ' The separator sits one character later, at position 7, because of the extra degree
            ' digit.
            Mid(strRef, 7, 1) = "."                                 'mit . terminieren
            Return (strRef)
        Catch ex As Exception
            Return ("")
        End Try
    End Function

    ' Konvertierung in Polar-Koordinaten
    Public Shared Sub KartesischInPolar(ByVal dblX As Double, _
                                         ByVal dblY As Double, _
                                         ByRef dblL As Double, _
                                         ByRef dblPhi As Double)
        Try
            ' The origin yields length 0 and angle 0 without calling Atan.
            dblL = Math.Sqrt(dblX * dblX + dblY * dblY)
            If dblL = 0 Then
                dblPhi = 0
                Exit Sub
            End If
            ' Vertical points are handled apart to avoid dividing by zero: pi/2 above the origin,
            ' -pi/2 below.
            If dblX = 0 Then
                If dblY > 0 Then
                    dblPhi = (2 / 4) * Math.PI
                Else
                    dblPhi = -(2 / 4) * Math.PI
                End If
                Exit Sub
            End If
            dblPhi = Math.Atan(dblY / dblX)
            If dblX < 0 Then
                ' The left half-plane gets pi added, so angles lie in (-pi/2, 3pi/2]. Example:
                ' (-1, 1) gives -pi/4 + pi = 3pi/4.
                dblPhi = dblPhi + Math.PI
            End If
        Catch ex As Exception
        End Try
    End Sub
    ' Konvertierung in kartesische Koordinaten (cartesic = Descartes, 1596-1650)
    Public Shared Sub PolarInKartesisch(ByVal dblL As Double, _
                                         ByVal dblPhi As Double, _
                                         ByRef dblX As Double, _
                                         ByRef dblY As Double)
        Try
            ' Inverse of KartesischInPolar. Phi is in radians, counterclockwise from +x, and any
            ' angle range works.
            dblX = dblL * Math.Cos(dblPhi)
            dblY = dblL * Math.Sin(dblPhi)
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function RWK_von_Winkel(ByVal sngWinkel As Double) As Double
        ' Converts a mathematical angle (counterclockwise from east) to a bearing (clockwise from
        ' north). Example: 0 gives 90, and 180 gives -90, which becomes 270.
        Dim sngRef As Double = -sngWinkel + 90                      'rechtsweisend = spiegelverkehrt + 90 Grad
        If sngRef < 0 Then sngRef += 360
        ' Only one correction is applied, so inputs far outside one turn stay out of range, and an
        ' exact 360 is returned as 360.
        If sngRef > 360 Then sngRef -= 360
        Return (sngRef)
    End Function

    Public Shared Function Winkel_von_RWK(ByVal sngRwk As Double) As Double
        ' The same 90-minus formula, because this reflection is its own inverse. Example: bearing
        ' 270 gives -180, which becomes 180.
        Dim sngRef As Double = 90 - sngRwk
        If sngRef < 0 Then sngRef += 360
        If sngRef > 360 Then sngRef -= 360
        Return (sngRef)
    End Function
#End Region

#Region "Windspeed calculation"
    'Converts knoten to Beaufort (windkraftskala)
    Public Shared Function Convert_Kn2Bft(ByVal sngKn As Single) As String
        ' Case Is tests run top to bottom, so each bound only needs to exceed the previous one.
        ' Knot values in a gap between classes return a range such as "1-2". Example: 3 kn gives
        ' "1-2", and 5 kn gives "2". Negative input gives "0".
        Select Case sngKn
            Case Is < 1.0!
                Return CStr(0)
            Case Is < 2.5!
                Return CStr(1)
            Case Is < 4.5!
                Return CStr(1) & "-" & CStr(2)
            Case Is < 6.0!
                Return CStr(2)
            Case Is < 7.5!
                Return CStr(2) & "-" & CStr(3)
            Case Is < 9.5!
                Return CStr(3)
            Case Is < 11.5!
                Return CStr(3) & "-" & CStr(4)
            Case Is < 14.5!
                Return CStr(4)
            Case Is < 16.5!
                Return CStr(4) & "-" & CStr(5)
            Case Is < 20.5!
                Return CStr(5)
            Case Is < 22.5!
                Return CStr(5) & "-" & CStr(6)
            Case Is < 26.5!
                Return CStr(6)
            Case Is < 28.5!
                Return CStr(6) & "-" & CStr(7)
            Case Is < 32.5!
                Return CStr(7)
            Case Is < 34.5!
                Return CStr(7) & "-" & CStr(8)
            Case Is < 39.5!
                Return CStr(8)
            Case Is < 41.5!
                Return CStr(8) & "-" & CStr(9)
            Case Is < 46.5!
                Return CStr(9)
            Case Is < 48.5!
                Return CStr(9) & "-" & CStr(10)
            Case Is < 54.5!
                Return CStr(10)
            Case Is < 56.5!
                Return CStr(10) & "-" & CStr(11)
            Case Is < 62.5!
                Return CStr(11)
            Case Is < 64.5!
                Return CStr(11) & "-" & CStr(12)
            ' Range strings stop after "12-13". Higher classes step in 10-knot bands up to "17",
            ' which is the result for anything at or above 109.5.
            Case Is < 73.5!
                Return CStr(12)
            Case Is < 75.5!
                Return CStr(12) & "-" & CStr(13)
            Case Is < 79.5!
                Return CStr(13)
            Case Is < 89.5!
                Return CStr(14)
            Case Is < 99.5!
                Return CStr(15)
            Case Is < 109.5!
                Return CStr(16)
            Case Else
                Return CStr(17)
        End Select
    End Function

    'Knoten in km/h wandeln
    Public Shared Function Convert_Kn2Kmh(ByVal sngKn As Single) As Single
        ' Example: 10 kn gives 18.52 km/h.
        Dim kmh As Single = 1.852            'in Single-Bereich bleiben, 1 kn = 1.852 km/h
        Return CSng(sngKn * kmh)
    End Function

    'km/h in Knoten wandeln
    Public Shared Function Convert_Kmh2Kn(ByVal sngKmh As Single) As Single
        ' Example: 18.52 km/h gives 10 kn.
        Dim kmh As Single = 1.852            'in Single-Bereich bleiben, 1 kn = 1.852 km/h
        Return CSng(sngKmh / kmh)
    End Function

    'Convert km to sm (Seemeile; 1 sm = kn)
    Public Shared Function Convert_km2sm(ByVal sngKm As Single) As Single
        ' Kilometres become metres, then are divided by TeamConst.cintMeter_Per_sm.
        Dim ret As Double = (sngKm * 1000) / TeamConst.cintMeter_Per_sm       '(km * 1000m/km)/1852m/sm
        Return CSng(ret)
    End Function

    'Convert sm to km
    Public Shared Function Convert_sm2km(ByVal sngSm As Single) As Single
        ' Dividing first and then multiplying gives the same km value as sm * meters per sm /
        ' 1000.
        Dim ret As Double = (sngSm / 1000) * TeamConst.cintMeter_Per_sm
        Return CSng(ret)
    End Function

    'Konvertiert windgeschwindigkeit in m/s in Beaufortwerte (Windkraftskala)
    Public Shared Function Convert_MS2Bft(ByVal sngMs As Single) As Single
        Select Case sngMs
            ' The first bound is inclusive and the later ones strict. Example: 5 m/s gives 3, and
            ' anything from 32.65 up gives 12. The result is the class number as a Single.
            Case Is <= 0.2
                Return CSng(0)
            Case Is < 1.55
                Return CSng(1)
            Case Is < 3.35
                Return CSng(2)
            Case Is < 5.45
                Return CSng(3)
            Case Is < 7.95
                Return CSng(4)
            Case Is < 10.75
                Return CSng(5)
            Case Is < 13.85
                Return CSng(6)
            Case Is < 17.15
                Return CSng(7)
            Case Is < 20.75
                Return CSng(8)
            Case Is < 24.45
                Return CSng(9)
            Case Is < 28.45
                Return CSng(10)
            Case Is < 32.65
                Return CSng(11)
            Case Else
                Return CSng(12)
        End Select
    End Function

    'Geschwindigkeit von m/s in Knoten wandeln
    Public Shared Function Convert_ms2kn(ByVal sngMs As Single) As Single
        ' m/s times 3600 gives metres per hour. Dividing by metres per nautical mile gives knots.
        Dim ret As Double = (sngMs * 3600) / TeamConst.cintMeter_Per_sm       '(s * 1m in Sm / Std.)/1852m/sm
        Return CSng(ret)
    End Function
#End Region

#Region "Zeitzonen"
    ''' <summary>
    ''' Offset of the computer's zone for the given date, so daylight saving for that date is
    ''' included.
    ''' </summary>
    Private Shared Function UTCOffsetCurentZone_Hours(ByVal datReferenz As Date) As Double
        ' Find out the offset between the current time zone and UTC for the given date
        Dim objZone As TimeZone = TimeZone.CurrentTimeZone
        Dim UTCOffset As TimeSpan

        'Sicherstellen, dass es sich bei der Referenz um LocalTime handelt!
        If datReferenz.Kind <> DateTimeKind.Local Then
            ' Any date, including UTC or unspecified ones, is read as local clock time before the
            ' lookup.
            datReferenz = DateTime.SpecifyKind(datReferenz, DateTimeKind.Local)
        End If

        UTCOffset = objZone.GetUtcOffset(datReferenz)
        ' Rounded to whole hours, with halves going to even. Example: a +5:30 zone gives 5.5,
        ' rounded to 6.
        Return Math.Round(UTCOffset.TotalHours)
    End Function

    'In Funktion von einem gewünschten enTimezone für datSetting kann der Timezoneneffekt gegenüber der UTC-Zone
    'ermittelt werden (Ergebnis: Stundenzahl)
    Public Shared Function UTCOffset_Hours(ByVal enTimezone As enumTimezone, ByVal datReferenz As Date) As Integer
        Dim intVerschiebungStunden As Integer

        ' Only WinSetting uses the date. The other choices are fixed offsets all year.
        Select Case enTimezone
            Case enumTimezone.UTC
                intVerschiebungStunden = 0
            Case enumTimezone.MEZ
                intVerschiebungStunden = 1
            Case enumTimezone.MESZ
                intVerschiebungStunden = 2
            Case enumTimezone.WinSetting
                'Das bedeutet, dass die Systemeinstellung des Computers als Referenz übernommen wird!
                intVerschiebungStunden = CInt(UTCOffsetCurentZone_Hours(datReferenz))
            Case Else
                ' Enum values outside the four named ones are treated as UTC.
                intVerschiebungStunden = 0
        End Select
        Return (intVerschiebungStunden)
    End Function

    'Convert UTC-Time to an timezone wich depends on Application
    'Example: If the Timestamp is set to UTC=01:00 and Application uses MEZ(=+1) then
    'the return value of this function corresponds to 02:00
    Public Shared Function UTCToDatesetting(ByVal datUTC As Date, _
                                            ByVal enTimezone As enumTimezone) As Date

        'Get Offset to add to UTC
        Dim intVerschiebungStunden As Integer = UTCOffset_Hours(enTimezone, datUTC)

        ' AddHours keeps the input's Kind, so the result is not marked as local or UTC by this
        ' method.
        Return (datUTC.AddHours(intVerschiebungStunden))
    End Function

    'Convert a timezone from Applicationsetting to UTC
    'Example: If the current Timestamp is set to MEZ(+1):02:00
    'the return value of this function corresponds to UTC=01:00
    Public Shared Function DatesettingToUTC(ByVal datSetting As Date, _
                                            ByVal enTimezone As enumTimezone) As Date

        'Get Offset to add to UTC
        Dim intVerschiebungStunden As Integer = UTCOffset_Hours(enTimezone, datSetting)

        ' Exact inverse of UTCToDatesetting for the fixed zones. For WinSetting the offset is
        ' looked up for datSetting itself.
        Return (datSetting.AddHours(-intVerschiebungStunden))
    End Function
#End Region

#Region "Timestamp"
    Private Shared Function refDatum() As Date
        ' The same fixed date that DBTimestampToDate falls back to.
        Return (New Date(2000, 1, 1))
    End Function

    'Konvertiert eine Datumszeit in einen String, der ohne weitere Umwandlung direkt eingetragen werden kann
    Public Shared Function DateToDBTimestamp(ByVal datDatumZeit As Date) As String
        Try
            ' Six parts joined with no separators into 14 characters: four-digit year, then two
            ' digits each for month, day, 24-hour hour, minute and second.
            Dim strTimestamp As String() = New String(5) {}
            strTimestamp(0) = datDatumZeit.Year.ToString("0000")
            strTimestamp(1) = datDatumZeit.Month.ToString("00")
            strTimestamp(2) = datDatumZeit.Day.ToString("00")
            strTimestamp(3) = datDatumZeit.Hour.ToString("00")
            strTimestamp(4) = datDatumZeit.Minute.ToString("00")
            strTimestamp(5) = datDatumZeit.Second.ToString("00")
            ' The fixed-width, most-significant-first layout makes these strings sort in time
            ' order.
            Return (String.Concat(strTimestamp))
        Catch ex As Exception
            ' The fallback string encodes the same fixed date that DBTimestampToDate falls back
            ' to.
            Return ("20000101000000")
        End Try
    End Function

    Public Shared Function DBTimestampToDate(ByVal strTimestamp As String) As Date
        Try
            ' Reads fixed positions matching DateToDBTimestamp. Characters after position 14 are
            ' ignored, and the Kind is Unspecified.
            Return (New Date(CInt(strTimestamp.Substring(0, 4)), _
                             CInt(strTimestamp.Substring(4, 2)), _
                             CInt(strTimestamp.Substring(6, 2)), _
                             CInt(strTimestamp.Substring(8, 2)), _
                             CInt(strTimestamp.Substring(10, 2)), _
                             CInt(strTimestamp.Substring(12, 2))))
        Catch ex As Exception
            ' A short string, non-numeric digits or an impossible date such as month 13 all fall
            ' back to this fixed date with no error reported.
            Return (New Date(2000, 1, 1))
        End Try
    End Function
#End Region

End Class
