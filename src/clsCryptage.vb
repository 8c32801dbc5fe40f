Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Encrypts strings with DES and writes the result as hexadecimal text, with the key and IV derived
''' from a passphrase through SHA-1. The key and IV are held in Shared arrays, so every instance
''' uses the same pair, and each InitKey call replaces it for all of them. EncryptData and
''' DecryptData re-derive the pair from their strKey argument on every call.
''' </summary>
Public Class Cryptage

	''' <summary>
	''' Eight bytes each, which is the key and IV size DES uses. Both arrays are filled only by
	''' InitKey.
	''' </summary>
	Public Shared mbytKey(7) As Byte
	Public Shared mbytIV(7) As Byte

	Public Sub New(ByVal strKey As String)
		InitKey(strKey)
	End Sub

	''' <summary>
	''' Hashes the ASCII bytes of strKey with SHA-1, which gives 20 bytes, and uses the first 16:
	''' bytes 0 to 7 become the key and bytes 8 to 15 the IV. Characters outside ASCII become '?'
	''' before hashing. Any exception, such as a Nothing strKey, yields False instead of being
	''' thrown.
	''' </summary>
	Public Function InitKey(ByVal strKey As String) As Boolean
		Try
			Dim bytKeyData(strKey.Length - 1) As Byte
			Dim objHelper As New ASCIIEncoding
			objHelper.GetBytes(strKey, 0, strKey.Length, bytKeyData, 0)

			Dim shaKey As New SHA1CryptoServiceProvider

			Dim arrayHash() As Byte = shaKey.ComputeHash(bytKeyData)

			Dim intLoop As Integer

			For intLoop = 0 To 7
				mbytKey(intLoop) = arrayHash(intLoop)
			Next

			For intLoop = 8 To 15
				mbytIV(intLoop - 8) = arrayHash(intLoop)
			Next

			Return True

		Catch ex As Exception
			Return False
		End Try

	End Function

	''' <summary>
	''' Prefixes the text with its length as five digits, encrypts the ASCII bytes with DES, encodes
	''' the result in Base64, then writes each Base64 character as its two-digit hex code. For
	''' example, "ab" becomes "00002ab" (7 bytes), padding fills one 8-byte block, Base64 gives 12
	''' characters, and the hex step doubles that to 24. Every length up to the 92160 cap fits in
	''' the five-digit prefix.
	''' </summary>
	Public Function EncryptData(ByVal strData As String, ByVal strKey As String) As String
		On Error Resume Next
		If strData.Length > 92160 Then Throw New Exception("Erreur de protection")
		If Not InitKey(strKey) Then Throw New Exception("Erreur de protection")

		strData = String.Format("{0,5:00000}" & strData, strData.Length)

		Dim strReturn As String

		Dim bytData(strData.Length - 1) As Byte

		Dim objHelper As New ASCIIEncoding
		objHelper.GetBytes(strData, 0, strData.Length, bytData, 0)

		Dim desEncryptor As New DESCryptoServiceProvider
		Dim desEncrypt As ICryptoTransform
		desEncrypt = desEncryptor.CreateEncryptor(mbytKey, mbytIV)

		Dim msMemory As New MemoryStream(bytData)
		' In Read mode the CryptoStream pulls plaintext from msMemory and returns ciphertext,
		' including the final padded block, until Read returns 0.
		Dim csEncrypt As New CryptoStream(msMemory, desEncrypt, CryptoStreamMode.Read)

		Dim msBuffer As New MemoryStream
		Dim intLength As Integer
		Dim bytBuffer(1023) As Byte

		Do
			intLength = csEncrypt.Read(bytBuffer, 0, 1024)
			If intLength <> 0 Then
				msBuffer.Write(bytBuffer, 0, intLength)
			End If
		Loop While intLength > 0

		If msBuffer.Length = 0 Then
			strReturn = ""
		Else
			' GetBuffer can be longer than the data written, so msBuffer.Length limits what is
			' encoded.
			strReturn = Convert.ToBase64String(msBuffer.GetBuffer, 0, CInt(msBuffer.Length))
		End If

		Dim i As Integer
		Dim strTmp As String = ""

		For i = 0 To strReturn.Length - 1
			' Base64 characters have codes from 0x2B to 0x7A, so Hex always yields exactly two
			' digits. DecryptData relies on this when it reads the text back in pairs.
			strTmp &= Hex(Asc(strReturn.Substring(i, 1)))
		Next

		Return strTmp

	End Function

	''' <summary>
	''' Reverses EncryptData. Hex pairs become Base64 characters, Base64 becomes bytes, and DES
	''' decrypts them with the pair re-derived from strKey. An empty input returns "" before any key
	''' work.
	''' </summary>
	Public Function DecryptData(ByVal strData2 As String, ByVal strKey As String) As String

		On Error Resume Next

		If strData2 = "" Then Return ""
		Dim strReturn As String
		Dim strData As String = ""
		Dim W As Integer

		For W = 0 To strData2.Length - 1 Step 2
			strData &= Chr("&H" & strData2.Substring(W, 2))
		Next

		If Not InitKey(strKey) Then
			Throw New Exception("Erreur de protection")
		End If

		Dim i As Integer = 0

		Dim desDecrypt As New DESCryptoServiceProvider
		Dim desDecryptor As ICryptoTransform = desDecrypt.CreateDecryptor(mbytKey, mbytIV)

		Dim msPlain As New MemoryStream

		Dim csDecrypt As New CryptoStream(msPlain, desDecryptor, CryptoStreamMode.Write)

		Dim bytData(strData.Length - 1) As Byte
		bytData = Convert.FromBase64CharArray(strData.ToCharArray(), 0, strData.Length)

		Dim bytBuffer As Long = 0
		Dim bytTrans As Long = 0
		Dim lngMax As Long = strData.Length

		Do Until lngMax < bytBuffer

			csDecrypt.Write(bytData, 0, bytData.Length)
			bytTrans = bytData.Length / desDecrypt.BlockSize * desDecrypt.BlockSize
			bytBuffer = bytTrans + bytBuffer

		Loop


		Dim objHelper2 As New ASCIIEncoding

		strReturn = objHelper2.GetString(msPlain.GetBuffer, 0, CInt(msPlain.Length))

		' The first five characters are the length written by EncryptData. Substring(5, n) returns
		' exactly the original text, so "00002ab" gives "ab".
		Dim strLength As String = strReturn.Substring(0, 5)
		Dim intLength As Integer = CInt(strLength)
		strReturn = strReturn.Substring(5, intLength)
		i = CInt(msPlain.Length)

		Return strReturn

	End Function

