''' <summary>
''' Converts text to and from Base64 Rijndael (AES-style) CBC ciphertext, with a key derived from a
''' pass phrase through PasswordDeriveBytes. Encrypt and Decrypt take every parameter explicitly.
''' The Easy wrappers pin the salt, the hash algorithm, one iteration, the 16-character initial
''' vector and a 256-bit key, so output from EasyEncrypt only round-trips through the EasyDecrypt
''' overload that builds the same phrase. The Easy decrypt overloads turn any failure into an empty
''' string, which callers cannot tell apart from an empty plaintext.
''' </summary>
Public Module EncryptDecrypt
    Public Function EasyEncrypt(ByVal sPlainText As String) As String

        Dim strpw As String = "CHANGE_ME"

        ' Math.Pow returns a Double, 256, which is implicitly converted to the Integer key-size
        ' parameter.
        Return _
            EncryptDecrypt.Encrypt(sPlainText, "hjf" & strpw & "1r", "Text", "MD5", _
            1, "ddcfnsdftisa232f", Math.Pow(2, 8))

    End Function
    ''' <summary>
    ''' Any exception, such as malformed Base64 or a wrong phrase that breaks padding removal,
    ''' yields "" rather than propagating.
    ''' </summary>
    Public Function EasyDecrypt(ByVal sCipherText As String) As String
        Try

            Dim strpw As String = "CHANGE_ME"

            Return _
            EncryptDecrypt.Decrypt(sCipherText, "hjf" & strpw & "1r", "Text", "MD5", _
                1, "ddcfnsdftisa232f", Math.Pow(2, 8))
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The caller's string is wrapped in the same prefix and suffix as the fixed phrase, so
    ''' decryption needs the identical str.
    ''' </summary>
    Public Function EasyEncrypt(ByVal sPlainText As String, ByVal str As String) As String

        Return _
        EncryptDecrypt.Encrypt(sPlainText, "hjf" & str & "1r", "Text", "MD5", _
        1, "ddcfnsdftisa232f", Math.Pow(2, 8))

    End Function
    Public Function EasyDecrypt(ByVal sCipherText As String, ByVal str As String) As String
        Try

            Return _
            EncryptDecrypt.Decrypt(sCipherText, "hjf" & str & "1r", "Text", "MD5", _
                1, "ddcfnsdftisa232f", Math.Pow(2, 8))
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The initial vector's ASCII byte count must equal the cipher block size (16 by default), or
    ''' CreateEncryptor throws.
    ''' </summary>
    Public Function Encrypt(ByVal sPlainText As String, _
    ByVal sPasswordPhrase As String, ByVal sSaltValue As String, _
    ByVal sHashAlgorithm As String, ByVal iPasswordIterations As Integer, _
    ByVal sInitialVector As String, ByVal iKeySize As Integer) As String
        Dim baInitVectorBytes As Byte() = _
        System.Text.Encoding.ASCII.GetBytes(sInitialVector)
        Dim baSaltValueBytes As Byte() = _
        System.Text.Encoding.ASCII.GetBytes(sSaltValue)
        Dim baPlainTextBytes As Byte() = _
        System.Text.Encoding.UTF8.GetBytes(sPlainText)
        Dim derivedPassword As New System.Security.Cryptography.PasswordDeriveBytes _
            (sPasswordPhrase, baSaltValueBytes, _
             sHashAlgorithm, iPasswordIterations)
        ' 256 / 8 gives 32 key bytes; the pass phrase, salt, hash and iteration count must all
        ' match Decrypt's to reproduce them.
        Dim baKeyBytes As Byte() = derivedPassword.GetBytes(iKeySize / 8)
        Dim symmetricKey As New System.Security.Cryptography.RijndaelManaged()
        symmetricKey.Mode = System.Security.Cryptography.CipherMode.CBC
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = _
        symmetricKey.CreateEncryptor(baKeyBytes, baInitVectorBytes)
        Dim memStream As New System.IO.MemoryStream()
        Dim cryptoStream As System.Security.Cryptography.CryptoStream = _
        New System.Security.Cryptography.CryptoStream(memStream, _
        encryptor, System.Security.Cryptography.CryptoStreamMode.Write)
        cryptoStream.Write(baPlainTextBytes, 0, baPlainTextBytes.Length)
        ' Without this the final padded block is never written and ToArray returns truncated
        ' ciphertext. A 5-byte plaintext pads to one 16-byte block, or 24 Base64 characters.
        cryptoStream.FlushFinalBlock()
        Dim baCipherTextBytes As Byte() = memStream.ToArray()
        memStream.Close()
        cryptoStream.Close()
        Return Convert.ToBase64String(baCipherTextBytes)
    End Function
    Public Function Decrypt(ByVal sCipherText As String, _
    ByVal sPasswordPhrase As String, ByVal sSaltValue As String, _
    ByVal sHashAlgorithm As String, ByVal iPasswordIterations As Integer, _
    ByVal sInitialVector As String, ByVal iKeySize As Integer) As String
        Dim baInitVectorBytes As Byte() = _
        System.Text.Encoding.ASCII.GetBytes(sInitialVector)
        Dim baSaltValueBytes As Byte() = _
        System.Text.Encoding.ASCII.GetBytes(sSaltValue)
        ' Throws FormatException on text that is not valid Base64.
        Dim baCipherTextBytes As Byte() = _
        System.Convert.FromBase64String(sCipherText)
        Dim derivedPassword As New System.Security.Cryptography.PasswordDeriveBytes _
            (sPasswordPhrase, baSaltValueBytes, _
             sHashAlgorithm, iPasswordIterations)
        Dim baKeyBytes As Byte() = derivedPassword.GetBytes(iKeySize / 8)
        Dim symmetricKey As New System.Security.Cryptography.RijndaelManaged()
        symmetricKey.Mode = System.Security.Cryptography.CipherMode.CBC
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = _
        symmetricKey.CreateDecryptor(baKeyBytes, baInitVectorBytes)
        Dim memStream As System.IO.MemoryStream = _
            New System.IO.MemoryStream(baCipherTextBytes)
        Dim cryptoStream As System.Security.Cryptography.CryptoStream = _
        New System.Security.Cryptography.CryptoStream(memStream, decryptor, _
        System.Security.Cryptography.CryptoStreamMode.Read)
        ' VB array bounds are inclusive, so this holds ciphertext length plus one bytes. Padded
        ' ciphertext is never shorter than its plaintext.
        Dim baPlainTextBytes As Byte() = New Byte(baCipherTextBytes.Length) {}
        Dim decryptedByteCount As Integer = cryptoStream.Read(baPlainTextBytes, _
        0, baPlainTextBytes.Length)
        memStream.Close()
        cryptoStream.Close()
        ' Only decryptedByteCount bytes are decoded, which drops the unused tail of the buffer.
        Dim sPlainText As String = _
          System.Text.Encoding.UTF8.GetString(baPlainTextBytes, _
          0, decryptedByteCount)
        Return sPlainText
    End Function
End Module
