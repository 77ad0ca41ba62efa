' Copies one stream into another in 4096-byte chunks, rewinding the source first when it can seek.
' The destination is flushed even if the copy fails, and neither stream is closed.
Imports System.IO

Namespace WIC.Common
Public Class Streams

    Public Shared Sub CopyStream(ByVal source As System.IO.Stream, ByVal destination As System.IO.Stream)

        Const bufSize As Integer = 4096
        Dim buffer(bufSize - 1) As Byte
        Dim iBytes As Integer = 0

        Try

            If source.CanSeek Then
                source.Position = 0
            End If

            Do
                iBytes = source.Read(buffer, 0, buffer.Length)
                ' Read returns 0 at the end of the stream, which ends the loop. For example, 10000
                ' bytes copy as chunks of 4096, 4096 and 1808.
                If iBytes > 0 Then destination.Write(buffer, 0, iBytes)
            Loop While iBytes > 0

        Finally

            If Not buffer Is Nothing Then
                buffer = Nothing
            End If

            destination.Flush()
        End Try

    End Sub

End Class
End Namespace