End Class

''' <summary>
''' Encrypts with Rijndael in CBC mode using a 256-bit key. PasswordDeriveBytes derives the key from
''' the passphrase and salt with MD5 over 5 iterations. The output uses the same Base64-then-hex
''' text form as Cryptage. Encrypt and Decrypt each declare their own copies of these constants, so
''' the copies must stay identical or decryption fails. Encrypt is Shared, while Decrypt needs an
''' instance.
''' </summary>
Public Class Cryptage02
    Public Shared Function Encrypt(plainText As String) As String
        On Error Resume Next
        Dim passPhrase As String = "PASSPHRASE_PLACEHOLDER"
        Dim saltValue As String = "SALT_PLACEHOLDER"
        Dim hashAlgorithm As String = "MD5"
        Dim passwordIterations As Integer = 5
        ' Must stay 16 ASCII characters, because the IV length has to equal Rijndael's default
        ' 128-bit block size.
        Dim initVector As String = "IV_PLACEHOLDER16"
        Dim keySize As Integer = 256

        Dim initVectorBytes As Byte() = Encoding.ASCII.GetBytes(initVector)
        Dim saltValueBytes As Byte() = Encoding.ASCII.GetBytes(saltValue)
        Dim plainTextBytes As Byte() = Encoding.UTF8.GetBytes(plainText)
        Dim password As PasswordDeriveBytes = New PasswordDeriveBytes(passPhrase, saltValueBytes, _
                                                        hashAlgorithm, passwordIterations)
        ' 256 / 8 gives 32 key bytes.
        Dim keyBytes As Byte() = password.GetBytes(CInt(keySize / 8))
        Dim symmetricKey As RijndaelManaged = New RijndaelManaged
        symmetricKey.Mode = CipherMode.CBC
        Dim encryptor As ICryptoTransform = _
           symmetricKey.CreateEncryptor(keyBytes, _
                                         initVectorBytes)
        Dim memoryStream As MemoryStream = New MemoryStream
        Dim cryptoStream As CryptoStream = New CryptoStream(memoryStream, _
                                                            encryptor, _
                                                            CryptoStreamMode.Write)
        cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
        ' Writes the final padded block into memoryStream before ToArray reads it. Without this
        ' step the ciphertext would be incomplete.
        cryptoStream.FlushFinalBlock()
        Dim cipherTextBytes As Byte() = memoryStream.ToArray()
        memoryStream.Close()
        cryptoStream.Close()
        Dim cipherText As String = Convert.ToBase64String(cipherTextBytes)

        Dim i As Integer
        Dim strTmp As String = ""

        For i = 0 To cipherText.Length - 1
            strTmp &= Hex(Asc(cipherText.Substring(i, 1)))
        Next

        Return strTmp
    End Function

    ''' <summary>
    ''' Turns the hex pairs back into Base64 text, decodes it, and decrypts with a key and IV
    ''' derived exactly as in Encrypt.
    ''' </summary>
    Public Function Decrypt(ByVal Texte As String) As String
        On Error Resume Next
        Dim Texte2 As String = ""
        Dim i As Integer
        For i = 0 To Texte.Length - 1 Step 2
            Texte2 &= Chr("&H" & Texte.Substring(i, 2))
        Next


        Dim passPhrase As String = "PASSPHRASE_PLACEHOLDER"
        Dim saltValue As String = "SALT_PLACEHOLDER"
        Dim hashAlgorithm As String = "MD5"
        Dim passwordIterations As Integer = 5
        Dim initVector As String = "IV_PLACEHOLDER16"
        Dim keySize As Integer = 256
        Dim initVectorBytes As Byte() = Encoding.ASCII.GetBytes(initVector)
        Dim saltValueBytes As Byte() = Encoding.ASCII.GetBytes(saltValue)
        Dim cipherTextBytes As Byte() = Convert.FromBase64String(Texte2)

        Dim password As PasswordDeriveBytes = New PasswordDeriveBytes(passPhrase, saltValueBytes, _
                                                        hashAlgorithm, passwordIterations)
        Dim keyBytes As Byte() = password.GetBytes(CInt(keySize / 8))
        Dim symmetricKey As RijndaelManaged = New RijndaelManaged
        symmetricKey.Mode = CipherMode.CBC
        Dim decryptor As ICryptoTransform = _
            symmetricKey.CreateDecryptor(keyBytes, _
                                         initVectorBytes)
        Dim memoryStream As MemoryStream = _
                New MemoryStream(cipherTextBytes)
        Dim cryptoStream As CryptoStream = _
                New CryptoStream(memoryStream, _
                                 decryptor, _
                                 CryptoStreamMode.Read)

        ' Decrypted output is never longer than the ciphertext, so this buffer is large enough.
        ' decryptedByteCount limits the UTF-8 decoding to the bytes actually filled.
        Dim plainTextBytes As Byte() = _
                New Byte(cipherTextBytes.Length) {}
        Dim decryptedByteCount As Integer = _
                cryptoStream.Read(plainTextBytes, _
                                  0, _
                                  plainTextBytes.Length)

        memoryStream.Close()
        cryptoStream.Close()
        Dim plainText As String = _
                Encoding.UTF8.GetString(plainTextBytes, _
                                        0, _
                                        decryptedByteCount)
        Return plainText
    End Function
End Class
