' Computes a digest of a byte array or a stream with the algorithm selected by the HashEngine
' enum. The byte overload copies the array into a memory stream and hands it to the stream
' overload. That overload asks GetHashEngine for a new HashAlgorithm instance, hashes, and
' disposes the instance in its Finally block whether or not hashing succeeds.
Imports System.Security.Cryptography
Imports System.IO

Namespace WIC.Common.Cryptography
    ''So far, it only contains functions to compute hash values for one of the following 
    ''5 algorithms:
    ''1) HashEngine.MD5Cng
    ''2) HashEngine.SHA1Managed
    ''3) HashEngine.SHA256Managed
    ''4) HashEngine.SHA384Managed
    ''5) HashEngine.SHA512Managed

    Public Class Cryptography
        Public Shared Function ComputeHash(arrBytes() As Byte, algorithm As HashEngine) As Byte()
            Using ms As New MemoryStream()
                ' A Nothing array throws NullReferenceException when Length is read.
                ms.Write(arrBytes, 0, arrBytes.Length)
                ms.Position = 0
                ' The position is reset so the whole array is hashed. The Return completes before
                ' Using disposes the stream.
                Return ComputeHash(CType(ms, Stream), algorithm)
            End Using    ' disposes of the MS
        End Function

        Public Shared Function ComputeHash(stream As Stream, algorithm As HashEngine) As Byte()
            Dim Engine As HashAlgorithm = Nothing
            Try

                Engine = GetHashEngine(algorithm)

                If Engine IsNot Nothing Then
                    ' HashAlgorithm.ComputeHash reads from the stream's current position to its
                    ' end, so a stream that has already been partly read yields the digest of the
                    ' remainder only.
                    Return Engine.ComputeHash(stream)
                Else
                    ' An enum value outside 0 to 4 yields Nothing rather than an exception.
                    Return Nothing
                End If
            Finally
                If Engine IsNot Nothing Then
                    DirectCast(Engine, IDisposable).Dispose()
                End If
                Engine = Nothing
            End Try

        End Function

        ''' <summary>
        ''' The aliases share numbers with the Managed names: SHA256 is 2 and Default is 4, so
        ''' GetHashEngine maps Default to SHA512Managed.
        ''' </summary>
        Public Enum HashEngine
            MD5Cng = 0
            SHA1Managed = 1
            SHA256Managed = 2
            SHA256 = SHA256Managed
            SHA384Managed = 3
            SHA512Managed = 4
            SHA1 = SHA1Managed
            SHA512 = SHA512Managed
            [Default] = SHA512Managed
        End Enum

        Public Shared Function GetHashEngine(algorithm As HashEngine) As HashAlgorithm
            Select Case algorithm
                Case HashEngine.MD5Cng
                    Return New MD5Cng()
                Case HashEngine.SHA1Managed
                    Return New SHA1Managed()
                Case HashEngine.SHA256Managed
                    Return New SHA256Managed()
                Case HashEngine.SHA384Managed
                    Return New SHA384Managed()
                Case HashEngine.SHA512Managed
                    Return New SHA512Managed()
                Case Else
                    Return Nothing
            End Select
        End Function


    End Class
End Namespace
