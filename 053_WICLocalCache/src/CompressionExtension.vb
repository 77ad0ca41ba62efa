' Gzip-compresses outgoing SOAP messages and decompresses incoming ones for web-service methods
' marked with CompressionSoapExtensionAttribute. ChainStream swaps the wire stream for an
' in-memory buffer. After serialization the buffered message is gzipped onto the wire; before
' deserialization the wire bytes are buffered, then gunzipped into the in-memory stream or copied
' unchanged if decompression fails. Both stream fields are shared across these stages, so
' ChainStream must run before ProcessMessage.
Imports System
Imports System.IO
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Reflection
Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.Zip

Public Class CompressionSoapExtension
    Inherits SoapExtension
    Private oldStream As Stream
    Private newStream As Stream

    Public Overrides Function ChainStream(ByVal stream As Stream) As Stream
        ' Keeps the wire stream and hands the framework a fresh MemoryStream, so the serializer
        ' writes into that buffer and the deserializer reads from it.
        oldStream = stream
        newStream = New MemoryStream
        Return newStream
    End Function
    Public Overrides Function GetInitializer(ByVal methodInfo As LogicalMethodInfo, _
    ByVal attribute As SoapExtensionAttribute) As Object
        Return attribute
    End Function
    Public Overrides Function GetInitializer(ByVal type As Type) As Object
        Return GetType(CompressionSoapExtension)
    End Function
    Public Overrides Sub Initialize(ByVal initializer As Object)
        Dim attribute As CompressionSoapExtensionAttribute = CType(initializer, CompressionSoapExtensionAttribute)
    End Sub
    Public Overrides Sub ProcessMessage(ByVal message As SoapMessage)
        Dim readBuf(2047) As Byte
        Dim count As Integer

        Select Case message.Stage
            Case SoapMessageStage.AfterSerialize
                ' Rewinds the buffer the serializer just filled, then copies it in 2048-byte
                ' chunks through the gzip writer onto the wire stream. Close finishes the gzip
                ' data, including its trailer.
                newStream.Seek(0, SeekOrigin.Begin)
                Dim gZipOutStream As New ICSharpCode.SharpZipLib.GZip.GZipOutputStream(oldStream)
                count = 2048
                While (True)
                    count = newStream.Read(readBuf, 0, readBuf.Length)
                    If count <= 0 Then
                        Exit While
                    End If
                    gZipOutStream.Write(readBuf, 0, count)
                End While
                gZipOutStream.Flush()
                gZipOutStream.Close()
            Case SoapMessageStage.BeforeDeserialize
                ' Buffer the whole response so it can be re-read if it turns out not to be gzip.
                Dim rawStream As New MemoryStream
                count = oldStream.Read(readBuf, 0, readBuf.Length)
                While count > 0
                    rawStream.Write(readBuf, 0, count)
                    count = oldStream.Read(readBuf, 0, readBuf.Length)
                End While
                rawStream.Seek(0, SeekOrigin.Begin)
                ' Decompression reads from the buffered copy, which leaves rawStream available for
                ' the uncompressed fallback.
                Dim gZipInputStream As New ICSharpCode.SharpZipLib.GZip.GZipInputStream(rawStream)
                ' Copy the SOAP message.
                count = 2048
                While (True)
                    Try
                        count = gZipInputStream.Read(readBuf, 0, readBuf.Length)
                        If count > 0 Then
                            newStream.Write(readBuf, 0, count)
                        Else
                            Exit While
                        End If
                    Catch ex As Exception

                        ' Try to read uncompressed SOAP message. 
                        ' This usually happens while exception handling.

                        newStream.SetLength(0)
                        ' After any partial decompressed output is truncated, the raw bytes are
                        ' copied from the start of the buffer, so the deserializer sees only the
                        ' uncompressed message.
                        rawStream.Seek(0, SeekOrigin.Begin)
                        count = rawStream.Read(readBuf, 0, readBuf.Length)
                        While count > 0
                            newStream.Write(readBuf, 0, count)
                            count = rawStream.Read(readBuf, 0, readBuf.Length)
                        End While
                        Exit While
                    End Try

                End While
                newStream.Flush()
                ' Rewinding lets the deserializer read the message from its first byte.
                newStream.Seek(0, SeekOrigin.Begin)
        End Select

    End Sub
End Class

<AttributeUsage(AttributeTargets.Method)> _
Public Class CompressionSoapExtensionAttribute
    Inherits SoapExtensionAttribute

    Private m_priority As Integer

    ''' <summary>
    ''' Ties the attribute to CompressionSoapExtension, so the framework runs that extension for
    ''' each marked method.
    ''' </summary>
    Public Overrides ReadOnly Property ExtensionType() As System.Type
        Get
            Return GetType(CompressionSoapExtension)
        End Get
    End Property

    ''' <summary>
    ''' Stored as given and used by the SOAP framework to order several extensions applied to one
    ''' method.
    ''' </summary>
    Public Overrides Property Priority() As Integer
        Get
            Return m_priority
        End Get
        Set(ByVal Value As Integer)
            m_priority = Value
        End Set
    End Property
End Class
