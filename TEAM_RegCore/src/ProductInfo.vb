''' <summary>
''' Derives a 32-bit product code from the first four characters of a short product description. The
''' constructor fills TEAMSymbols first, because CodeChar reads it, then the product symbols, and
''' then computes the code once and stores it for getProductCode. Each character is XORed with the
''' matching character of "TEAM", and the four results are packed high byte first. So "TEAM" itself
''' gives 0, and "TEAX" gives 77 Xor 88 = 21. If packing throws, LicenceManager.iERROR is set to
''' 1101 and the code is 0.
''' </summary>
Public Class ProductInfo
    Private Const FlagP As Byte = 80  '* (P) Bearbeitungsbyte
    Private Const FlagT As Byte = 84   '* (T) Bearbeitungsbyte

    Private shortDescription As String
    ''' <summary>
    ''' VB array bounds make five elements; only indexes 0 to 3 are used.
    ''' </summary>
    Private productSymbols() As Byte = New Byte(4) {}
    Private productCode As Int32

    Private TEAMSymbols() As Byte = New Byte(4) {}


    Public Sub New(ByVal shortDescription As String)
        TEAMSymbols = stringToByteArray("TEAM", 4)
        Me.shortDescription = shortDescription
        productSymbols = stringToByteArray(shortDescription, 4)
        productCode = generateProductCode()
    End Sub

    Private Function stringToByteArray(ByVal data As String, Optional ByVal count As Integer = 4) As Byte()
        ' Holds count+1 bytes, with the last left as zero.
        Dim Erg() As Byte = New Byte(count) {}
        Dim index As Integer
        For index = 0 To count - 1 Step 1
            ' A character above 255 makes CByte throw, and a string shorter than count throws too.
            Erg(index) = CByte(AscW(data.Chars(index)))
        Next
        Return Erg
    End Function

    '*******************************************
    '
    '* Three Way Cryptographic Code Generator
    '*
    '*******************************************
    Private Function generateProductCode() As Int32

        Dim iFirstLeftChar As Integer
        Dim iFirstRightChar As Integer

        ' Characters 0 and 1 form the high 16 bits of the code, and characters 2 and 3 form the
        ' low 16 bits.
        iFirstLeftChar = CodeChar(0, CByte(productSymbols(0)), FlagT) * 256 + CodeChar(1, CByte(productSymbols(1)), FlagT)
        iFirstRightChar = CodeChar(2, CByte(productSymbols(2)), FlagT) * 256 + CodeChar(3, CByte(productSymbols(3)), FlagT)
        Try
            Return ((iFirstLeftChar And &HFFFF) << 16) + (iFirstRightChar And &HFFFF)
        Catch e As Exception
            LicenceManager.iERROR = 1101 '  Production Code Error
            Return 0
        End Try
    End Function


    '*******************************************
    '
    '* CodeChar : Verschlüsselungs-Funktion
    '* Three Way Verschlüsselung
    '*
    '*******************************************
    Private Function CodeChar(ByVal Index As Integer, ByVal Zeichen As Byte, ByVal Flag As Byte) As Byte
        '* Codecharacter using a Flagbyte as the OP-Commander
        Select Case Chr(Flag).ToString()
            Case "T" '* "TEAM" mit eigenem Zeichen verknüpfen (XOR), Dublett. Roh -> Code
                Return (Zeichen Xor TEAMSymbols(Index))
            Case "P" '* Productdescription mit eigenem Zeichen verknüpfen (XOR), Code-> Roh
                Return (Zeichen Xor productSymbols(Index))
        End Select
        ' Any flag other than "T" or "P" returns the byte unchanged.
        Return (Zeichen)
    End Function

    'SET AND GET 
    Public Function getProductCode() As Int32
        Return productCode
    End Function

    Public Function getShortDescription() As String
        Return shortDescription
    End Function

End Class
