Imports System
Imports System.IO

Namespace WIC.Common.Compression

''' <summary>
''' Hands a stream to ZipFile.Add. SharpZipLib calls GetSource when the update is committed, so the
''' stream must stay open and positioned until then.
''' </summary>
Public Class ZipCompressorDataSource
    Implements ICSharpCode.SharpZipLib.Zip.IStaticDataSource
    'Object used by ZipCompressor to create StaticDataSource

#Region " Data Declarations "

    Private mStream As Stream = Nothing
    'Variable holding input stream

#End Region

#Region " IStaticDataSource Member Implementations "

    Public Function GetSource() As IO.Stream Implements ICSharpCode.SharpZipLib.Zip.IStaticDataSource.GetSource
        'Implements the GetSource Function and returns the stream

        If TypeOf mStream Is StreamWithEvents Then
            Return DirectCast(mStream, StreamWithEvents)
        End If

        ' Returns Nothing until SetSource has been called.
        Return mStream

    End Function

    Public Sub SetSource(ByVal inputStream As System.IO.Stream)
        'Stores the stream that GetSource returns

        mStream = inputStream

    End Sub

#End Region

End Class

End Namespace
