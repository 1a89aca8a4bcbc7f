''' <summary>
''' Encrypts and decrypts single 64-bit values as one 8-byte block, using the inherited cDESCoding
''' Encrypt and Decrypt. Each value is split into bytes in little-endian order, passed through the
''' cipher and put back together. A Nothing result or an exception yields 0. The constructor sets a
''' fixed key, which Key_UInt64 can replace.
''' </summary>
Public Class cDESCoding_8Byte
	Inherits cDESCoding

	Public Sub New(ByVal strChecker As String)

		MyBase.New(strChecker, "00000000")

		Try

			'Die 8 Keybytes festlegen

			Dim strPlainText As String

			Dim abKey(7) As Byte
			abKey(0) = 1
			abKey(1) = 2
			abKey(2) = 3
			abKey(3) = 4
			abKey(4) = 5
			abKey(5) = 6
			abKey(6) = 7
			abKey(7) = 8

			strPlainText = System.Text.Encoding.ASCII.GetString(abKey)
			Me.Key_String = strPlainText

			' A value is exactly one block. No padding block, which the ULong could not hold.
			oDES.Padding = System.Security.Cryptography.PaddingMode.None

		Catch ex As Exception

		End Try

	End Sub

	Public WriteOnly Property Key_UInt64() As ULong
		Set(ByVal value As ULong)
			' The key uses the same little-endian byte order as the values, so key 1 gives bytes
			' 1, 0, 0, 0, 0, 0, 0, 0.
			Dim abKey() As Byte = UInt64_To_Byte(value)
			Me.Key_Bytes = abKey
		End Set
	End Property


	Public Function EncryptUInt64(ByVal uiAchtByte As ULong) As ULong
		Try
			Dim abZwischen() As Byte = UInt64_To_Byte(uiAchtByte)

			If abZwischen Is Nothing Then Return 0
			abZwischen = CType(Encrypt(abZwischen), Byte())

			If abZwischen Is Nothing Then Return 0
			ReDim Preserve abZwischen(7)
			Return Byte_To_UInt64(abZwischen)

		Catch

			Return 0

		End Try

	End Function

	Public Function DecryptUInt64(ByVal uiAchtByte As ULong) As ULong

		Try
			Dim abZwischen() As Byte = UInt64_To_Byte(uiAchtByte)

			If abZwischen Is Nothing Then Return 0
			ReDim Preserve abZwischen(63)
			Dim abErgebnis() As Byte = CType(Decrypt(abZwischen), Byte())

			If abErgebnis Is Nothing Then Return 0
			ReDim Preserve abZwischen(7)
			Return Byte_To_UInt64(abErgebnis)

		Catch

			Return 0

		End Try

	End Function

	Public Function UInt64_To_Byte(ByVal uiAchtByte As ULong) As Byte()
		Dim abArray(7) As Byte

		Try
			Dim nAktArrayIndex As Integer

			For nAktArrayIndex = 0 To 7
				' Byte 0 holds the lowest 8 bits; e.g. 258 (0x0102) gives 2, 1, 0, 0, 0, 0, 0, 0.
				abArray(nAktArrayIndex) = CType(uiAchtByte And System.Convert.ToUInt64(255), Byte)
				uiAchtByte = uiAchtByte >> 8
			Next

			Return abArray

		Catch

			Return Nothing

		End Try
	End Function

	Public Function Byte_To_UInt64(ByVal abIn As Byte()) As ULong

		Try
			Dim nAktArrayIndex As Integer
			Dim uiAchtByte As ULong
			Dim uiByteAkt As ULong

			uiAchtByte = 0

			For nAktArrayIndex = 0 To 7
				uiByteAkt = System.Convert.ToUInt64(abIn(nAktArrayIndex)) << (nAktArrayIndex * 8)
				' Each byte fills its own 8 bits, so Xor acts as Or here. An input shorter than 8
				' bytes throws, and the result is 0.
				uiAchtByte = uiAchtByte Xor uiByteAkt
			Next

			Return uiAchtByte

		Catch

			Return 0

		End Try

	End Function

End Class
