Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Namespace fundraising
''' <summary>
''' Encrypts and decrypts strings with Rijndael in CBC mode, producing and accepting base64 text.
''' Encrypt and Decrypt derive the key from a pass phrase, salt, hash name and iteration count
''' through PasswordDeriveBytes, and take the IV as an ASCII string. EasyEncrypt and EasyDecrypt fix
''' every parameter except a string placed inside the pass phrase. Decryption succeeds only with the
''' same pass phrase, salt, hash, iteration count, IV and key size that were used to encrypt.
''' </summary>
Public Module modCrypts

 ''' <summary>
 ''' Puts str between fixed text to form the pass phrase, then uses a fixed salt and IV, MD5 with
 ''' one iteration, and a 256-bit key; EasyDecrypt needs the same str to reverse the result.
 ''' </summary>
 Public Function EasyEncrypt(ByVal sPlainText As String, ByVal str As String) As String
        Return Encrypt(sPlainText, "KEY_PREFIX" & str & "KEY_SUFFIX", "SALT_PLACEHOLDER", "MD5", 1, "IV_PLACEHOLDER16", 256)
    End Function

    Public Function EasyDecrypt(ByVal sCipherText As String, ByVal str As String) As String
        Return Decrypt(sCipherText, "KEY_PREFIX" & str & "KEY_SUFFIX", "SALT_PLACEHOLDER", "MD5", 1, "IV_PLACEHOLDER16", 256)
    End Function

    ''' <summary>
    ''' The plain text is taken as UTF-8, and the salt and IV as ASCII. Padding brings the cipher to
    ''' whole 16-byte blocks, so 5 plain bytes give 16 cipher bytes and a 24-character base64
    ''' string.
    ''' </summary>
    Public Function Encrypt(ByVal sPlainText As String, _
                            ByVal sPasswordPhrase As String, _
                            ByVal sSaltValue As String, _
                            ByVal sHashAlgorithm As String, _
                            ByVal iPasswordIterations As Integer, _
                            ByVal sInitialVector As String, _
                            ByVal iKeySize As Integer) As String

        Dim arr_bCipherText() As Byte
        Dim bInitVector() As Byte
        Dim bSaltValue() As Byte
        Dim arrPlainText() As Byte
        Dim objPassword As PasswordDeriveBytes
        Dim arr_bKey() As Byte
        Dim objRijndael As RijndaelManaged
        Dim objICryptoTrans As ICryptoTransform
        Dim objCryptoStream As cryptoStream
        Dim objMemoryStream As MemoryStream

        bInitVector = Encoding.ASCII.GetBytes(sInitialVector)
        bSaltValue = Encoding.ASCII.GetBytes(sSaltValue)
        arrPlainText = Encoding.UTF8.GetBytes(sPlainText)

        'In order to generate a key, we have to use a PasswordDeriveBytes object.
        objPassword = New PasswordDeriveBytes(sPasswordPhrase, bSaltValue, sHashAlgorithm, iPasswordIterations)
        ' The division yields a Double that is converted to Integer, so 256 gives 32 key bytes;
        ' Rijndael accepts 16-, 24- or 32-byte keys.
        arr_bKey = objPassword.GetBytes(iKeySize / 8) '\ iKeySize = 256

        'Setup the Rijndael Managed cryptography provider.
        objRijndael = New RijndaelManaged
        objRijndael.Mode = CipherMode.CBC

        'Create a Rijndael symmetric encryptor based on the specified key and initialization vector.
        objICryptoTrans = objRijndael.CreateEncryptor(arr_bKey, bInitVector)

        'Place into a memory stream.
        objMemoryStream = New IO.MemoryStream

        objCryptoStream = New cryptoStream(objMemoryStream, objICryptoTrans, CryptoStreamMode.Write)

        objCryptoStream.Write(arrPlainText, 0, arrPlainText.Length)
        ' FlushFinalBlock pads and writes the last block, without which the memory stream would
        ' lack it.
        objCryptoStream.FlushFinalBlock()

        'Finally, convert the cipher bytestream.
        arr_bCipherText = objMemoryStream.ToArray()
        objMemoryStream.Close()
        objCryptoStream.Close()

        Encrypt = Convert.ToBase64String(arr_bCipherText)

    End Function

    ''' <summary>
    ''' Reverses Encrypt: base64-decodes the input, derives the same key, and reads the plain bytes
    ''' through a decrypting CryptoStream.
    ''' </summary>
    Public Function Decrypt(ByVal sCipherText As String, _
                            ByVal sPasswordPhrase As String, _
                            ByVal sSaltValue As String, _
                            ByVal sHashAlgorithm As String, _
                            ByVal iPasswordIterations As Integer, _
                            ByVal sInitialVector As String, _
                            ByVal iKeySize As Integer) As String

        Dim bInitVector() As Byte
        Dim bSaltValue() As Byte
        Dim arr_bCipherText() As Byte
        Dim objPassword As PasswordDeriveBytes
        Dim arr_bKey() As Byte
        Dim objRijndael As RijndaelManaged
        Dim objICryptoTrans As ICryptoTransform
        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim arr_intPlainText() As Byte
        Dim intDecryptedByteCount As Integer

        bInitVector = Encoding.ASCII.GetBytes(sInitialVector)
        bSaltValue = Encoding.ASCII.GetBytes(sSaltValue)
        arr_bCipherText = Convert.FromBase64String(sCipherText)

        'In order to generate a key, we have to use a PasswordDeriveBytes object.
        objPassword = New PasswordDeriveBytes(sPasswordPhrase, bSaltValue, sHashAlgorithm, iPasswordIterations)
        arr_bKey = objPassword.GetBytes(iKeySize / 8)

        'Setup the Rijndael Managed cryptography provider.
        objRijndael = New RijndaelManaged
        objRijndael.Mode = CipherMode.CBC

        'Create a Rijndael symmetric decryptor based on the specified key and initialization vector.
        objICryptoTrans = objRijndael.CreateDecryptor(arr_bKey, bInitVector)
        objMemoryStream = New MemoryStream(arr_bCipherText)
        objCryptoStream = New CryptoStream(objMemoryStream, objICryptoTrans, CryptoStreamMode.Read)
        ' The cipher length sets the buffer size, and since padding only adds bytes it is at least
        ' the plain length; intDecryptedByteCount records how much of the buffer is filled.
        ReDim arr_intPlainText(arr_bCipherText.Length)
        intDecryptedByteCount = objCryptoStream.Read(arr_intPlainText, 0, arr_intPlainText.Length)
        objMemoryStream.Close()
        objCryptoStream.Close()

        ' Only the decrypted byte count is decoded as UTF-8, so the unused tail of the buffer is
        ' ignored.
        Decrypt = System.Text.Encoding.UTF8.GetString(arr_intPlainText, 0, intDecryptedByteCount)

    End Function

End Module
End Namespace
