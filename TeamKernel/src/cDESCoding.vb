Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Public Class cDESCoding

#Region " DECLARATIONS "
	Private Const cstrGlobalKey As String = "CHECKER_KEY_PLACEHOLDER"

	''' <summary>
	''' Shared by every method below; the key properties and the constructor configure it, and each
	''' transform is then built from abKey and abIV rather than from its own Key and IV.
	''' </summary>
	Protected oDES As SymmetricAlgorithm
	''' <summary>
	''' Set only when the checker string matches the constant.
	''' </summary>
	Private blnLogin As Boolean = False
	Private abKey As Byte()
	Private abIV As Byte()

#End Region

#Region " CONSTRUCTER "
	Public Sub New(ByVal strChecker As String, ByVal strInitKey As String)

		Try
			'Kodierverfahren festlegen
			oDES = New DESCryptoServiceProvider

			'KeyGröße und Blockgröße festlegen
			Dim nFest As Integer

			'Keysize = 64 festlegen
			nFest = oDES.KeySize

			' Only a matching checker makes the caller's key take effect; otherwise a fixed
			' eight-character key is used. A key that does not encode to exactly 8 ASCII bytes is
			' rejected by the DES Key setter, and that exception is rethrown to the caller.
			If strChecker = cstrGlobalKey Then
				Me.Key_String = strInitKey

				blnLogin = True
			Else
				Me.Key_String = "00000000"
			End If

			'Blocksize = 64 festlegen
			nFest = oDES.BlockSize


			'IV-Erzeugung (hier festgelegt)
			Dim strIV As String = "a1b2c3d4"
			' Eight ASCII characters give the 8-byte IV that the 64-bit DES block requires. Every
			' instance gets the same IV.
			abIV = System.Text.Encoding.ASCII.GetBytes(strIV)

			oDES.IV = abIV

		Catch ex As Exception
			Throw

		End Try

	End Sub
#End Region

#Region " PROPERTIES "
	Public WriteOnly Property Key_String() As String
		Set(ByVal value As String)
			'Key-Erzeugung in 8 Byte-Schritten
			abKey = System.Text.Encoding.ASCII.GetBytes(value)
			oDES.Key = abKey
		End Set
	End Property

	''' <summary>
	''' Takes raw bytes, so non-ASCII key material can be used; the length must still be 8.
	''' </summary>
	Public WriteOnly Property Key_Bytes() As Byte()
		Set(ByVal value As Byte())
			abKey = value
			oDES.Key = abKey
		End Set
	End Property
#End Region

