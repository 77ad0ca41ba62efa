' Wraps another stream and forwards each Stream member to it, adding events around synchronous
' reads, writes and seeks. Read and write calls always move data, but their before and after
' events are rate-limited by CanRaiseEvent, so bytes moved between two events build up in a
' running count. When CanFork is on, the same bytes are also copied into ForkStream, and the next
' after event hands them over and then empties it. BaseStream must be set before data members are
' used, or they throw. Dispose clears it again.
Namespace WIC.Common
''' <summary>This represents the stream base class with added events.</summary>
Public Class StreamWithEvents
    Inherits IO.Stream

#Region " Constants "

    ''' <summary>
    ''' Message texts passed to the exceptions thrown when no base stream is set or a feature is
    ''' refused.
    ''' </summary>
    Private Class Constants

#Region " ERROR_MESSAGES "

        Public Const STREAM_IS_NOTHING As String = "The underlying stream has not been set."
        Public Const NET4_FEATURE As String = "This feature must be implemented for .NET 4.0"
        Public Const NOT_SUPPORTED As String = "This feature is not supported."

#End Region

    End Class

#End Region

#Region " Delegates "

    ''' <param name="bufferLength">The maximum number of bytes requested to receive from the read operation.</param>
    Public Event BeforeReadData(ByVal bufferLength As Long)

    ''' <param name="bufferLength">The maximum number of bytes requested to read from the write operation.</param>
    Public Event BeforeWriteData(ByVal bufferLength As Long)

    ''' <summary>
    ''' BeforeSeek receives the position before the move, read through Position; AfterSeek receives
    ''' the position that the base stream's Seek returned.
    ''' </summary>
    Public Event BeforeSeek(ByVal offset As Long, ByVal origin As System.IO.SeekOrigin, ByVal position As Long)

    ''' <param name="buffer">The stream data if <see cref="CanFork"/> is set to <c>True</c>, otherwise Nothing.</param>
    ''' <param name="bytesRead">The total number of bytes read from the underlying stream.</param>
    Public Event AfterReadData(ByVal buffer As Byte(), ByVal bytesRead As Long)

    ''' <param name="buffer">The stream data if <see cref="CanFork"/> is set to <c>True</c>, otherwise Nothing.</param>
    ''' <param name="bytesWritten">The total number of bytes written through the write method. This value should be the same as <paramref name="buffer"/>.Length</param>
    Public Event AfterWriteData(ByVal buffer As Byte(), ByVal bytesWritten As Long)

    Public Event AfterSeek(ByVal offset As Long, ByVal origin As System.IO.SeekOrigin, ByVal position As Long)

#End Region

    ''' <summary>
    ''' Target of every forwarded call; Nothing until BaseStream is set and again after Dispose.
    ''' </summary>
    Private mStream As System.IO.Stream = Nothing

    ''' <summary>
    ''' Minimum gap in ticks (100 ns each) between read/write events. With 0, an event fires
    ''' whenever the clock has advanced since the last one.
    ''' </summary>
    Private mEventWaitInTicks As Long = 0
    ''' <summary>
    ''' Tick count of the last permitted event; starting at 0 lets the first call raise events
    ''' unless the wait is larger than the current tick count.
    ''' </summary>
    Private mLastTicks As Long = 0

    Private mCanFork As Boolean = False
    ''' <summary>
    ''' Created on first access through ForkStream; holds the bytes moved since the last after
    ''' event.
    ''' </summary>
    Private mForkStream As System.IO.MemoryStream = Nothing

    ''' <summary>
    ''' Bytes moved since the last after event, shared by reads and writes; set back to zero
    ''' whenever an after event fires.
    ''' </summary>
    Private BytesReceived As Long = 0

