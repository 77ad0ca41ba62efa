' Turns any serializable object graph into a zip stream and back. Compress runs the graph through
' a BinaryFormatter into a memory buffer and hands that buffer to ZipCompressor as a single entry
' named "0.bin". Decompress rewinds the input, inflates it into a memory buffer with
' ZipCompressor.InflateEntry and deserializes from there. Both formatters use the one shared
' surrogate selector, so StaticLocalInitFlag values are written and read the same way in both
' directions. A caller may pass its own ZipCompressor by reference; otherwise each call makes one
' and sets the reference back to Nothing before returning.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Namespace WIC.Common.Compression

    Public Class ObjectCompressor

        ''' <summary>
        ''' The flag of a Static local of an instance method is a field of the object (StaticLocalInitFlag), which the
        ''' .NET Framework's Microsoft.VisualBasic marks serializable and Mono's does not: it is written by its State.
        ''' </summary>
        Private Shared ReadOnly Surrogates As Runtime.Serialization.SurrogateSelector = NewSurrogates()

        ''' <summary>
        ''' Runs once, when the shared field is initialized. Registering with
        ''' StreamingContextStates.All makes the surrogate apply under whatever streaming context a
        ''' formatter uses.
        ''' </summary>
        Private Shared Function NewSurrogates() As Runtime.Serialization.SurrogateSelector
            Dim selector As New Runtime.Serialization.SurrogateSelector()
            selector.AddSurrogate(GetType(Microsoft.VisualBasic.CompilerServices.StaticLocalInitFlag), New Runtime.Serialization.StreamingContext(Runtime.Serialization.StreamingContextStates.All), New StaticLocalInitFlagSurrogate())
            Return selector
        End Function

        Private Class StaticLocalInitFlagSurrogate
            Implements Runtime.Serialization.ISerializationSurrogate

            Public Sub GetObjectData(obj As Object, info As Runtime.Serialization.SerializationInfo, context As Runtime.Serialization.StreamingContext) Implements Runtime.Serialization.ISerializationSurrogate.GetObjectData
                ' Only the Short State value is stored, under the name "State" that SetObjectData
                ' reads back with GetInt16.
                info.AddValue("State", CType(obj, Microsoft.VisualBasic.CompilerServices.StaticLocalInitFlag).State)
            End Sub

            Public Function SetObjectData(obj As Object, info As Runtime.Serialization.SerializationInfo, context As Runtime.Serialization.StreamingContext, selector As Runtime.Serialization.ISurrogateSelector) As Object Implements Runtime.Serialization.ISerializationSurrogate.SetObjectData
                CType(obj, Microsoft.VisualBasic.CompilerServices.StaticLocalInitFlag).State = info.GetInt16("State")
                ' Returning the same instance keeps the object the formatter created, now with its
                ' State filled in.
                Return obj
            End Function
        End Class


        Public Shared Function Decompress(inStream As Stream, _
                                          Optional ByRef ZipCompressor As ZipCompressor = Nothing _
                                          ) As Object
            Dim bCreatedLocally As Boolean = False
            Dim bf As BinaryFormatter = Nothing
            Dim returnValue As Object = Nothing

            Try


                ' When the caller passes Nothing, a local compressor is made and flagged so the
                ' Finally block can set the ByRef argument back to Nothing. A compressor the
                ' caller supplies is left in place.
                If ZipCompressor Is Nothing Then
                    bCreatedLocally = True
                    ZipCompressor = New ZipCompressor()
                End If

                bf = New BinaryFormatter() With {.SurrogateSelector = Surrogates}

                Using ms As New MemoryStream()

                    ' Seekable input is always read from its start; non-seekable input is read
                    ' from wherever it currently stands.
                    If inStream.CanSeek Then inStream.Position = 0

                    ' The 0 argument pairs with Compress, which writes a single entry named
                    ' "0.bin".
                    ZipCompressor.InflateEntry(inStream, ms, 0)

                    ms.Flush()
                    ' Writing into the buffer moves its position to the end, so it must be rewound
                    ' or Deserialize would find no data.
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
                ' A Nothing value writes nothing to outStream and returns before any compressor is
                ' made, so the ByRef argument is untouched.
                If value Is Nothing Then Exit Sub

                If ZipCompressor Is Nothing Then
                    bCreatedLocally = True
                    ZipCompressor = New ZipCompressor()
                End If

                bf = New BinaryFormatter() With {.SurrogateSelector = Surrogates}

                Using ms As New MemoryStream()

                    bf.Serialize(ms, value)

                    ms.Flush()
                    ' Serialize leaves the position after the last byte; rewinding lets
                    ' AddFileToZipStream read the whole buffer.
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
