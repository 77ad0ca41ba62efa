' Runs a text-command server that drives EZTwain scanning on behalf of another process and answers
' each command with a single console line. ProcessInput tokenizes a line and picks a verb. For the
' Call verb, PerformCall maps the function name to a Calls value, turns the Base64 parameter token
' back into an object array and hands both to ExecuteCall. ExecuteCall runs the handler registered
' in mCall while a watchdog thread counts elapsed time on the shared message-pump form. Images
' cross the process boundary only as integer indexes into mDIB, where each image is kept as the
' bytes EZTwain wrote, so handlers reload a native handle and free it within the same call.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Every reply starts with a Response name: a bare "ACK" or "NACK", or the name followed by a tab
''' and a Base64 BinaryFormatter payload holding an object array of return values or of the
''' exception.
''' </summary>
Public Class EZTwainIPC

  ''' <summary>
  ''' The names themselves are printed as the reply status, so renaming a member changes the wire
  ''' protocol.
  ''' </summary>
  Private Enum Response
    ACK 'Acknowledged
    NACK 'Error; unacknowledged
  End Enum

  ''' <summary>
  ''' Verbs are parsed from the first token with case ignored, so "CALL", "call" and "Call" all
  ''' select Call.
  ''' </summary>
  Private Enum Verbs
    [Call] 'EncodedCall
    List 'Provides list of functions
    Quit 'Stops application
  End Enum

  ''' <summary>
  ''' Holds the regular expression that ParseInput uses to split a command line into tokens.
  ''' </summary>
  Private Class Patterns

    'USAGE:
    '
    '  Match match = Regex.Match(string, pattern)
    '  while(match.Value.Length > 0) {...}
    '
    Public Const cmd = "(\S+)" '                                            \S+ = non-whitespaces match
  End Class

  'A call's parameters are read back only as the plain values a client sends: an object array of
  '  strings, numbers, booleans and byte arrays.
  Private Class ParameterBinder
    Inherits Runtime.Serialization.SerializationBinder

    ''' <summary>
    ''' Resolves each type named in a parameter payload against a fixed set of types. Any other type
    ''' stops deserialization with an exception, which keeps calls limited to plain values.
    ''' </summary>
    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
      For Each allowed As Type In New Type() {GetType(Object()), GetType(String), GetType(Integer), GetType(Long), GetType(Double), GetType(Boolean), GetType(Byte())}
        ' The assembly is compared by simple name only, so a payload written under another
        ' assembly version still binds to the same allowed type.
        If allowed.FullName = typeName AndAlso allowed.Assembly.GetName().Name = New Reflection.AssemblyName(assemblyName).Name Then
          Return allowed
        End If
      Next
      ' BinaryDeserialize does not catch this, so a rejected payload propagates out of PerformCall
      ' and ProcessInput.
      Throw New Runtime.Serialization.SerializationException("Type " & typeName & " is not a call parameter.")
    End Function
  End Class

  ''' <summary>
  ''' Member names are the function names clients type after "call" and the names "list call"
  ''' prints. The numbers are the keys of mCall, so a new member needs a matching handler and
  ''' registration in New, or ExecuteCall answers that it is not implemented.
  ''' </summary>
  Private Enum Calls
    AbortAllPendingXfers = 0
    Acquire = 1
    AcquireToFilename = 2
    CloseSource = 3
    CloseSourceManager = 4
    ConvertToUniversalTiff = 5

    DIB_BitsPerPixel = 6
    DIB_ConvertToFormat = 7
    DIB_Free = 8
    DIB_PixelType = 9
    DIB_Resample = 10
    DIB_SmartThreshold = 11
    DIB_WriteToFilename = 12
    DIB_XResolution = 13
    DIB_YResolution = 14

    DisableParent = 15
    DisableSource = 16
    EnableSource = 17
    EnableDuplex = 18
    EndMultipageFile = 19
    EndXfer = 20
    GetDuplexSupport = 21
    IsCapAvailable = 22
    IsDone = 23
    IsFeederLoaded = 24
    IsTiffAvailable = 25
    LastErrorCode = 26
    LoadSourceManager = 27
    LogFile = 28
    Mgr = 29
    OpenDefaultSource = 30
    OpenSource = 31
    OpenSourceManager = 32
    ReportLastError = 33
    Reset = 34
    SelectFeeder = 35
    SetApplicationKey = 36
    SetAppTitle = 37
    SetAutoBright = 38

    SetAutoCrop = 39
    SetAutoDeskew = 40
    SetAutoFeed = 41
    SetAutoScan = 42
    SetBitDepth = 43
    SetCapBool = 44
    SetFileAppendFlag = 45
    SetHideUI = 46
    SetIndicators = 47
    SetJpegQuality = 48
    SetLightPath = 49
    SetLogFolder = 50
    SetPaperSize = 51
    SetPixelType = 52
    SetResolution = 53
    SetTiffCompression = 54
    SetUnits = 55
    SetWindowPosition = 56
    SetXferCount = 57

    Shutdown = 58
    State = 59
    SuppressErrorMessages = 60
    UnloadSourceManager = 61
    UniversalLicense = 62
  End Enum

  ''' <summary>
  ''' Shape of every registered handler. The Boolean it returns becomes ExecuteCall's result, and
  ''' each handler shown returns it from Ack.
  ''' </summary>
  Private Delegate Function TwainDelegate(ByVal Args() As Object) As Boolean

  ''' <summary>
  ''' Slot 0 of mDIB is reserved for "no image", so an index of 0 sent to or returned by a client
  ''' means nothing is stored.
  ''' </summary>
  Private Const NULL_INDEX As Integer = 0
  ''' <summary>
  ''' Watchdog limits in milliseconds. Ordinary calls get 7000. Acquire calls get 7000 + 103000 +
  ''' 1500 = 111500.
  ''' </summary>
  Private Const DEFAULT_TIME_OUT As Integer = 7000
  Private Const ACQUIRE_TIME_OUT As Integer = 103000
  ''' <summary>
  ''' Pause after an acquire so the pump form can hide before the reply is written. Acquire skips it
  ''' when a feeder is selected.
  ''' </summary>
  Private Const ACQUIRE_FINISHED_WAIT As Integer = 1500
  ''' <summary>
  ''' Sleep interval of the watchdog loop, also the amount it adds to the pump's ExecutionTime on
  ''' each pass.
  ''' </summary>
  Private Const WATCH_WAIT As Integer = 250

  ''' <summary>
  ''' Maps each Calls value to its handler. It is filled once in New and only read afterwards.
  ''' </summary>
  Private mCall As Dictionary(Of Integer, TwainDelegate)
  ''' <summary>
  ''' Image store keyed by consecutive indexes starting at 0. Freed images keep their key with a
  ''' Nothing value, so Count always equals the next index AddDIB hands out.
  ''' </summary>
  Private mDIB As Dictionary(Of Integer, Byte())
  ''' <summary>
  ''' Set by SelectFeeder and read by Acquire to decide whether to wait after acquiring.
  ''' </summary>
  Private mFeederSelected As Boolean = False
  ''' <summary>
  ''' Last pixel type given through SetPixelType. AcquireToFilename applies it again before each
  ''' acquire.
  ''' </summary>
  Private mPixelType As Integer = 0
  ''' <summary>
  ''' Hidden form whose window handle is the owner passed to the source manager, the source and the
  ''' acquire calls. Its ExecutionTime and Executing properties are shared with the watchdog thread.
  ''' </summary>
  Private WithEvents mPump As EZTwainMessagePump

  ''' <summary>
  ''' Builds the dispatch table, reserves image slot 0 and creates the pump form. All of this must
  ''' be in place before the first ProcessInput.
  ''' </summary>
  Public Sub New()
    Me.mCall = New Dictionary(Of Integer, TwainDelegate)
    Me.mCall.Add(Calls.AbortAllPendingXfers, AddressOf Me.AbortAllPendingXfers)
    Me.mCall.Add(Calls.Acquire, AddressOf Me.Acquire)
    Me.mCall.Add(Calls.AcquireToFilename, AddressOf Me.AcquireToFilename)
    Me.mCall.Add(Calls.CloseSource, AddressOf Me.CloseSource)
    Me.mCall.Add(Calls.CloseSourceManager, AddressOf Me.CloseSourceManager)
    Me.mCall.Add(Calls.ConvertToUniversalTiff, AddressOf Me.ConvertToUniversalTiff)

    Me.mCall.Add(Calls.DIB_BitsPerPixel, AddressOf Me.DIB_BitsPerPixel)
    Me.mCall.Add(Calls.DIB_ConvertToFormat, AddressOf Me.DIB_ConvertToFormat)
    Me.mCall.Add(Calls.DIB_Free, AddressOf Me.DIB_Free)
    Me.mCall.Add(Calls.DIB_PixelType, AddressOf Me.DIB_PixelType)
    Me.mCall.Add(Calls.DIB_Resample, AddressOf Me.DIB_Resample)
    Me.mCall.Add(Calls.DIB_SmartThreshold, AddressOf Me.DIB_SmartThreshold)
    Me.mCall.Add(Calls.DIB_WriteToFilename, AddressOf Me.DIB_WriteToFilename)
    Me.mCall.Add(Calls.DIB_XResolution, AddressOf Me.DIB_XResolution)
    Me.mCall.Add(Calls.DIB_YResolution, AddressOf Me.DIB_YResolution)

    Me.mCall.Add(Calls.DisableParent, AddressOf Me.DisableParent)
    Me.mCall.Add(Calls.DisableSource, AddressOf Me.DisableSource)
    Me.mCall.Add(Calls.EnableSource, AddressOf Me.EnableSource)
    Me.mCall.Add(Calls.EnableDuplex, AddressOf Me.EnableDuplex)
    Me.mCall.Add(Calls.EndMultipageFile, AddressOf Me.EndMultipageFile)
    Me.mCall.Add(Calls.EndXfer, AddressOf Me.EndXfer)
    Me.mCall.Add(Calls.GetDuplexSupport, AddressOf Me.GetDuplexSupport)
    Me.mCall.Add(Calls.IsCapAvailable, AddressOf Me.IsCapAvailable)
    Me.mCall.Add(Calls.IsDone, AddressOf Me.IsDone)
    Me.mCall.Add(Calls.IsFeederLoaded, AddressOf Me.IsFeederLoaded)
    Me.mCall.Add(Calls.IsTiffAvailable, AddressOf Me.IsTiffAvailable)
    Me.mCall.Add(Calls.LastErrorCode, AddressOf Me.LastErrorCode)
    Me.mCall.Add(Calls.LoadSourceManager, AddressOf Me.LoadSourceManager)
    Me.mCall.Add(Calls.LogFile, AddressOf Me.LogFile)
    Me.mCall.Add(Calls.Mgr, AddressOf Me.Mgr)
    Me.mCall.Add(Calls.OpenDefaultSource, AddressOf Me.OpenDefaultSource)
    Me.mCall.Add(Calls.OpenSource, AddressOf Me.OpenSource)
    Me.mCall.Add(Calls.OpenSourceManager, AddressOf Me.OpenSourceManager)
    Me.mCall.Add(Calls.ReportLastError, AddressOf Me.ReportLastError)
    Me.mCall.Add(Calls.Reset, AddressOf Me.Reset)
    Me.mCall.Add(Calls.SelectFeeder, AddressOf Me.SelectFeeder)
    Me.mCall.Add(Calls.SetApplicationKey, AddressOf Me.SetApplicationKey)
    Me.mCall.Add(Calls.SetAppTitle, AddressOf Me.SetAppTitle)
    Me.mCall.Add(Calls.SetAutoBright, AddressOf Me.SetAutoBright)
    Me.mCall.Add(Calls.SetAutoCrop, AddressOf Me.SetAutoCrop)
    Me.mCall.Add(Calls.SetAutoDeskew, AddressOf Me.SetAutoDeskew)
    Me.mCall.Add(Calls.SetAutoFeed, AddressOf Me.SetAutoFeed)
    Me.mCall.Add(Calls.SetAutoScan, AddressOf Me.SetAutoScan)
    Me.mCall.Add(Calls.SetBitDepth, AddressOf Me.SetBitDepth)
    Me.mCall.Add(Calls.SetCapBool, AddressOf Me.SetCapBool)
    Me.mCall.Add(Calls.SetFileAppendFlag, AddressOf Me.SetFileAppendFlag)
    Me.mCall.Add(Calls.SetHideUI, AddressOf Me.SetHideUI)
    Me.mCall.Add(Calls.SetIndicators, AddressOf Me.SetIndicators)
    Me.mCall.Add(Calls.SetJpegQuality, AddressOf Me.SetJpegQuality)
    Me.mCall.Add(Calls.SetLightPath, AddressOf Me.SetLightPath)
    Me.mCall.Add(Calls.SetLogFolder, AddressOf Me.SetLogFolder)
    Me.mCall.Add(Calls.SetPaperSize, AddressOf Me.SetPaperSize)
    Me.mCall.Add(Calls.SetPixelType, AddressOf Me.SetPixelType)
    Me.mCall.Add(Calls.SetResolution, AddressOf Me.SetResolution)
    Me.mCall.Add(Calls.SetTiffCompression, AddressOf Me.SetTiffCompression)
    Me.mCall.Add(Calls.SetUnits, AddressOf Me.SetUnits)
    Me.mCall.Add(Calls.SetWindowPosition, AddressOf Me.SetWindowPosition)
    Me.mCall.Add(Calls.SetXferCount, AddressOf Me.SetXferCount)
    Me.mCall.Add(Calls.Shutdown, AddressOf Me.Shutdown)
    Me.mCall.Add(Calls.State, AddressOf Me.State)
    Me.mCall.Add(Calls.SuppressErrorMessages, AddressOf Me.SuppressErrorMessages)
    Me.mCall.Add(Calls.UniversalLicense, AddressOf Me.UniversalLicense)
    Me.mCall.Add(Calls.UnloadSourceManager, AddressOf Me.UnloadSourceManager)

    ' The Nothing entry at key 0 makes the first stored image get index 1 and lets GetDIB treat
    ' index 0 as empty.
    Me.mDIB = New Dictionary(Of Integer, Byte())
    Me.mDIB.Add(EZTwainIPC.NULL_INDEX, Nothing)

    Me.mPump = New EZTwainMessagePump()

    'This one-time request to show and hide the message pump works around a
    '  forms app intercepting the message pump's visibility events...
    Me.mPump.Show()
    Me.mPump.Hide()

  End Sub

#Region "Invoke Form Functions Here..."

  ''' <summary>
  ''' Writes an ACK reply and returns True. Arguments become a serialized object array, so Ack(True)
  ''' sends "ACK", a tab and the Base64 of an array holding True.
  ''' </summary>
  Private Shared Function Ack(ParamArray Value() As Object) As Boolean
    'one parameter is common, but any variation could be used at design time.
    If Value Is Nothing OrElse Value.Length = 0 Then
      ' Reached only when a caller passes no values. Every handler shown passes at least one.
      Console.WriteLine([Enum].GetName(GetType(Response), Response.ACK))
      Return True
    Else
      Console.WriteLine([Enum].GetName(GetType(Response), Response.ACK) & ControlChars.Tab & EZTwainIPC.BinarySerialize(Value))
      Return True
    End If
  End Function

  ''' <summary>
  ''' Copies a native image into the store and returns its new index. A null handle or a zero-size
  ''' write returns NULL_INDEX instead. The caller keeps ownership of hDIB and must still free it.
  ''' </summary>
  Private Function AddDIB(ByVal hDIB As IntPtr) As Integer
    Const bffr As Integer = EZTwainIPC.NULL_INDEX

    ' The index is taken before the add. For example, with slot 0 and two images stored, Count is
    ' 3 and the new image gets index 3.
    Dim Index As Integer = Me.mDIB.Count
    Dim imgSize As Integer

    If Not hDIB = IntPtr.Zero Then
      ' A first write with a length of zero is used only for its result, the byte count needed to
      ' size the array.
      imgSize = EZTwain.DIB_WriteToBuffer(hDIB, bffr, EZTwainIPC.NULL_INDEX, EZTwainIPC.NULL_INDEX)
      If imgSize > 0 Then
        Dim img(imgSize - 1) As Byte
        ' The second write fills the array that was just sized, starting at its first element.
        EZTwain.DIB_WriteToBuffer(hDIB, bffr, img(0), imgSize)
        Me.mDIB.Add(Index, img)
      Else
        Index = EZTwainIPC.NULL_INDEX
      End If
    Else
      Index = EZTwainIPC.NULL_INDEX
    End If

    Return Index

  End Function

  ''' <summary>
  ''' Turns a Base64 parameter token back into an object graph. Every type in it must pass
  ''' ParameterBinder. Bad Base64 or a rejected type throws to the caller.
  ''' </summary>
  Private Shared Function BinaryDeserialize(ByVal value As String) As Object
    Dim formatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = Nothing
    Try
      formatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
      formatter.Binder = New ParameterBinder()
      Using memoryStream As New MemoryStream(Convert.FromBase64String(value))
        Return formatter.Deserialize(memoryStream)
      End Using
    Finally
      formatter = Nothing
    End Try
  End Function

  ''' <summary>
  ''' Packs the values as one object array and returns it as Base64 so the reply stays on one
  ''' console line with no whitespace.
  ''' </summary>
  Private Shared Function BinarySerialize(ByVal ParamArray value() As Object) As String
    Dim formatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter = Nothing
    Try
      formatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
      Using memStream As New MemoryStream()
        formatter.Serialize(memStream, value)
        memStream.Position() = 0
        Return Convert.ToBase64String(memStream.ToArray)
      End Using
    Finally
      formatter = Nothing
    End Try
  End Function

  ''' <summary>
  ''' Runs one registered handler under a watchdog. Exceptions from a handler, including missing or
  ''' wrongly typed Args, are caught and sent as a NACK carrying the exception, so the result is
  ''' True for every reply.
  ''' </summary>
  Private Function ExecuteCall(ByVal CallName As Calls, ByVal ParamArray Args() As Object) As Boolean
    Try
      If Me.mCall.ContainsKey(CallName) Then
        Dim timeOut As Integer = EZTwainIPC.DEFAULT_TIME_OUT

        ' Acquire calls show the pump form, zero its elapsed time and mark it executing before the
        ' driver takes over, and they get the longer timeout.
        If CallName = Calls.Acquire OrElse
           CallName = Calls.AcquireToFilename Then
          Me.mPump.BringToFront()
          Me.mPump.ExecutionTime = 0L
          Me.mPump.Executing = True
          Application.DoEvents() 'Brute-force way to make message pump visible
          timeOut += EZTwainIPC.ACQUIRE_TIME_OUT + EZTwainIPC.ACQUIRE_FINISHED_WAIT
        End If

        Dim watch As Thread = Nothing
        Dim rtn As Boolean = False
        Try
          watch = New Thread(AddressOf EZTwainIPC.WatchExecuteCall)
          ' The watchdog gets the pump and the timeout in one object array because a parameterized
          ' thread start takes a single object.
          watch.Start(New Object() {Me.mPump, timeOut})
          rtn = Me.mCall(CallName).Invoke(Args)
        Finally
          ' Cleared before the watchdog is stopped, so a watchdog still waking up sees the call as
          ' finished and does not end the process.
          Me.mPump.Executing = False
          If Not watch Is Nothing Then
            Try
              watch.Abort()
            Catch ex As Exception
            End Try
          End If
        End Try
        Return rtn
      Else
        ' Reached for a Calls value with no handler, for example when the function name was given
        ' as a number such as "99", which Enum.Parse accepts.
        Return EZTwainIPC.NAck(New System.NotImplementedException("Function call " & [Enum].GetName(GetType(Calls), CallName) & " is not implemented."))
      End If
    Catch ex As Exception
      Return EZTwainIPC.NAck(ex)
    End Try
  End Function

  ''' <summary>
  ''' Runs on its own thread. It advances the pump's ExecutionTime by 250 on every pass and hides
  ''' the pump through BeginInvoke on the form's thread once at least 500 has elapsed. After passing
  ''' the timeout it ends the process if the call is still running and EZTwain reports that it is
  ''' blocked. With 7000 and a start at 0, the loop stops after 29 passes, at 7250.
  ''' </summary>
  Private Shared Sub WatchExecuteCall(ByVal args() As Object)
    'Stops application if a call is blocking for too long...
    Dim pump As EZTwainMessagePump = DirectCast(args(0), EZTwainMessagePump)
    ' The boxed timeout is widened to Long so it can be compared with ExecutionTime.
    Dim timeOut As Long = args(1)
    Do
      Thread.Sleep(EZTwainIPC.WATCH_WAIT)
      pump.ExecutionTime = pump.ExecutionTime + EZTwainIPC.WATCH_WAIT
      If pump.Visible AndAlso pump.ExecutionTime >= 500 Then
        pump.BeginInvoke(New MethodInvoker(AddressOf pump.Hide))
      End If
    Loop Until pump.ExecutionTime > timeOut
    If pump.Executing Then
      ' If the call is still executing but EZTwain is not blocked, the thread just returns, and
      ' the call goes on with no further time limit.
      If EZTwain.Blocked Then
        EZTwainIPC.NAck(New TimeoutException("The function call has timed out."))
        ' The NACK is written before the one-second pause, and End then terminates the whole
        ' process, not just this thread.
        Thread.Sleep(1000)
        End
      End If
    End If
  End Sub

  ''' <summary>
  ''' Makes a new native handle from the stored bytes of an image. Each caller owns the result and
  ''' frees it. An index that is out of range, is 0 or was freed gives IntPtr.Zero, which the
  ''' handlers still pass on to EZTwain.
  ''' </summary>
  Private Function GetDIB(ByVal index As Integer) As IntPtr
    If 0 <= index AndAlso index < Me.mDIB.Count Then
      If Not Me.mDIB(index) Is Nothing Then
        ' The buffer is passed from its first element along with its length, the same byte array
        ' that AddDIB filled.
        Return EZTwain.DIB_LoadFromBuffer(Me.mDIB(index)(0), Me.mDIB(index).Length)
      Else
        Return IntPtr.Zero
      End If
    Else
      Return IntPtr.Zero
    End If
  End Function

  ''' <summary>
  ''' Writes a NACK reply and returns True like Ack. With an exception, the payload is an object
  ''' array that holds the exception, so the client can rebuild it.
  ''' </summary>
  Private Shared Function NAck(Optional ByVal ex As Exception = Nothing) As Boolean
    If ex Is Nothing Then
      Console.WriteLine([Enum].GetName(GetType(Response), Response.NACK))
      Return True
    Else
      Console.WriteLine([Enum].GetName(GetType(Response), Response.NACK) & ControlChars.Tab & EZTwainIPC.BinarySerialize(ex))
      Return True
    End If
  End Function

#End Region

#Region "Inter-Process Communication"

  ''' <summary>
  ''' Splits a command line into its runs of non-whitespace. "call OpenSource AAEAAAD/////" gives
  ''' three tokens. A Base64 parameter never contains spaces, so it stays one token.
  ''' </summary>
  Private Function ParseInput(ByVal input As String) As String()
    ' Concatenating with String.Empty turns Nothing into an empty string, which produces no
    ' tokens.
    input = (String.Empty & input).Trim()
    Dim matches As MatchCollection = Regex.Matches(input, Patterns.cmd)
    Dim tokens() As String = New String() {}
    For Each m As Match In matches
      If m.Value.Length > 0 Then
        ' The array grows by one for each token. This is fine for the short command lines expected
        ' here.
        ReDim Preserve tokens(0 To tokens.Length)
        tokens(tokens.Length - 1) = m.Value
      End If
    Next
    Return tokens
  End Function

  Private Function PerformCall(ByVal s() As String) As Boolean
    'EXAMPLE CALL SYNTAX:
    '
    '  s[0] = call          eg 'execute'
    '  s[1] = function      eg 'OpenSource'
    '  s[2] = params        eg 'tokens=[ 1, 'MyScanner', "2"]'
    '
    'EXAMPLE CALL:
    '
    '  call OpenSource [ 1, "MyScanner", "2" ]
    '
    '  resolves to...
    '
    '    OpenSource(1, "MyScanner", "2")
    '
    Dim funName As String = Nothing
    Dim params As String = Nothing
    ' Integer.MinValue marks "no function found", both when the name is missing and when
    ' Enum.Parse rejects it.
    Dim funIndex As Integer = Integer.MinValue
    Dim args As Object() = Nothing

    ' s(0) is the verb, already known to be Call. The function name is the second token, and
    ' without one the reply is "not specified".
    If Not s Is Nothing AndAlso s.Count > 1 Then

      funName = (String.Empty & s(1)).Trim()

      Try
        ' The name is matched with case ignored, and a numeric string is accepted as its value.
        ' For example "acquire" and "1" both give Calls.Acquire.
        funIndex = [Enum].Parse(GetType(Calls), funName, True)
      Catch ex As Exception
        funIndex = Integer.MinValue
      End Try

    End If

    If funIndex = Integer.MinValue Then
      'IsNullOrEmpty or not exists
      If funName Is Nothing OrElse funName.Length = 0 Then
        Return EZTwainIPC.NAck(New System.EntryPointNotFoundException("Function name was not specified."))
      Else
        Return EZTwainIPC.NAck(New System.EntryPointNotFoundException("Function call " & funName & " does not exist."))
      End If
    End If

    'otherwise has index, check if has params...
    If Not s Is Nothing AndAlso s.Count > 2 Then
      'Ignore first two, concatenate remaining to form serialized object collection
      params = (String.Empty & s(2)).Trim()
      If Not params Is Nothing AndAlso params.Length > 0 Then
        ' Only the third token is used. Tokens after it are ignored. The payload has to
        ' deserialize to an object array to fill args, and with no third token args stays Nothing.
        args = EZTwainIPC.BinaryDeserialize(params)
      End If
    End If

    ' Handlers index into Args directly, so a call that needs parameters but arrives without any
    ' ends in a NACK from ExecuteCall's catch.
    Return Me.ExecuteCall(funIndex, args)

  End Function

  ''' <summary>
  ''' Entry point for one input line. Its result is True after any ACK or NACK, and False only after
  ''' Quit, so that value is what marks a quit request.
  ''' </summary>
  Public Function ProcessInput(ByVal input As String) As Boolean
    Dim s() As String = Me.ParseInput(input)
    If Not s Is Nothing AndAlso s.Count > 0 Then
      'ARGS...
      Dim verb As String = (String.Empty & s(0)).ToLower()
      Dim verbIndex As Integer = Integer.MinValue
      Try
        verbIndex = [Enum].Parse(GetType(Verbs), verb, True)
      Catch ex As Exception
        verbIndex = Integer.MinValue
      End Try
      'ACTION...
      If [Enum].IsDefined(GetType(Verbs), verbIndex) Then
        Select Case verbIndex
          Case Verbs.Call
            Return Me.PerformCall(s)
          Case Verbs.List
            Return Me.ShowList(If(s.Count > 1, s(1), String.Empty))
          Case Verbs.Quit
            Return Me.Quit()
          Case Else
            Return EZTwainIPC.NAck()
        End Select
      Else
        Return EZTwainIPC.NAck()
      End If
    Else
      Return EZTwainIPC.NAck()
    End If
  End Function

  ''' <summary>
  ''' Acknowledges with a bare ACK but returns False. This is the only return value in the class
  ''' that differs from the Ack and NAck results.
  ''' </summary>
  Private Function Quit() As Boolean
    Console.WriteLine([Enum].GetName(GetType(Response), Response.ACK))
    Return False
  End Function

  ''' <summary>
  ''' Replies with ACK, a tab and the member names of the enumeration separated by single spaces,
  ''' for example "ACK\tCall List Quit".
  ''' </summary>
  Private Function ShowEnumList(ByVal enumeration As Type) As Boolean
    Dim items As Array = [Enum].GetNames(enumeration)
    Dim tokens As String = String.Empty
    For Each id As String In items
      If tokens.Length > 0 Then
        tokens += " "
      End If
      tokens += id
    Next
    Console.WriteLine([Enum].GetName(GetType(Response), Response.ACK) & ControlChars.Tab & tokens)
    Return True
  End Function

  ''' <summary>
  ''' "list" with no argument or with "list" lists the verbs, and "list call" lists the functions.
  ''' Any other word gets a bare NACK.
  ''' </summary>
  Private Function ShowList(ByVal Token As String) As Boolean
    Try
      Token = (String.Empty & Token).Trim().ToLower()
      'ARGS...
      Dim verbIndex As Integer = Integer.MinValue
      Try
        verbIndex = [Enum].Parse(GetType(Verbs), Token, True)
      Catch ex As Exception
        verbIndex = Integer.MinValue
      End Try

      ' An empty token fails Enum.Parse, so the IsNullOrEmpty test is what sends a bare "list" to
      ' the verb listing.
      If String.IsNullOrEmpty(Token) OrElse
         verbIndex = Verbs.List Then
        'list of values for Verbs enumeration
        Return Me.ShowEnumList(GetType(Verbs))

      ElseIf verbIndex = Verbs.Call Then
        'list of values for Calls enumeration
        Return Me.ShowEnumList(GetType(Calls))

      Else
        'unrecognized
        Return EZTwainIPC.NAck()

      End If

    Catch ex As Exception

      Return EZTwainIPC.NAck(ex)

    End Try
  End Function

#End Region

#Region "Defined EZTwain Calls..."

  Private Function AbortAllPendingXfers(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.AbortAllPendingXfers())
  End Function

  ''' <summary>
  ''' Acquires one image into the store and replies with its index, or 0 if the driver returned no
  ''' image. The native handle is freed in every case, because the store keeps its own byte copy.
  ''' </summary>
  Private Function Acquire(ByVal Args() As Object) As Boolean
    Dim imgIndex As Integer
    Dim imgHandle As IntPtr = IntPtr.Zero
    Try
      Try
        Me.mPump.BringToFront() 'Necessary for WIA drivers...
        imgHandle = EZTwain.Acquire(Me.mPump.Handle)
      Finally
        Me.mPump.SendToBack()
      End Try
      If Not Me.mFeederSelected Then
        'Note if feeder selected, this is done in the wait for feeder operation...
        Application.DoEvents() 'Hide message pump...
        Thread.Sleep(EZTwainIPC.ACQUIRE_FINISHED_WAIT)
      End If
      ' AddDIB copies the bytes before the Finally below frees the handle, and the returned index
      ' is the only way a client can reach the image later.
      imgIndex = Me.AddDIB(imgHandle)
      Return EZTwainIPC.Ack(imgIndex)
    Finally
      If imgHandle <> IntPtr.Zero Then
        EZTwain.DIB_Free(imgHandle)
      End If
    End Try
  End Function

  ''' <summary>
  ''' Acquires straight to a file whose name is Args(0) and replies with the integer result of the
  ''' EZTwain call, or -1 if that call threw before it returned.
  ''' </summary>
  Private Function AcquireToFilename(ByVal Args() As Object) As Boolean

    Dim r As Integer = -1
    Try
      Me.mPump.BringToFront() 'Necessary for WIA drivers...
      ' Reapplies the pixel type saved by the last SetPixelType call. Until then it is 0.
      EZTwain.SetPixelType(mPixelType)
      r = EZTwain.AcquireToFilename(Me.mPump.Handle, Args(0))
    Finally
      Me.mPump.SendToBack()
    End Try
    Application.DoEvents() 'Hide message pump...
    Thread.Sleep(EZTwainIPC.ACQUIRE_FINISHED_WAIT)
    Return EZTwainIPC.Ack(r)

  End Function

  Private Function CloseSource(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.CloseSource())
  End Function

  Private Function CloseSourceManager(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.CloseSourceManager(Me.mPump.Handle))
  End Function

  ''' <summary>
  ''' Copies each page of a source image file into a TIFF file. Any page whose resolution is above
  ''' the limit for its pixel type is resampled down first. Args are the source name, the target
  ''' name, then limits for pixel type 0, pixel type 1 and any other type. The reply is always ACK
  ''' True, and the target file exists afterwards.
  ''' </summary>
  Private Function ConvertToUniversalTiff(ByVal Args() As Object) As Boolean

    Dim imgFilename As String = Args(0)
    Dim tiffFilename As String = Args(1)
    Dim bwRes As Double = Args(2)
    Dim greyRes As Double = Args(3)
    Dim clrRes As Double = Args(4)

    Dim imgHandle As IntPtr = IntPtr.Zero
    Dim newImgHandle As IntPtr = IntPtr.Zero

    Dim k As Integer = 0
    Dim imgType As Integer = 0
    Dim imgRes As Integer

    ' Page k is loaded until DIB_LoadPage returns a null handle, so a three-page file makes four
    ' passes and the last one ends the loop.
    Do
      imgHandle = EZTwain.DIB_LoadPage(imgFilename, k)
      Try
        If imgHandle <> IntPtr.Zero Then
          Try
            imgType = EZTwain.DIB_PixelType(imgHandle)
            Select Case imgType
              ' The Double limits are converted to Integer here, so a value of 200.0 becomes 200.
              Case 0 : imgRes = bwRes
              Case 1 : imgRes = greyRes
              Case Else : imgRes = clrRes
            End Select
            ' Resampling happens only when either axis is above the limit. For example, a pixel
            ' type 1 page at 300 by 300 with a limit of 200 becomes 200 by 200, while a page at
            ' 150 by 150 is written unchanged.
            If EZTwain.DIB_XResolution(imgHandle) > imgRes OrElse
               EZTwain.DIB_YResolution(imgHandle) > imgRes Then
              'RESAMPLE...
              newImgHandle = imgHandle
              ' After this swap, newImgHandle holds the original page for the inner Finally to
              ' free, and imgHandle holds the resampled page for the outer Finally.
              imgHandle = EZTwain.DIB_Resample(newImgHandle, imgRes, imgRes)
              If imgHandle = IntPtr.Zero Then
                'On error, stay with original image handle...
                imgHandle = newImgHandle
                newImgHandle = IntPtr.Zero
              End If
            End If
            'NO RESAMPLE REQUIRED; WRITE TO FILE...
            'BitDepth = 1 forces not universal TIFF (which forces G4); unless SetTiffCompression was already called, is
            '  better just not to set the field.
            EZTwain.SetFileAppendFlag(True)
            EZTwain.SetTiffCompression(EZTwain.DIB_PixelType(imgHandle), 5)
            EZTwain.DIB_WriteToFilename(imgHandle, tiffFilename)
          Finally
            ' Frees the original page only when a resampled copy replaced it. Resetting the
            ' variable to zero stops the next page from freeing it again.
            If Not newImgHandle = IntPtr.Zero Then EZTwain.DIB_Free(newImgHandle)
            newImgHandle = IntPtr.Zero
          End Try
        End If
      Finally
        ' The loop condition still reads imgHandle after this free. It only compares the value
        ' with zero and never uses it as an image.
        If Not imgHandle = IntPtr.Zero Then EZTwain.DIB_Free(imgHandle)
      End Try
      k += 1
    Loop While Not imgHandle = IntPtr.Zero

    ' When no page was written, for example when the source could not be loaded, an empty target
    ' file is created so the file is there after the call.
    If Not System.IO.File.Exists(tiffFilename) Then System.IO.File.Create(tiffFilename).Dispose()

    Return EZTwainIPC.Ack(True)

  End Function

  ''' <summary>
  ''' Replies with the bits per pixel of stored image Args(0), using a temporary handle that is
  ''' freed afterwards.
  ''' </summary>
  Private Function DIB_BitsPerPixel(ByVal Args() As Object) As Boolean
    Dim imgHandle As IntPtr = IntPtr.Zero
    Try
      imgHandle = Me.GetDIB(Args(0))
      Return EZTwainIPC.Ack(EZTwain.DIB_BitsPerPixel(imgHandle))
    Finally
      If Not imgHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgHandle)
      End If
    End Try
  End Function

  ''' <summary>
  ''' Converts stored image Args(0) to pixel type Args(1) at Args(2) bits. The result is stored and
  ''' its index returned only if its actual type and depth match the request. Otherwise the reply is
  ''' 0. Both temporary handles are freed whatever the outcome.
  ''' </summary>
  Private Function DIB_ConvertToFormat(ByVal Args() As Object) As Boolean
    Dim imgFromHandle As IntPtr = IntPtr.Zero
    Dim imgToHandle As IntPtr = IntPtr.Zero
    Dim imgFromIndex As Integer = Args(0)
    Dim imgToIndex As Integer
    Try
      imgFromHandle = Me.GetDIB(imgFromIndex)
      Dim pixelType As Integer = Args(1)
      Dim pixelBits As Integer = Args(2)

      imgToHandle = EZTwain.DIB_ConvertToFormat(imgFromHandle, pixelType, pixelBits)
      If Not imgToHandle = IntPtr.Zero Then
        If EZTwain.DIB_PixelType(imgToHandle) = pixelType AndAlso
          EZTwain.DIB_BitsPerPixel(imgToHandle) = pixelBits Then
          imgToIndex = Me.AddDIB(imgToHandle)
          Return EZTwainIPC.Ack(imgToIndex)
        Else
          Return EZTwainIPC.Ack(0)
        End If
      Else
        Return EZTwainIPC.Ack(0)
      End If
    Finally
      If Not imgFromHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgFromHandle)
      End If
      If Not imgToHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgToHandle)
      End If
    End Try
  End Function

  ''' <summary>
  ''' Releases a stored image by setting its slot to Nothing, not by removing the key, so the
  ''' indexes of other images stay valid and are never reused. Out-of-range, zero or already freed
  ''' indexes are ignored, and the reply is ACK True regardless.
  ''' </summary>
  Private Function DIB_Free(ByVal Args() As Object) As Boolean

    Dim imgIndex As Integer = Args(0)

    If 0 <= imgIndex AndAlso imgIndex < Me.mDIB.Count Then
      If Not Me.mDIB(imgIndex) Is Nothing Then
        Me.mDIB(imgIndex) = Nothing
        Me.mDIB(imgIndex) = Nothing
      End If
    End If
    Return EZTwainIPC.Ack(True)

  End Function

  Private Function DIB_PixelType(ByVal Args() As Object) As Boolean
    Dim imgHandle As IntPtr = IntPtr.Zero
    Try
      imgHandle = Me.GetDIB(Args(0))
      Return EZTwainIPC.Ack(EZTwain.DIB_PixelType(imgHandle))
    Finally
      If Not imgHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgHandle)
      End If
    End Try
  End Function

  Private Function DIB_Resample(ByVal Args() As Object) As Boolean
    Dim imgFromHandle As IntPtr = IntPtr.Zero
    Dim imgToHandle As IntPtr = IntPtr.Zero
    Dim imgFromIndex As Integer = Args(0)
    Dim imgToIndex As Integer
    Try
      imgFromHandle = Me.GetDIB(imgFromIndex)
      imgToHandle = EZTwain.DIB_Resample(imgFromHandle, Args(1), Args(2))
      If Not imgToHandle = IntPtr.Zero Then
        imgToIndex = Me.AddDIB(imgToHandle)
        Return EZTwainIPC.Ack(imgToIndex)
      Else
        Return EZTwainIPC.Ack(0)
      End If
    Finally
      If Not imgFromHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgFromHandle)
      End If
      If Not imgToHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgToHandle)
      End If
    End Try
  End Function

  Private Function DIB_SmartThreshold(ByVal Args() As Object) As Boolean
    Dim imgFromHandle As IntPtr = IntPtr.Zero
    Dim imgToHandle As IntPtr = IntPtr.Zero
    Dim imgFromIndex As Integer = Args(0)
    Dim imgToIndex As Integer
    Try
      imgFromHandle = Me.GetDIB(imgFromIndex)
      imgToHandle = EZTwain.DIB_SmartThreshold(imgFromHandle)
      If Not imgToHandle = IntPtr.Zero Then
        imgToIndex = Me.AddDIB(imgToHandle)
        Return EZTwainIPC.Ack(imgToIndex)
      Else
        Return EZTwainIPC.Ack(0)
      End If
    Finally
      If Not imgFromHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgFromHandle)
      End If
      If Not imgToHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgToHandle)
      End If
    End Try
  End Function

  Private Function DIB_WriteToFilename(ByVal Args() As Object) As Boolean

    Dim imgHandle As IntPtr = IntPtr.Zero

    Dim imgIndex As Integer = Args(0)
    Dim imgFilename As String = Args(1)
    Try
      imgHandle = Me.GetDIB(imgIndex)
      Return EZTwainIPC.Ack(EZTwain.DIB_WriteToFilename(imgHandle, imgFilename))
    Finally
      If Not imgHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgHandle)
      End If
    End Try

  End Function

  Private Function DIB_XResolution(ByVal Args() As Object) As Boolean
    Dim imgHandle As IntPtr = IntPtr.Zero
    Dim imgIndex As Integer = Args(0)
    Try
      imgHandle = Me.GetDIB(imgIndex)
      Return EZTwainIPC.Ack(EZTwain.DIB_XResolution(imgHandle))
    Finally
      If Not imgHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgHandle)
      End If
    End Try
  End Function

  Private Function DIB_YResolution(ByVal Args() As Object) As Boolean
    Dim imgHandle As IntPtr = IntPtr.Zero
    Dim imgIndex As Integer = Args(0)
    Try
      imgHandle = Me.GetDIB(imgIndex)
      Return EZTwainIPC.Ack(EZTwain.DIB_YResolution(imgHandle))
    Finally
      If Not imgHandle = IntPtr.Zero Then
        EZTwain.DIB_Free(imgHandle)
      End If
    End Try
  End Function

  ''' <summary>
  ''' Passes Args(0) through to EZTwain and always acknowledges with True, because the call's own
  ''' result is not sent back.
  ''' </summary>
  Private Function DisableParent(ByVal Args() As Object) As Boolean
    EZTwain.DisableParent(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function DisableSource(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.DisableSource())
  End Function

  ''' <summary>
  ''' The pump's window handle is given as the owner here, as in OpenSourceManager,
  ''' CloseSourceManager and the acquire calls.
  ''' </summary>
  Private Function EnableSource(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.EnableSource(Me.mPump.Handle))
  End Function

  Private Function EnableDuplex(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.EnableDuplex(Args(0)))
  End Function

  Private Function EndMultipageFile(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.EndMultipageFile())
  End Function

  Private Function EndXfer(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.EndXfer())
  End Function

  Private Function GetDuplexSupport(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.GetDuplexSupport())
  End Function

  Private Function IsCapAvailable(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.IsCapAvailable(Args(0)))
  End Function

  Private Function IsDone(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.IsDone())
  End Function

  Private Function IsFeederLoaded(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.IsFeederLoaded())
  End Function

  Private Function IsTiffAvailable(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.IsTiffAvailable())
  End Function

  Private Function LastErrorCode(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.LastErrorCode())
  End Function

  Private Function LoadSourceManager(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.LoadSourceManager())
  End Function

  Private Function LogFile(ByVal Args() As Object) As Boolean
    EZTwain.LogFile(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function Mgr(ByVal Args() As Object) As Boolean

    'NOTE: This is not functional due to character data marshalling issues!
    '      It is provided here as an example of how to marshal data between
    '      the print server and client app.
    '
    '      PASS...
    '
    '        1. Function        -> integer
    '        2. Application     -> integer
    '        3. Source          -> integer
    '        4. pData           -> byte string
    '
    '      RETURN...
    '
    '        1. Function return -> boolean
    '        2. pData           -> byte string

    Dim byteData() As Byte = Args(3)
    ' Native memory is allocated only for non-empty data. Otherwise the pointer stays zero and
    ' EZTwain receives a null data pointer.
    Dim memBlock As IntPtr = IntPtr.Zero
    If Not byteData Is Nothing AndAlso 0 < byteData.Length Then
      memBlock = System.Runtime.InteropServices.Marshal.AllocHGlobal(byteData.Length)
      System.Runtime.InteropServices.Marshal.Copy(byteData, 0, memBlock, byteData.Length)
    End If

    Dim r As Boolean = EZTwain.Mgr(Args(0), Args(1), Args(2), memBlock)

    If Not memBlock = IntPtr.Zero Then
      ' Copies whatever EZTwain left in the block back into the same byte array before freeing it,
      ' so the client receives the changed bytes.
      System.Runtime.InteropServices.Marshal.Copy(memBlock, byteData, 0, byteData.Length)
      System.Runtime.InteropServices.Marshal.FreeHGlobal(memBlock)
    End If
    ' The reply carries two values in order, the Boolean result and the byte array, which is
    ' Nothing if no data was sent.
    Return EZTwainIPC.Ack(r, byteData)
  End Function

  Private Function OpenDefaultSource(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.OpenDefaultSource())
  End Function

  Private Function OpenSource(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.OpenSource(Args(0)))
  End Function

  Private Function OpenSourceManager(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.OpenSourceManager(Me.mPump.Handle))
  End Function

  Private Function ReportLastError(ByVal Args() As Object) As Boolean
    EZTwain.ReportLastError(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function Reset(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.Reset(Args(0)))
  End Function

  ''' <summary>
  ''' Stores the feeder choice before applying it. Acquire reads this field to skip its post-acquire
  ''' wait.
  ''' </summary>
  Private Function SelectFeeder(ByVal Args() As Object) As Boolean
    Me.mFeederSelected = Args(0)
    Return EZTwainIPC.Ack(EZTwain.SelectFeeder(Me.mFeederSelected))

  End Function

  Private Function SetApplicationKey(ByVal Args() As Object) As Boolean
    EZTwain.SetApplicationKey(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetAppTitle(ByVal Args() As Object) As Boolean
    EZTwain.SetAppTitle(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetAutoBright(ByVal args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetAutoBright(args(0)))
  End Function

  Private Function SetAutoCrop(ByVal Args() As Object) As Boolean
    EZTwain.SetAutoCrop(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetAutoDeskew(ByVal Args() As Object) As Boolean
    EZTwain.SetAutoDeskew(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetAutoFeed(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetAutoFeed(Args(0)))
  End Function

  Private Function SetAutoScan(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetAutoScan(Args(0)))
  End Function

  Private Function SetBitDepth(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetBitDepth(Args(0)))
  End Function

  Private Function SetCapBool(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetCapBool(Args(0), Args(1)))
  End Function

  Private Function SetFileAppendFlag(ByVal Args() As Object) As Boolean
    EZTwain.SetFileAppendFlag(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetHideUI(ByVal Args() As Object) As Boolean
    EZTwain.SetHideUI(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetIndicators(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetIndicators(Args(0)))
  End Function

  Private Function SetJpegQuality(ByVal Args() As Object) As Boolean
    EZTwain.SetJpegQuality(Args(0))
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetLightPath(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetLightPath(Args(0)))
  End Function

  Private Function SetLogFolder(ByVal args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetLogFolder(args(0)))
  End Function

  Private Function SetPaperSize(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetPaperSize(Args(0)))
  End Function

  ''' <summary>
  ''' Saves the pixel type so that AcquireToFilename can apply it again before each acquire.
  ''' </summary>
  Private Function SetPixelType(ByVal Args() As Object) As Boolean
    Me.mPixelType = Args(0)
    Return EZTwainIPC.Ack(EZTwain.SetPixelType(Me.mPixelType))
  End Function

  Private Function SetResolution(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetResolution(Args(0)))
  End Function

  Private Function SetTiffCompression(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetTiffCompression(Args(0), Args(1)))
  End Function

  Private Function SetUnits(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetUnits(Args(0)))
  End Function

  ''' <summary>
  ''' Moves and resizes the pump form from four Args in the order left, top, width, height, each
  ''' converted to the property's type.
  ''' </summary>
  Private Function SetWindowPosition(ByVal Args() As Object) As Boolean
    If Not Me.mPump Is Nothing Then
      With Me.mPump
        .Left = Args(0)
        .Top = Args(1)
        .Width = Args(2)
        .Height = Args(3)
      End With
    End If
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function SetXferCount(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SetXferCount(Args(0)))
  End Function

  ''' <summary>
  ''' Shuts EZTwain down without ending this process, so later commands are still read and answered.
  ''' </summary>
  Private Function Shutdown(ByVal Args() As Object) As Boolean
    EZTwain.Shutdown()
    Return EZTwainIPC.Ack(True)
  End Function

  Private Function State(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.State())
  End Function

  Private Function SuppressErrorMessages(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.SuppressErrorMessages(Args(0)))
  End Function

  Private Function UnloadSourceManager(ByVal Args() As Object) As Boolean
    Return EZTwainIPC.Ack(EZTwain.UnloadSourceManager())
  End Function

  ''' <summary>
  ''' Forwards two license values to EZTwain and always replies ACK True, whatever the call did with
  ''' them.
  ''' </summary>
  Private Function UniversalLicense(ByVal Args() As Object) As Boolean
    EZTwain.UniversalLicense(Args(0), Args(1))
    Return EZTwainIPC.Ack(True)
  End Function

#End Region

End Class
