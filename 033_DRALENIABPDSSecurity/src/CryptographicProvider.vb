' Encrypts and decrypts strings with Triple DES, hashes strings with SHA-1, and creates new key
' and vector pairs. Keys and vectors travel as Base64 text: GenerateKeys produces them, and
' Encrypt and Decrypt decode them into a new provider on each call, so decrypting needs the same
' pair used to encrypt. Encrypt turns UTF-8 text into Base64 ciphertext and Decrypt reverses it.
' Failures in every method except Hash are rethrown as a plain Exception whose message is prefixed
' with the method's name.
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

Public Class CryptographicProvider

    Public Sub New()

    End Sub

    Public Function Encrypt(ByVal value As String, ByVal encryptKey As String, ByVal initVector As String) As String

        Dim provider As SymmetricAlgorithm
        Dim clear() As Byte
        Dim encryptStream As CryptoStream
        Dim encryptor As ICryptoTransform
        Dim mStream As MemoryStream

        Try
            provider = New TripleDESCryptoServiceProvider

            ' Only emptiness is tested here; a null argument, invalid Base64, or a decoded key or
            ' vector of the wrong size also throws, and the catch below wraps it.
            If encryptKey.Length > 0 And initVector.Length > 0 Then
                provider.Key = Convert.FromBase64String(encryptKey)
                provider.IV = Convert.FromBase64String(initVector)
            Else
                Throw New Exception("key and vector must be provided to encrypt")
            End If

            ' create an encryptor
            encryptor = provider.CreateEncryptor(provider.Key, provider.IV)

            clear = Encoding.UTF8.GetBytes(value)

            mStream = New MemoryStream
            encryptStream = New CryptoStream(mStream, _
                                             encryptor, _
                                             CryptoStreamMode.Write)

            encryptStream.Write(clear, 0, clear.Length)
            ' Writes the final padded block, without which the last partial block never reaches
            ' mStream; five UTF-8 bytes become one 8-byte block, which is 12 Base64 characters.
            encryptStream.FlushFinalBlock()
            encryptStream.Close()

            Encrypt = Convert.ToBase64String(mStream.ToArray)

        Catch ex As Exception
            Throw New Exception("DRALENIA.BPDS.Security.CryptographicProvider.Encrypt() - " & ex.Message)
        End Try
    End Function

    Public Function Decrypt(ByVal value As String, _
                            ByVal encryptKey As String, _
                            ByVal initVector As String) As String

        Dim provider As SymmetricAlgorithm
        Dim encrypted() As Byte
        Dim encryptStream As CryptoStream
        Dim encryptor As ICryptoTransform
        Dim mStream As MemoryStream

        Try
            provider = New TripleDESCryptoServiceProvider

            If encryptKey.Length > 0 And initVector.Length > 0 Then
                provider.Key = Convert.FromBase64String(encryptKey)
                provider.IV = Convert.FromBase64String(initVector)
            Else
                Throw New Exception("key and vector must be provided to decrypt")
            End If

            ' create a decryptor
            encryptor = provider.CreateDecryptor(provider.Key, provider.IV)

            encrypted = Convert.FromBase64String(value)

            mStream = New MemoryStream
            encryptStream = New CryptoStream(mStream, _
                                             encryptor, _
                                             CryptoStreamMode.Write)

            encryptStream.Write(encrypted, 0, encrypted.Length)
            ' Removes the padding, so a wrong key or damaged ciphertext usually fails here rather
            ' than at Write.
            encryptStream.FlushFinalBlock()
            encryptStream.Close()

            Decrypt = Encoding.UTF8.GetString(mStream.ToArray)

        Catch ex As Exception
            Throw New Exception("DRALENIA.BPDS.Security.CryptographicProvider.Decrpyt() - " & ex.Message)
        End Try
    End Function

    Public Function Hash(ByVal value As String) As String
        Dim provider As HashAlgorithm
        Dim bytes() As Byte

        provider = New SHA1CryptoServiceProvider()

        bytes = Encoding.UTF8.GetBytes(value)

        ' SHA-1 yields 20 bytes, so every result is 28 Base64 characters; a null value throws
        ' unwrapped because there is no Try.
        Hash = Convert.ToBase64String(provider.ComputeHash(bytes))
        provider.Dispose()

    End Function

    ''' <summary>
    ''' Both ByRef arguments are overwritten with a new random key and vector in Base64, ready to
    ''' pass to Encrypt and Decrypt.
    ''' </summary>
    Public Shared Sub GenerateKeys(ByRef key As String, ByRef vector As String)
        Try
            Dim tdsp As New TripleDESCryptoServiceProvider

            tdsp.GenerateKey()
            tdsp.GenerateIV()

            key = Convert.ToBase64String(tdsp.Key)
            vector = Convert.ToBase64String(tdsp.IV)
        Catch ex As Exception
            Throw New Exception("DRALENIA.BPDS.Security.CryptographicProvider.GenerateKeys() - " & ex.Message)
        End Try
    End Sub

End Class
