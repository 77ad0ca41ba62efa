Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Namespace WIC.Common.Compression

    Public Class ObjectCompressor


        Public Shared Function Decompress(inStream As Stream, _
                                          Optional ByRef ZipCompressor As ZipCompressor = Nothing _
                                          ) As Object
            Dim bCreatedLocally As Boolean = False
            Dim bf As BinaryFormatter = Nothing
            Dim returnValue As Object = Nothing

            Try


                If ZipCompressor Is Nothing Then
                    bCreatedLocally = True
                    ZipCompressor = New ZipCompressor()
                End If

                bf = New BinaryFormatter()

                Using ms As New MemoryStream()

                    If inStream.CanSeek Then inStream.Position = 0

                    ZipCompressor.InflateEntry(inStream, ms, 0)

                    ms.Flush()
                    ms.Position = 0
                    returnValue = bf.Deserialize(ms)

                End Using

            Catch ex As Exception
                Throw

            Finally
                If bCreatedLocally Then
                    If ZipCompressor IsNot Nothing Then
                        ZipCompressor = Nothing
                    End If

                End If

                bf = Nothing
            End Try
            Return returnValue
        End Function

        Public Shared Sub Compress(value As Object, _
                                    outStream As Stream,
                                    Optional ByRef ZipCompressor As ZipCompressor = Nothing)
            Dim bCreatedLocally As Boolean = False
            Dim bf As BinaryFormatter = Nothing

            Try
                If value Is Nothing Then Exit Sub

                If ZipCompressor Is Nothing Then
                    bCreatedLocally = True
                    ZipCompressor = New ZipCompressor()
                End If

                bf = New BinaryFormatter()

                Using ms As New MemoryStream()

                    bf.Serialize(ms, value)

                    ms.Flush()
                    ms.Position = 0

                    ZipCompressor.AddFileToZipStream("0.bin", ms, outStream)

                End Using

            Catch ex As Exception
                Throw ex

            Finally
                If bCreatedLocally Then
                    If ZipCompressor IsNot Nothing Then
                        ZipCompressor = Nothing
                    End If
                End If

                bf = Nothing
            End Try
        End Sub


    End Class

End Namespace