#Region " Properties "

    Public Overrides ReadOnly Property CanRead() As Boolean
        Get
            ' The Can* properties report False instead of throwing when no base stream is set.
            Return If(mStream Is Nothing, False, mStream.CanRead)
        End Get
    End Property

    Public Overrides ReadOnly Property CanSeek() As Boolean
        Get
            Return If(mStream Is Nothing, False, mStream.CanSeek)
        End Get
    End Property

    Public Overrides ReadOnly Property CanTimeout() As Boolean
        Get
            Return If(mStream Is Nothing, False, mStream.CanTimeout)
        End Get
    End Property

    Public Overrides ReadOnly Property CanWrite() As Boolean
        Get
            Return If(mStream Is Nothing, False, mStream.CanWrite)
        End Get
    End Property

    ''' <summary>The underlying stream.</summary>
    Public Property BaseStream() As IO.Stream
        Get
            Return mStream
        End Get
        Set(ByVal value As IO.Stream)
            mStream = value
            ' Switching streams empties the fork buffer, so bytes gathered from the previous
            ' stream are not passed on with the next after event.
            If mForkStream IsNot Nothing Then
                mForkStream.Seek(0, IO.SeekOrigin.Begin)
                mForkStream.SetLength(0)
            End If
        End Set
    End Property

    Public Property EventWaitInTicks() As Long
        Get
            Return mEventWaitInTicks
        End Get
        Set(ByVal value As Long)
            mEventWaitInTicks = value
        End Set
    End Property

    ''' <summary>Gets or sets a value that specifies if the stream should be returned back through the after events.</summary>
    ''' <value>A <see cref="Boolean"/> value that specifies if data on the stream should be returned back through the after events.</value>
    ''' <remarks>If <c>False</c>, Nothing will be provided for the <c>buffer</c> parameter of the after events. Instead, a <c>Long</c> value indicating the number of bytes received is provided for the <c>bytesRead</c>/<c>bytesWritten</c> parameter of the after events.</remarks>
    Public Property CanFork() As Boolean
        Get
            Return mCanFork
        End Get
        Set(ByVal value As Boolean)
            mCanFork = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing while CanFork is False. Turning CanFork off does not empty a buffer that
    ''' already exists.
    ''' </summary>
    Public ReadOnly Property ForkStream() As System.IO.MemoryStream
        Get
            If CanFork Then
                If mForkStream Is Nothing Then
                    mForkStream = New IO.MemoryStream
                End If
                Return mForkStream
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Reading this property has a side effect: a True result records the current time, using up
    ''' the slot. Example: with a one-second wait (10,000,000 ticks), calls at 0.3, 0.6, 0.9 and 1.2
    ''' seconds after an event see gaps of 0.3, 0.6 and 0.9 (False), then 1.2 (True).
    ''' </summary>
    Private ReadOnly Property CanRaiseEvent() As Boolean
        Get
            Dim CurrentTime As Long = Now.Ticks

            If CurrentTime - mLastTicks > EventWaitInTicks Then
                mLastTicks = Now.Ticks
                Return True
            End If

            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property Length() As Long
        Get
            ' Length, Position and most data members throw ObjectDisposedException when no stream
            ' is set. The timeouts throw InvalidOperationException, and EndRead, EndWrite and
            ' Flush throw IOException.
            If mStream Is Nothing Then
                Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
            Else
                Return mStream.Length
            End If
        End Get
    End Property

    Public Overrides Property Position() As Long
        Get
            If mStream Is Nothing Then
                Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
            Else
                Return mStream.Position
            End If
        End Get
        Set(ByVal value As Long)
            ' Setting Position goes through Seek, so it raises BeforeSeek and AfterSeek as well.
            Seek(value, System.IO.SeekOrigin.Begin)
        End Set
    End Property

    Public Overrides Property ReadTimeout() As Integer
        Get
            If mStream Is Nothing Then
                Throw New InvalidOperationException(Constants.STREAM_IS_NOTHING)
            Else
                Return mStream.ReadTimeout
            End If
        End Get
        Set(ByVal value As Integer)
            If mStream Is Nothing Then
                Throw New InvalidOperationException(Constants.STREAM_IS_NOTHING)
            Else
                mStream.ReadTimeout = value
            End If
        End Set
    End Property

    Public Overrides Property WriteTimeout() As Integer
        Get
            If mStream Is Nothing Then
                Throw New InvalidOperationException(Constants.STREAM_IS_NOTHING)
            Else
                Return mStream.WriteTimeout
            End If
        End Get
        Set(ByVal value As Integer)
            If mStream Is Nothing Then
                Throw New InvalidOperationException(Constants.STREAM_IS_NOTHING)
            Else
                mStream.WriteTimeout = value
            End If
        End Set
    End Property

#End Region

#Region " Methods Implemented "

    ''' <summary>
    ''' Asynchronous reads and writes go straight to the base stream: no events, no counting and no
    ''' fork copy.
    ''' </summary>
    Public Overrides Function BeginRead(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer, ByVal callback As AsyncCallback, ByVal state As Object) As IAsyncResult
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            Return mStream.BeginRead(buffer, offset, count, callback, state)
        End If
    End Function

    Public Overrides Function BeginWrite(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer, ByVal callback As AsyncCallback, ByVal state As Object) As IAsyncResult
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            Return mStream.BeginWrite(buffer, offset, count, callback, state)
        End If
    End Function

    ''' <summary>
    ''' Closes only the base stream; the reference stays set.
    ''' </summary>
    Public Overrides Sub Close()
        If mStream IsNot Nothing Then
            mStream.Close()
        End If
    End Sub

    Public Overrides Function CreateObjRef(ByVal requestedType As System.Type) As System.Runtime.Remoting.ObjRef
        If mStream Is Nothing Then
            Return Nothing
        Else
            Return mStream.CreateObjRef(requestedType)
        End If
    End Function

    Protected Overrides Function CreateWaitHandle() As System.Threading.WaitHandle
        ' Wait handles are refused outright rather than taken from the base stream.
        Throw New NotSupportedException(Constants.NOT_SUPPORTED)
    End Function

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only drops the reference. The base stream is closed through Close, not here. Later calls
        ' then behave as if no stream was set.
        If mStream IsNot Nothing Then
            mStream = Nothing
        End If
    End Sub

    Public Overrides Function EndRead(ByVal asyncResult As IAsyncResult) As Integer
        If mStream Is Nothing Then
            Throw New IO.IOException(Constants.STREAM_IS_NOTHING)
        Else
            Return mStream.EndRead(asyncResult)
        End If
    End Function

    Public Overrides Sub EndWrite(ByVal asyncResult As IAsyncResult)
        If mStream Is Nothing Then
            Throw New IO.IOException(Constants.STREAM_IS_NOTHING)
        Else
            mStream.EndWrite(asyncResult)
        End If
    End Sub

    Public Overrides Sub Flush()
        If mStream Is Nothing Then
            Throw New IO.IOException(Constants.STREAM_IS_NOTHING)
        Else
            mStream.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Compares obj with the underlying stream, not with another wrapper. A wrapper is always equal
    ''' to itself. With no stream set, only Nothing and the wrapper itself are equal.
    ''' </summary>
    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        If obj Is Me Then Return True
        If obj Is Nothing AndAlso mStream Is Nothing Then
            Return True
        ElseIf obj IsNot Nothing AndAlso mStream Is Nothing Then
            Return False
        ElseIf obj Is Nothing AndAlso mStream IsNot Nothing Then
            Return False
        Else
            ' Comparison is delegated to the base stream, so a wrapper compares equal to the very
            ' stream it wraps.
            Return mStream.Equals(obj)
        End If
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return MyBase.GetHashCode()
    End Function

    'This method can be used to extend the lifetime of a remoting object beyond the default Common Language Runtime (CLR) specified time.
    Public Overrides Function InitializeLifetimeService() As Object
        Return MyBase.InitializeLifetimeService()
    End Function

    Public Overrides Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            ' CanFork and CanRaiseEvent are sampled once, so the before and after events of one
            ' call follow the same decision. Sampling CanRaiseEvent also uses up the time slot.
            Dim RelayData As Boolean = CanFork
            Dim EventOK As Boolean = CanRaiseEvent
            Dim BytesRead As Integer = 0

            ' Reports the pending count plus the requested count. Example: 300 bytes gathered
            ' since the last event and count 100 gives 400.
            If EventOK Then RaiseEvent BeforeReadData(BytesReceived + count)

            BytesRead = mStream.Read(buffer, offset, count)

            BytesReceived += BytesRead

            ' Copies only the bytes actually read, starting at offset, so a short read at the end
            ' of the stream adds only what arrived.
            If RelayData Then ForkStream.Write(buffer, offset, BytesRead)

            If EventOK Then
                If RelayData Then
                    ForkStream.Flush()
                    ' The array carries every byte since the last event, possibly from several
                    ' calls. Example: three 100-byte reads where only the third may raise events
                    ' deliver 300 bytes.
                    RaiseEvent AfterReadData(ForkStream.ToArray, ForkStream.Length)

                    ' Empties the fork buffer so the next event starts from zero; the count is
                    ' reset below.
                    ForkStream.Seek(0, IO.SeekOrigin.Begin)
                    ForkStream.SetLength(0)
                Else
                    ' Without forking, only the running count is passed on.
                    RaiseEvent AfterReadData(Nothing, BytesReceived)
                End If

                BytesReceived = 0
            End If

            Return BytesRead
        End If
    End Function

    Public Overrides Function ReadByte() As Integer
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            Dim RelayData As Boolean = CanFork
            Dim EventOK As Boolean = CanRaiseEvent
            Dim DataByte As Integer = 0

            ' Same flow as Read, for a single byte.
            If EventOK Then RaiseEvent BeforeReadData(BytesReceived + 1)

            DataByte = mStream.ReadByte

            ' A result of -1 (end of stream) adds nothing to the count and is not forked, but
            ' events may still fire.
            BytesReceived += If(DataByte = -1, 0, 1)

            ' The mask keeps the value within 0 to 255 before CByte.
            If RelayData AndAlso DataByte <> -1 Then ForkStream.WriteByte(CByte(DataByte And &HFF))

            If EventOK Then
                If RelayData Then
                    ForkStream.Flush()
                    RaiseEvent AfterReadData(ForkStream.ToArray, ForkStream.Length)

                    ForkStream.Seek(0, IO.SeekOrigin.Begin)
                    ForkStream.SetLength(0)
                Else
                    RaiseEvent AfterReadData(Nothing, BytesReceived)
                End If

                BytesReceived = 0
            End If

            Return DataByte
        End If
    End Function

    Public Overrides Function Seek(ByVal offset As Long, ByVal origin As System.IO.SeekOrigin) As Long
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            Dim ReturnValue As Long

            ' Seek events are not rate-limited: every seek raises both.
            RaiseEvent BeforeSeek(offset, origin, Position)

            ReturnValue = mStream.Seek(offset, origin)

            RaiseEvent AfterSeek(offset, origin, ReturnValue)

            Return ReturnValue
        End If
    End Function

    Public Overrides Sub SetLength(ByVal value As Long)
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            ' Changing the length raises no events and does not touch the count.
            mStream.SetLength(value)
        End If
    End Sub

    Public Overrides Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            Dim RelayData As Boolean = CanFork
            Dim EventOK As Boolean = CanRaiseEvent

            ' Same flow as Read, except that the full requested count is added. If the base Write
            ' throws, nothing is counted or forked and no after event fires.
            If EventOK Then RaiseEvent BeforeWriteData(BytesReceived + count)

            mStream.Write(buffer, offset, count)

            BytesReceived += count

            If RelayData Then ForkStream.Write(buffer, offset, count)

            If EventOK Then
                If RelayData Then
                    ForkStream.Flush()
                    RaiseEvent AfterWriteData(ForkStream.ToArray, ForkStream.Length)

                    ForkStream.Seek(0, IO.SeekOrigin.Begin)
                    ForkStream.SetLength(0)
                Else
                    RaiseEvent AfterWriteData(Nothing, BytesReceived)
                End If

                BytesReceived = 0
            End If
        End If
    End Sub

    Public Overrides Sub WriteByte(ByVal value As Byte)
        If mStream Is Nothing Then
            Throw New ObjectDisposedException(Constants.STREAM_IS_NOTHING)
        Else
            Dim RelayData As Boolean = CanFork
            Dim EventOK As Boolean = CanRaiseEvent

            ' Single-byte form of Write.
            If EventOK Then RaiseEvent BeforeWriteData(BytesReceived + 1)

            mStream.WriteByte(value)

            BytesReceived += 1

            If RelayData Then ForkStream.WriteByte(value)

            If EventOK Then
                If RelayData Then
                    ForkStream.Flush()
                    RaiseEvent AfterWriteData(ForkStream.ToArray, ForkStream.Length)

                    ForkStream.Seek(0, IO.SeekOrigin.Begin)
                    ForkStream.SetLength(0)
                Else
                    RaiseEvent AfterWriteData(Nothing, BytesReceived)
                End If

                BytesReceived = 0
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