#Region " METHODS "
	''' <summary>
	''' Runs the whole source through the encryptor into memory, then replaces the target. It
	''' returns False if the source is missing or any step throws.
	''' </summary>
	Public Function EncryptFile(ByVal strFilename_Q As String, ByVal strFilename_Z As String) As Boolean
		Dim StreamDES As CryptoStream
		Dim openFile As FileStream = Nothing

		'Datei existiert nicht
		If Not File.Exists(strFilename_Q) Then
			Return False
		End If

		Try
			Dim encryptDES As ICryptoTransform = oDES.CreateEncryptor(abKey, abIV)
			Dim nRead, nTotal As Integer
			Dim abBuffer As Byte()

			Dim MemWork As New MemoryStream
			StreamDES = New CryptoStream(MemWork, encryptDES, CryptoStreamMode.Write)

			openFile = New FileStream(strFilename_Q, FileMode.Open, FileAccess.Read)
			Dim textFileReader As New BinaryReader(openFile)

			' A length above Integer.MaxValue raises an overflow, which is caught and gives False.
			nTotal = CType(textFileReader.BaseStream.Length, Integer)
			nRead = 0
			' Reads in 1024-byte chunks. A 2500-byte file is read as 1024, 1024 and 452.
			While nRead < nTotal
				If nTotal - nRead >= 1024 Then
					abBuffer = textFileReader.ReadBytes(1024)
				Else
					abBuffer = textFileReader.ReadBytes(nTotal - nRead)
				End If
				StreamDES.Write(abBuffer, 0, abBuffer.Length)
				nRead = nRead + abBuffer.Length
			End While

			' Adds the final padded block. With the default PKCS7 padding, 2500 bytes become 2504,
			' and an input that is already a multiple of 8 gains a full extra block.
			StreamDES.FlushFinalBlock()

			nTotal = CType(MemWork.Length, Integer)

			textFileReader.Close()
			openFile.Dispose()   'close 

			' Deleted first because FileMode.CreateNew throws if the file already exists.
			If (File.Exists(strFilename_Z)) Then
				File.Delete(strFilename_Z) 'Löschen
			End If

			openFile = New FileStream(strFilename_Z, FileMode.CreateNew, FileAccess.Write)
			Dim textFileWriter As New BinaryWriter(openFile)

			' GetBuffer can be longer than the data, so only nTotal bytes are written.
			textFileWriter.Write(MemWork.GetBuffer, 0, nTotal)
			textFileWriter.Flush()
			textFileWriter.Close()
			openFile.Dispose()   'close


			StreamDES.Close()
			StreamDES.Dispose() 'free

			Return True

		Catch ex As Exception
			If openFile IsNot Nothing Then openFile.Dispose()
			Return False

		End Try

	End Function

	''' <summary>
	''' Mirrors EncryptFile with a decryptor. Wrong key or corrupt input usually fails at
	''' FlushFinalBlock and gives False.
	''' </summary>
	Public Function DecryptFile(ByVal strFilename_Q As String, ByVal strFilename_Z As String) As Boolean
		Dim StreamDES As CryptoStream
		Dim openFile As FileStream = Nothing


		'Datei existiert nicht
		If Not File.Exists(strFilename_Q) Then
			Return False
		End If
		Try

			Dim encryptDES As ICryptoTransform = oDES.CreateDecryptor(abKey, abIV)
			Dim nRead, nTotal As Integer
			Dim abBuffer As Byte()

			Dim MemWork As New MemoryStream
			StreamDES = New CryptoStream(MemWork, encryptDES, CryptoStreamMode.Write)

			openFile = New FileStream(strFilename_Q, FileMode.Open, FileAccess.Read)
			Dim textFileReader As New BinaryReader(openFile)

			nTotal = CType(textFileReader.BaseStream.Length, Integer)
			nRead = 0

			While nRead < nTotal
				If nTotal - nRead >= 1024 Then
					abBuffer = textFileReader.ReadBytes(1024)
				Else
					abBuffer = textFileReader.ReadBytes(nTotal - nRead)
				End If

				StreamDES.Write(abBuffer, 0, abBuffer.Length)
				nRead = nRead + abBuffer.Length
			End While

			StreamDES.FlushFinalBlock()

			' Read after padding has been stripped, so this is the plaintext size.
			nTotal = CType(MemWork.Length, Integer)

			textFileReader.Close()
			openFile.Dispose()   'close 

			If (File.Exists(strFilename_Z)) Then
				File.Delete(strFilename_Z) 'Löschen
			End If

			openFile = New FileStream(strFilename_Z, FileMode.CreateNew, FileAccess.Write)
			Dim textFileWriter As New BinaryWriter(openFile)

			textFileWriter.Write(MemWork.GetBuffer, 0, nTotal)
			textFileWriter.Flush()
			textFileWriter.Close()
			openFile.Dispose()   'close

			StreamDES.Close()
			StreamDES.Dispose() 'free

			Return True


		Catch ex As Exception
			If openFile IsNot Nothing Then openFile.Dispose()
			Return False

		End Try
	End Function

	''' <summary>
	''' Returns Nothing on any failure, including a Nothing input.
	''' </summary>
	Public Function Encrypt(ByVal abIn As Byte()) As Byte()
		Dim StreamDES As CryptoStream

		Try
			Dim encryptDES As ICryptoTransform = oDES.CreateEncryptor(abKey, abIV)
			Dim nSize As Integer
			Dim abResult As Byte()

			Dim MemWork As New MemoryStream
			StreamDES = New CryptoStream(MemWork, encryptDES, CryptoStreamMode.Write)

			StreamDES.Write(abIn, 0, abIn.Length)
			StreamDES.FlushFinalBlock()

			nSize = CType(MemWork.Length, Integer)
			' ToArray copies only the written bytes, so an 8-byte input yields 16.
			abResult = MemWork.ToArray()

			StreamDES.Close()
			StreamDES.Dispose() 'free

			Return abResult

		Catch ex As Exception

			Return Nothing

		End Try

	End Function

	''' <summary>
	''' Returns Nothing on failure, after showing the exception text in a message box.
	''' </summary>
	Public Function Decrypt(ByVal abIn As Byte()) As Byte()
		Dim StreamDES As CryptoStream

		Try
			Dim encryptDES As ICryptoTransform = oDES.CreateDecryptor(abKey, abIV)
			Dim nSize As Integer
			Dim abResult As Byte()

			Dim MemWork As New MemoryStream
			StreamDES = New CryptoStream(MemWork, encryptDES, CryptoStreamMode.Write)

			StreamDES.Write(abIn, 0, abIn.Length)
			'Das Memorystream-Objekt um die Größe des VectorFeldes erweitern
			MemWork.SetLength(abIn.Length)
			StreamDES.FlushFinalBlock()

			' Position, not Length, gives the plaintext size, because SetLength raised Length to
			' the ciphertext size. For a 16-byte input holding 8 plaintext bytes, the decryptor
			' writes 8 bytes, and the flush strips a full padding block. Position stays 8 while
			' Length is 16.
			nSize = CType(MemWork.Position, Integer)
			' Gives nSize elements; an empty result gives an empty array.
			ReDim abResult(nSize - 1)
			Array.Copy(MemWork.GetBuffer(), abResult, nSize)

			StreamDES.Close()
			StreamDES.Dispose() 'free

			Return abResult

		Catch ex As Exception
			MsgBox(ex.ToString)
			Return Nothing

		End Try
	End Function
#End Region
End Class
