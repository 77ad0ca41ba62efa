Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO

Namespace WIC.Common.Compression

''' <summary>
''' The progress events are driven by the AfterReadData and AfterWriteData events of the two
''' StreamWithEvents wrappers. Those wrappers are created once and are re-pointed at new streams on
''' each call.
''' </summary>
Public Class ZipCompressor
    'Compresses files and streams to a zip file using the ICSharpCode SharpZipLib libraries. This class
    ' should act as middleware to access the libraries and raise events notifying users about the
    ' progress of their compression

#Region "Private Constants"
    Private Class Constants
        ''' <summary>
        ''' The chunk size InflateStream uses for each read and write.
        ''' </summary>
        Public Const READ_BUFFER_LENGTH As Integer = 4096
        Public Const MAX_COMPRESSION_LEVEL As Long = 8

    End Class
#End Region

#Region " Data Declarations "

    Private mEventWaitInTicks As Long = 0
    ' Number of 100ns ticks to wait between compression events.
    ' This is a performance enhancement

    Private mTotalBytesRead As Long = 0
    ' Simple Total bytes read counter to track the status of the 
    ' overall compression

    Private mTotalBytesWritten As Long = 0
    ' Total bytes written Counter

    Private mTotalBytesCompressed As Long = 0
    ' Total bytes compressed.

    Private mCompressing As Boolean = False
    'Boolean value determining the current state of the ziplist
    'if mCompressing = true then perform the action of mInputStream.AfterReadData
    'if false do nothing

    Private WithEvents mInputStream As StreamWithEvents = Nothing
    ''' <summary>
    ''' WithEvents is required for the Handles clauses on the two handlers below to receive the
    ''' stream events.
    ''' </summary>
    Private WithEvents mOutputStream As StreamWithEvents = Nothing
    Private mRelativePath As String = Nothing

    Public Event AddZipFileInfoStart(sRelativePath As String)
    ' Event raised when we begin creating the files and directories in our archive per file added

    Public Event AddZipFileInfoComplete(sRelativePath As String)
    'Event raised when the file currently being compressed is complete

    Public Event DeflateStart(sRelativePath As String)
    'Event raised in DeflateFile before a file is added to the zip stream

    Public Event DeflateProgress(sRelativePath As String,
                                  TotalBytesRead As Long,
                                  TotalBytesToCompress As Long,
                                  TotalBytesCompressed As Long,
                                  TotalBytesWritten As Long)
    ' Event raised while reading the input stream and writing the output stream to notify
    ' the user of Compression Progress

    Public Event DeflateComplete(sRelativePath As String)
    'Event raised when a single file is compressed and added to the outstream

#End Region

