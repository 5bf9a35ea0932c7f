Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class NortaViaHelper
    Private xmlKeys As String
    Private xmlPublicKey As String = "PUBLIC_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Filled by EncryptRSA and read back by DecryptRSA, so the RSA round trip works only on one
    ''' instance, with encryption first.
    ''' </summary>
    Private PlainTextBArray() As Byte
    Private CypherTextBArray() As Byte


    Private rsa As New RSACryptoServiceProvider
    ''' <summary>
    ''' The key and IV used by every 3DES method come from m_key and m_iv, so changing either
    ''' changes all encrypt and decrypt results.
    ''' </summary>
    Private m_des As New TripleDESCryptoServiceProvider
    Private m_utf8 As New UTF8Encoding
    Private m_key() As Byte = Encoding.ASCII.GetBytes("KEY_PLACEHOLDER_24_BYTES")
    Private m_iv() As Byte = Encoding.ASCII.GetBytes("IV_PLACE")

    Public Sub New()
        ' True exports the private parameters as well. Only this constructor sets xmlKeys and
        ' replaces xmlPublicKey with this instance's generated pair, which DecryptRSA needs.
        xmlKeys = rsa.ToXmlString(True)
        xmlPublicKey = rsa.ToXmlString(False)
    End Sub

    ''' <summary>
    ''' Replaces only the 3DES key and IV; the RSA XML strings are left as declared.
    ''' </summary>
    Public Sub New(ByVal key() As Byte, ByVal iv() As Byte)
        Try
            m_key = key
            m_iv = iv
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetServiceCode() As Integer
        Try
            ' Derived from the current time, so the code depends on when it is called.
            Return Math.Abs(Now.GetHashCode)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function CryptServiceCode(ByVal value As Integer) As String
        Try
            Dim a As Long = value
            Dim d As Integer
            ' The quotient is kept and the remainder in d is discarded. For example, 1000 and 1039
            ' both give 25, which is "19" in hex.
            a = Math.DivRem(value, 40, d)
            Return Hex(a).ToUpper

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Encrypt3DES(ByVal input() As Byte) As Byte()
        Try
            Return Transform(input, m_des.CreateEncryptor(m_key, m_iv))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Decrypt3DES(ByVal input() As Byte) As Byte()
        Try
            Return Transform(input, m_des.CreateDecryptor(m_key, m_iv))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Encrypt3DES(ByVal text As String) As String
        Try
            Dim input() As Byte = m_utf8.GetBytes(text)
            Dim output() As Byte = Transform(input, _
                m_des.CreateEncryptor(m_key, m_iv))
            Return Convert.ToBase64String(output)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Decrypt3DES(ByVal text As String) As String
        Try
            Dim input() As Byte = Convert.FromBase64String(text)
            Dim output() As Byte = Transform(input, _
                m_des.CreateDecryptor(m_key, m_iv))
            Return m_utf8.GetString(output)
        Catch ex As Exception When Err.Number <> 13 And Err.Number <> 5
            Throw ex
        Catch
            Return Nothing
        End Try
    End Function


    Private Function Transform(ByVal input() As Byte, _
        ByVal CryptoTransform As ICryptoTransform) As Byte()
        ' create the necessary streams
        Try
            Dim memStream As MemoryStream = New MemoryStream
            Dim cryptStream As CryptoStream = _
                New CryptoStream(memStream, _
                 CryptoTransform, CryptoStreamMode.Write)
            cryptStream.Write(input, 0, input.Length)
            ' Writes the final padded block. Without it, memStream would lack the last block and
            ' decryption would not complete.
            cryptStream.FlushFinalBlock()
            ' Rewinds so the read starts at the first output byte rather than at the end.
            memStream.Position = 0
            Dim result(memStream.Length - 1) As Byte
            memStream.Read(result, 0, result.Length)
            memStream.Close()
            cryptStream.Close()
            Return result
        Catch ex As Exception When Err.Number <> 5
            Throw ex
        Catch
            Return Nothing
        End Try
    End Function

    Public Function EncryptRSA(ByVal Message As String) As String
        ' A local provider that shadows the field, loaded with the public key only.
        Dim rsa As New RSACryptoServiceProvider
        rsa.FromXmlString(xmlPublicKey)

        ' UTF-16 uses two bytes per character, so 58 characters are 116 bytes. That fits PKCS#1
        ' v1.5's limit of key bytes minus 11, which is 117 for a 1024-bit key.
        If Message.Length > 58 Then
            Throw New ApplicationException("You must use fewer than 59 characters")
        End If

        ' First, convert Message to PlainTextBArray as a Byte array.
        Dim x As New UnicodeEncoding
        PlainTextBArray = x.GetBytes(Message)

        ' Encrypt PlainTextBArray to CypherTextBArray using the public key.  
        ' OAEP padding (the most secure) is not supported on operating systems earlier 
        ' than XP, so don't set it to true if you want your application to run on 
        ' NT, 2000 or ME.
        CypherTextBArray = rsa.Encrypt(PlainTextBArray, False)

        Dim strCrypt As String = ""
        ' Each ciphertext byte becomes one character through Chr. Callers receive this string, but
        ' DecryptRSA does not read it.
        For i As Integer = 0 To CypherTextBArray.Length - 1
            strCrypt &= Chr(CypherTextBArray(i))
        Next
        Return strCrypt
    End Function

    ''' <summary>
    ''' Takes no input and decrypts the CypherTextBArray stored by the last EncryptRSA call, using
    ''' the private key in xmlKeys.
    ''' </summary>
    Public Function DecryptRSA() As String
        Dim rsa As New RSACryptoServiceProvider
        rsa.FromXmlString(xmlKeys)

        ' Decrypt the cypherTextBArray back to plain text bytes.
        Dim strDecrypt As String = ""
        Dim decryptedBArray() As Byte = rsa.Decrypt(CypherTextBArray, False)
        For i As Integer = 0 To decryptedBArray.Length - 1 Step 2
            ' Rebuilds little-endian UTF-16 from byte pairs, low byte first. For example, bytes 65
            ' and 0 give 65, which is "A".
            strDecrypt &= ChrW(decryptedBArray(i) Or (CInt(decryptedBArray(i + 1)) << 8))
        Next

        Return strDecrypt
    End Function

End Class
