' Drives EZTwainIPC.ProcessInput one input line at a time on a single instance. Answers swaps a
' fresh StringWriter into Console.Out for each line and pairs the captured text with the returned
' go-on flag. Parameters for Call and the exceptions in a NACK travel as a binary-serialized
' object array in Base64 after a tab. The refusal test runs ProcessInput directly, because its
' exception would fail Answers' own check.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' EZTwainIPC's commands, one line each (EZTwainIPC.ProcessInput): the answer it writes to standard output, and whether
''' the program goes on reading (True) or stops (False).
''' </summary>
Public Class EZTwainIPCTests

    ''' <summary>The answer line and the go-on flag for each input, from one EZTwainIPC made on a thread of its own.</summary>
    Private Shared Function Answers(ParamArray inputs() As String) As List(Of Tuple(Of String, Boolean))
        Dim results As New List(Of Tuple(Of String, Boolean))
        Dim run As ProgramRun = ProgramRun.Run(
            Sub()
                ' Console.Out is process-wide, so the original writer is restored after each input
                ' and again in Finally, in case ProcessInput throws.
                Dim original As TextWriter = Console.Out
                Try
                    Dim ipc As New EZTwainIPC.EZTwainIPC()
                    For Each input As String In inputs
                        Dim output As New StringWriter()
                        Console.SetOut(output)
                        Dim goOn As Boolean = ipc.ProcessInput(input)
                        Console.SetOut(original)
                        results.Add(Tuple.Create(output.ToString(), goOn))
                    Next
                Finally
                    Console.SetOut(original)
                End Try
            End Sub, 30)
        ' These checks run after the thread ends; the results list is only read once Run has
        ' returned.
        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Return results
    End Function

    <Fact>
    Public Sub ListAnswersAckWithTheCommandsAndGoesOn()
        ' The plain "List" answers with the three commands; the lower-case "list call" is accepted
        ' and answers with the callable function names.
        Dim results = Answers("List", "list call")

        Assert.Equal(Tuple.Create("ACK" & vbTab & "Call List Quit" & Environment.NewLine, True), results(0))
        Assert.StartsWith("ACK" & vbTab & "AbortAllPendingXfers Acquire AcquireToFilename ", results(1).Item1)
        Assert.EndsWith(" UniversalLicense" & Environment.NewLine, results(1).Item1)
        Assert.True(results(1).Item2)
    End Sub

    <Fact>
    Public Sub QuitAnswersAckAndStops()
        Dim results = Answers("Quit")

        Assert.Equal(Tuple.Create("ACK" & Environment.NewLine, False), results(0))
    End Sub

    <Fact>
    Public Sub AnUnknownCommandOrCallAnswersNackAndGoesOn()
        Dim results = Answers("Scan", "Call NoSuchFunction")

        Assert.Equal(Tuple.Create("NACK" & Environment.NewLine, True), results(0))
        ' A NACK for a call carries the exception, binary-serialized (in an array) and in Base64, after a tab.
        Dim parts() As String = results(1).Item1.TrimEnd().Split(ControlChars.Tab)
        Assert.Equal("NACK", parts(0))
        ' Reverses the encoding: Base64 to bytes, bytes to an Object array through
        ' BinaryFormatter, holding one EntryPointNotFoundException.
        Dim sent() As Object = New BinaryFormatter().Deserialize(New MemoryStream(Convert.FromBase64String(parts(1))))
        Dim ex As EntryPointNotFoundException = Assert.IsType(Of EntryPointNotFoundException)(Assert.Single(sent))
        Assert.Equal("Function call NoSuchFunction does not exist.", ex.Message)
        Assert.True(results(1).Item2)
    End Sub

    <Fact>
    Public Sub ACallTakesPlainValuesAsItsParametersAndRefusesAnyOtherObject()
        ' Encodes one parameter the way Call expects it: wrapped in a one-element array,
        ' binary-serialized, then Base64.
        Dim params = Function(value As Object) As String
                         Dim stream As New MemoryStream()
                         Call New BinaryFormatter().Serialize(stream, New Object() {value})
                         Return Convert.ToBase64String(stream.ToArray())
                     End Function

        Assert.StartsWith("ACK" & vbTab, Answers("Call SetAppTitle " & params("Clinic scanner"))(0).Item1)
        ' A Version as a parameter escapes ProcessInput as a SerializationException rather than a
        ' NACK, so it is caught through run.Exception.
        Dim run As ProgramRun = ProgramRun.Run(Sub() Call New EZTwainIPC.EZTwainIPC().ProcessInput("Call SetAppTitle " & params(New Version(1, 0))), 30)
        Assert.IsType(Of Runtime.Serialization.SerializationException)(run.Exception)
    End Sub

End Class