#Region " Properties "

    ''' <summary>
    ''' Setting this property resets the read and written counters but not TotalBytesCompressed.
    ''' That total keeps growing across operations unless it is reset through its own property.
    ''' </summary>
    Public Property Compressing As Boolean
        Get
            'returns the current value of the boolean value
            Return (mCompressing)

        End Get
        Set(value As Boolean)
            'sets current status of compression

            'sets the private variable
            mCompressing = value
            'reset TotalBytesRead counters
            mTotalBytesRead = 0
            mTotalBytesWritten = 0
        End Set
    End Property

    Public Property EventWaitInTicks As Long
        Get
            'returns the number of Ticks per event
            Return (mEventWaitInTicks)

        End Get
        Set(value As Long)
            'sets the number of ticks per event
            mEventWaitInTicks = value
        End Set
    End Property

    ''' <summary>
    ''' Created on first use and then reused. Each operation replaces its BaseStream.
    ''' </summary>
    Public ReadOnly Property InputStream() As StreamWithEvents
        Get
            'This source stream provides events to see the progress of the compression

            If mInputStream Is Nothing Then
                mInputStream = New StreamWithEvents
            End If

            Return mInputStream

        End Get
    End Property

    Public ReadOnly Property OutputStream() As StreamWithEvents
        Get
            'This is the target stream we will use to compress a file

            If mOutputStream Is Nothing Then
                mOutputStream = New StreamWithEvents
            End If

            Return mOutputStream

        End Get
    End Property

    Public Property RelativePath() As String
        'Path/Prefix that we want to add to the beginning of the zip file.
        Get
            Return mRelativePath
        End Get
        Set(value As String)
            mRelativePath = value
        End Set
    End Property

    Public Property TotalBytesRead() As Long
        'Returns the total number of bytes read from the input stream

        Get
            Return (mTotalBytesRead)
        End Get
        Set(value As Long)
            mTotalBytesRead = value
        End Set
    End Property

    Public Property TotalBytesWritten() As Long
        'Returns the total number of bytes in the outstream
        Get
            Return (mTotalBytesWritten)
        End Get
        Set(value As Long)
            mTotalBytesWritten = value
        End Set
    End Property

    Public Property TotalBytesCompressed() As Long
        'Returns the total number of bytes compressed between the input and output streams
        ' compressed is defined as total number of bytes moved through the deflater algorithm
        ' library

        Get
            Return (mTotalBytesCompressed)
        End Get
        Set(value As Long)
            mTotalBytesCompressed = value
        End Set
    End Property

#End Region

#Region " Functions and Sub Routines "

    ''' <summary>
    ''' When ZipStream is Nothing, a ZipFile is created over OutputStream and closed again before
    ''' returning. Because the parameter is ByRef, the caller's variable is then set to Nothing.
    ''' Every call does its own BeginUpdate and CommitUpdate, so a shared ZipFile receives one
    ''' commit per file.
    ''' </summary>
    Private Sub DeflateFile(ByVal inStream As IO.Stream,
                                Optional ByRef ZipStream As ICSharpCode.SharpZipLib.Zip.ZipFile = Nothing)
        'Creates a Zip File, gets a stream to read data, and adds an entry to the stream.

        Dim bClosingStream As Boolean = False
        Dim zipDataSource As ZipCompressorDataSource = Nothing

        Try
            'Set event wait ticks and attach the input stream
            Me.InputStream.BaseStream = inStream
            ' Reading always starts at position 0, regardless of where the caller left the stream.
            ' The input therefore has to be seekable.
            Me.InputStream.Position = 0
            Me.InputStream.EventWaitInTicks = Me.EventWaitInTicks

            If ZipStream Is Nothing Then
                'Remember that we created the zip file so we know whether or not we need to close
                ' the object when we're done
                bClosingStream = True
                'Initialize the zip file with the output stream
                ZipStream = New ICSharpCode.SharpZipLib.Zip.ZipFile(Me.OutputStream)
            End If

            RaiseEvent DeflateStart(RelativePath)

            'Begin the update
            ZipStream.BeginUpdate()

            'Create and initialize zipDataSource object
            zipDataSource = New ZipCompressorDataSource
            'pass our input stream to the custom data source

            zipDataSource.SetSource(Me.InputStream)

            'Add the datasource to the file being compressed
            ZipStream.Add(zipDataSource, RelativePath, CompressionMethod.Deflated)
            ' The data source is read during the commit, so the DeflateProgress events for this
            ' file fire inside this call.
            ZipStream.CommitUpdate()  ' commit the changes to the zip file

            RaiseEvent DeflateComplete(RelativePath)

        Catch ex As Exception
            ' The update is aborted only if one is open, so a failure before BeginUpdate does not
            ' trigger an abort. Throw rethrows with the original stack.
            If (Not ZipStream Is Nothing) AndAlso (ZipStream.IsUpdating) Then
                ZipStream.AbortUpdate()
            End If
            Throw
        Finally
            'Destroy the data source object
            zipDataSource = Nothing

            If bClosingStream Then
                If (Not ZipStream Is Nothing) Then
                    'Close the zip file only if we allocated it here

                    ZipStream.IsStreamOwner = False
                    ' IsStreamOwner is False so that closing the ZipFile leaves the caller's
                    ' output stream open.
                    ZipStream.Close()
                    ZipStream = Nothing

                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes a single-entry archive to outStream, starting at position 0. Anything already at the
    ''' start of that stream is overwritten.
    ''' </summary>
    Public Sub AddFileToZipStream(sRelativePath As String, ByVal inStream As IO.Stream, ByVal outStream As IO.Stream)
        ' Public function that accepts an input and outstream to compress a single file

        Try
            'Set compressing flag to true so events are propagated
            Me.Compressing = True

            ' Initialize the output stream
            Me.OutputStream.BaseStream = outStream
            Me.OutputStream.Position = 0
            Me.OutputStream.EventWaitInTicks = Me.EventWaitInTicks

            'add the new relative path to the compressor
            Me.RelativePath = sRelativePath

            'Deflate the incoming stream
            DeflateFile(inStream)

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Each dictionary key becomes an entry name and its value supplies the data. All entries go
    ''' into one ZipFile over the same output. A Nothing or empty dictionary writes nothing and
    ''' leaves outStream untouched.
    ''' </summary>
    Public Sub AddFilesToZipStream(inFiles As Dictionary(Of String, Stream), ByVal outStream As IO.Stream)
        ' Public function that accepts a collection of input streams to compress into one output stream
        ' collection should be in a dictionary where the key is the relativepath of the file, and the
        ' value is the source stream

        Dim objZipFile As ZipFile = Nothing
        Dim inFile As KeyValuePair(Of String, Stream)

        Try
            ' Do we have any files to process?
            If (Not inFiles Is Nothing) AndAlso
               (inFiles.Count > 0) Then

                'Set compressing flag to true so events are propagated
                Me.Compressing = True

                ' Initialize the output stream
                Me.OutputStream.BaseStream = outStream
                Me.OutputStream.Position = 0
                Me.OutputStream.EventWaitInTicks = Me.EventWaitInTicks

                ' Create the zip file
                objZipFile = New ZipFile(Me.OutputStream)

                'Process
                For Each inFile In inFiles

                    ' Set before DeflateFile because both the Add call and the progress events
                    ' read RelativePath.
                    Me.RelativePath = inFile.Key
                    Me.TotalBytesRead = 0

                    DeflateFile(inFile.Value, objZipFile)

                Next inFile

            End If

        Catch ex As Exception
            Throw
        Finally
            If Not objZipFile Is Nothing Then
                objZipFile.IsStreamOwner = False
                objZipFile.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Bytes are counted on every read, including while inflating. Progress is raised only while
    ''' Compressing is True, with InputStream.Length as the total to compress.
    ''' </summary>
    Private Sub mInputStream_AfterReadData(ByVal buffer() As Byte, ByVal bytesRead As Long) Handles mInputStream.AfterReadData

        Try
            ' Increment the total number of bytes read from the input stream
            Me.TotalBytesRead += bytesRead

            'Raise Event as long as this file is currently being compressed
            If Me.Compressing Then

                RaiseEvent DeflateProgress(RelativePath,
                                               Me.TotalBytesRead,
                                               Me.InputStream.Length,
                                               Me.TotalBytesCompressed,
                                               Me.TotalBytesWritten)
            End If

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Bytes written before any input has been read are counted only in TotalBytesWritten, not in
    ''' TotalBytesCompressed.
    ''' </summary>
    Private Sub mOutputStream_AfterWriteData(ByVal buffer() As Byte, ByVal bytesWritten As Long) Handles mOutputStream.AfterWriteData
        Try
            'Increment total # bytes in outputstream
            Me.TotalBytesWritten += bytesWritten

            'Only count compressed bytes once data has been read
            If TotalBytesRead > 0 Then

                'Increment total # of bytes Compressed since last read
                Me.TotalBytesCompressed = Me.TotalBytesCompressed + bytesWritten

                'Raise Event as long as this file is currently being compressed
                If Compressing Then
                    RaiseEvent DeflateProgress(RelativePath,
                                                   Me.TotalBytesRead,
                                                   Me.InputStream.Length,
                                                   Me.TotalBytesCompressed,
                                                   Me.TotalBytesWritten)
                End If

            End If

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Compressing is set to False, so neither handler raises DeflateProgress. The copy loop reads
    ''' inStream and writes outStream directly rather than through the wrappers.
    ''' </summary>
    Private Sub InflateStream(ByRef inStream As ZipInputStream, ByRef outStream As IO.Stream)
        ' Inflates the incoming stream and performs the work

        Dim arrBuffer As Byte() = Nothing
        Dim iReadByteCount As Integer = 0

        Try
            'notify Compressor that we're uncompressing
            Me.Compressing = False

            ' Initialize the input and output streams
            InputStream.BaseStream = inStream
            OutputStream.BaseStream = outStream
            OutputStream.EventWaitInTicks = Me.EventWaitInTicks

            'Initialize our buffer
            ReDim arrBuffer(Constants.READ_BUFFER_LENGTH - 1)
            Do

                'Read into our buffer until read buffer returns zero
                ' this is the loop that actually performs the work of inflating the stream
                iReadByteCount = inStream.Read(arrBuffer, 0, Constants.READ_BUFFER_LENGTH)
                ' The last pass writes zero bytes. Read returns 0 at the end of the current entry,
                ' which ends the loop.
                outStream.Write(arrBuffer, 0, iReadByteCount)

            Loop While iReadByteCount > 0

            'Flush the output stream when complete
            outStream.Flush()

        Catch ex As Exception
            Throw
        Finally
            If Not arrBuffer Is Nothing Then
                ' The buffer is zeroed so the inflated data does not remain in it after the call.
                Array.Clear(arrBuffer, 0, arrBuffer.Length)
                arrBuffer = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' iIndex is 1-based, and GetNextEntry is called at least once. Both 0 and 1 therefore select
    ''' the first entry, and 3 selects the third. If the archive has fewer entries than requested,
    ''' nothing is written and Nothing is returned.
    ''' </summary>
    Public Function InflateEntry(ByRef inStream As IO.Stream, ByRef outStream As IO.Stream, Optional iIndex As Integer = 0) _
        As String
        'Inflates the incoming stream to the outgoing stream, will return
        'the name of the zipentry

        Dim iCurrentIndex As Integer
        Dim objZipEntry As ZipEntry

        Try

            ' The Using block disposes the ZipInputStream even on the early Return below.
            Using inStreamZipped As New ZipInputStream(inStream)
                'we cannot close the Instream by default, when we call .Dispose() on inStreamZipped
                inStreamZipped.IsStreamOwner = False

                'Initialize the ZipEntry
                objZipEntry = Nothing
                iCurrentIndex = 0

                'Get the new item
                Do
                    objZipEntry = inStreamZipped.GetNextEntry()
                    ' Counts entries read so far. The loop stops when the count reaches iIndex or
                    ' when no entries are left.
                    iCurrentIndex += 1
                Loop Until iCurrentIndex >= iIndex OrElse
                        objZipEntry Is Nothing

                'If the object is not nothing, inflate it
                If Not objZipEntry Is Nothing Then
                    ' Inflate the stream
                    Me.InflateStream(inStreamZipped, outStream)

                    ' The input and output streams are provided by the caller,
                    ' so they are not closed here
                    Return String.Copy(objZipEntry.Name)

                End If

            End Using

        Catch ex As Exception
            Throw
        End Try

        Return Nothing

    End Function

#End Region

End Class

End Namespace
