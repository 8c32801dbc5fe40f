Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Uses the same DES, prefix and hex scheme as Cryptage, but reads the keys from fields and encodes
''' the text as UTF-8, so characters outside ASCII survive. Its Shared key and IV arrays are
''' separate from those of Cryptage. The constructor derives from Main_Key, but EncryptData and
''' DecryptData both re-derive from USER_Key first, so USER_Key is the key in effect for them.
''' </summary>
Public Class clsCryptage_String

    Dim Main_Key As String = "MAIN_KEY_PLACEHOLDER"
    Dim USER_Key As String = "USER_KEY_PLACEHOLDER"

    Public Shared mbytKey(7) As Byte
    Public Shared mbytIV(7) As Byte


    Public Sub New()
        InitKey(Main_Key)
    End Sub

    ''' <summary>
    ''' Uses the same SHA-1 split as Cryptage.InitKey but writes into this class's own Shared
    ''' arrays. The key text is still read as ASCII.
    ''' </summary>
    Public Function InitKey(ByVal strKey As String) As Boolean

        Try
            Dim bytKeyData(strKey.Length - 1) As Byte
            Dim objHelper As New ASCIIEncoding

            objHelper.GetBytes(strKey, 0, strKey.Length, _
                bytKeyData, 0)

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

    Public Function EncryptData( _
        ByVal strData As String) As String

        ' These checks come before On Error Resume Next, so their exceptions reach the caller.
        If strData.Length > 92160 Then Throw New Exception("Erreur de protection")
        If Not InitKey(USER_Key) Then Throw New Exception("Erreur de protection")

        On Error Resume Next

        ' The prefix counts characters, not bytes. For example, "é" becomes "00001é", which is 7
        ' UTF-8 bytes. DecryptData decodes back to characters before reading the prefix, so the
        ' count still matches.
        strData = String.Format("{0,5:00000}", strData.Length) & strData

        Dim strReturn As String

        ' The buffer is sized by the UTF-8 byte count, because characters outside ASCII take more
        ' than one byte each.
        Dim bytData(Encoding.UTF8.GetByteCount(strData) - 1) As Byte

        Dim objHelper As New UTF8Encoding

        objHelper.GetBytes(strData, 0, strData.Length, _
            bytData, 0)

        Dim desEncryptor As New DESCryptoServiceProvider

        Dim desEncrypt As ICryptoTransform

        desEncrypt = desEncryptor.CreateEncryptor( _
            mbytKey, mbytIV)

        Dim msMemory As New MemoryStream(bytData)

        Dim csEncrypt As New CryptoStream(msMemory, _
            desEncrypt, CryptoStreamMode.Read)

        Dim msBuffer As New MemoryStream

        Dim intLength As Integer
        Dim bytBuffer(1023) As Byte

        Do
            intLength = csEncrypt.Read(bytBuffer, _
                0, 1024)
            If intLength <> 0 Then
                msBuffer.Write(bytBuffer, _
                    0, intLength)
            End If
        Loop While intLength > 0

        If msBuffer.Length = 0 Then
            strReturn = ""
        Else
            strReturn = Convert.ToBase64String( _
                msBuffer.GetBuffer, 0, CInt(msBuffer.Length))
        End If

        Dim i As Integer
        Dim strTmp As String = ""

        For i = 0 To strReturn.Length - 1
            ' The two-digit hex rule from Cryptage applies here too, since the input is Base64
            ' text.
            strTmp &= Hex(Asc(strReturn.Substring(i, 1)))
        Next

        Return strTmp

    End Function

    ''' <summary>
    ''' Reverses EncryptData with the pair derived from USER_Key. An empty input returns "" at once.
    ''' </summary>
    Public Function DecryptData( _
        ByVal strData2 As String) As String

        On Error Resume Next

        If strData2 = "" Then Return ""

        Dim strReturn As String = ""

        Dim strData As String = ""

        Dim W As Integer

        For W = 0 To strData2.Length - 1 Step 2
            strData &= Chr("&H" & strData2.Substring(W, 2))
        Next

        If Not InitKey(USER_Key) Then
            Throw New Exception("Erreur de protection")
        End If

        Dim i As Integer = 0

        Dim desDecrypt As New DESCryptoServiceProvider
        Dim desDecryptor As ICryptoTransform = _
                desDecrypt.CreateDecryptor(mbytKey, _
                mbytIV)

        Dim msPlain As New MemoryStream
        Dim csDecrypt As New CryptoStream(msPlain, _
            desDecryptor, CryptoStreamMode.Write)

        Dim bytData(strData.Length - 1) As Byte
        bytData = Convert.FromBase64CharArray( _
            strData.ToCharArray(), 0, strData.Length)

        Dim bytBuffer As Long = 0
        Dim bytTrans As Long = 0
        Dim lngMax As Long = strData.Length

        Do Until lngMax < bytBuffer

            csDecrypt.Write(bytData, 0, bytData.Length)
            bytTrans = bytData.Length / desDecrypt.BlockSize * _
                desDecrypt.BlockSize
            bytBuffer = bytTrans + bytBuffer

        Loop


        Dim objHelper2 As New UTF8Encoding

        strReturn = objHelper2.GetString( _
            msPlain.GetBuffer, 0, CInt(msPlain.Length))

        ' Reads the five-digit character count and returns exactly that many characters after it.
        Dim strLength As String = strReturn.Substring(0, 5)
        Dim intLength As Integer = CInt(strLength)
        strReturn = strReturn.Substring(5, intLength)
        i = CInt(msPlain.Length)

        Return strReturn

    End Function

End Class
