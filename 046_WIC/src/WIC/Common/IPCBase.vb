Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary


Namespace WIC.Common

    ''' <summary>
    ''' Base class used to create a remote process and establish and communicate with that process via an interface created
    ''' by the remoted process.
    ''' </summary>
    Public Class IPCBase

#Region " Module Data "

        Private Enum CommandVerbs
            [Call]
            List
            Quit
        End Enum

        Private mFileName As String
        Private mArgs As String
        Private mProcess As Process
        Private mCommands As List(Of String)
        Private mFunctions As List(Of String)

#End Region

#Region " Module Properties "

        Private ReadOnly Property Process() As Process
            Get
                ' Get the process handler 
                If mProcess IsNot Nothing Then
                    If mProcess.HasExited Then
                        Try
                            mProcess.Dispose()
                        Catch ex As Exception
                        End Try
                        mProcess = Nothing
                    End If
                End If

                ' No process handler exists so create a new process
                If mProcess Is Nothing Then
                    Dim psi As New ProcessStartInfo
                    With psi
                        .FileName = mFileName
                        .Arguments = mArgs
                        .CreateNoWindow = True
                        .LoadUserProfile = True
                        .RedirectStandardInput = True
                        .RedirectStandardOutput = True
                        .WindowStyle = ProcessWindowStyle.Hidden
                        .WorkingDirectory = Path.GetDirectoryName(mFileName)
                        .UseShellExecute = False
                    End With
                    mProcess = System.Diagnostics.Process.Start(psi)
                End If

                ' Return a valid process handle
                Return mProcess
            End Get
        End Property
#End Region

#Region " Module Methods "

        ' Name: BinaryDeserialize
        ' Description: Create single object from string
        Private Function BinaryDeserialize(ByVal values As String) As Object()
            Dim bf As BinaryFormatter = Nothing
            Try
                bf = New BinaryFormatter
                Using ms As New MemoryStream(Convert.FromBase64String(values))
                    Return bf.Deserialize(ms)
                End Using
            Finally
                bf = Nothing
            End Try
        End Function

        ' Name: BinarySerialize
        ' Description: Convert object values to a single string
        Private Function BinarySerialize(ByVal ParamArray values() As Object) As String
            Dim bf As BinaryFormatter = Nothing
            Dim args() As Object = Nothing
            Try
                ReDim args(values.Length - 1)

                '   If a nintent type object is passed, cast it to the correct integer type prior to running through 
                '   serialization routines.
                For i As Integer = 0 To values.Length - 1
                    If values(i) IsNot Nothing Then
                        If TypeOf values(i) Is System.IntPtr Then
                            If Utilities.Use32BitCall Then
                                args(i) = DirectCast(values(i), IntPtr).ToInt32()
                            ElseIf Utilities.Use64BitCall Then
                                args(i) = DirectCast(values(i), IntPtr).ToInt64()
                            End If
                        Else
                            args(i) = values(i)
                        End If
                    End If
                Next

                bf = New BinaryFormatter
                Using ms As New MemoryStream
                    bf.Serialize(ms, args)
                    ms.Position = 0
                    Return Convert.ToBase64String(ms.ToArray)
                End Using
            Finally
                bf = Nothing
            End Try
        End Function

        ' Name: GetList
        Private Function GetList(Optional ByVal SubVerb As String = Nothing) As List(Of String)
            Dim response As String
            Dim parts() As String
            Dim temp As List(Of String)
            Dim part As String

            If SubVerb Is Nothing OrElse SubVerb.Trim(CChar(" "), CChar(vbTab)).Length = 0 Then
                Send([Enum].GetName(GetType(CommandVerbs), CommandVerbs.List))
            Else
                Send([Enum].GetName(GetType(CommandVerbs), CommandVerbs.List) & " " & SubVerb.Trim(CChar(" "), CChar(vbTab)))
            End If
            response = Receive(True)
            If response IsNot Nothing AndAlso response.Length > 0 Then
                temp = New List(Of String)
                parts = response.Split(CChar(" "), CChar(vbTab))
                For Each part In parts
                    temp.Add(part)
                Next
                Return temp
            End If
            Return New List(Of String)
        End Function


        ' Name: IsCommandSupported
        Public Function IsCommandSupported(ByVal token As String) As Boolean
            Try
                Return IsTokenInList(Me.Commands, token)
            Catch ex As NotSupportedException
                Return False
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ' Name: IsFunctionSupported
        Public Function IsFunctionSupported(ByVal token As String) As Boolean
            Try
                Return IsTokenInList(Me.Functions, token)
            Catch ex As NotSupportedException
                Return False
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ' Name: IsTokenInList
        Private Function IsTokenInList(ByVal list As List(Of String), ByVal token As String) As Boolean
            If list IsNot Nothing Then
                Dim listitem As String
                token = String.Empty & token
                token = token.Trim(CChar(" "), CChar(vbTab)).ToLower

                ' Scan the list for the token, ignoring case and surrounding blanks.
                For Each listitem In list
                    If listitem.Trim(CChar(" "), CChar(vbTab)).ToLower = token Then Return True
                Next
            End If
            Return False
        End Function

        ' Name: Receive
        Public Function Receive(Optional ByVal bCheckForException As Boolean = False) As String
            Dim data As String
            Dim args() As Object
            Dim value As Object

            ' Get the data from the stream and trim it. This data needs to be processed for errors.
            data = String.Empty & Me.Process.StandardOutput.ReadLine
            data = data.Trim(CChar(" "), CChar(vbTab))
            If data.Length > 0 Then

                ' If the ACK is present, this is a pure ACK with no payload
                If data.Substring(0, 3).ToUpper = "ACK" Then
                    Return data.Substring(3).Trim(CChar(" "), CChar(vbTab))

                    ' The NACK was returned, this means the function call did not succeed.  However,  this can not 
                    ' guarantee an error occurred on the call since the method could have returned a failure.  In
                    ' this case, the serialization data must be examined for errors and rethrow if present.  Only if
                    ' the user specifies that an error is not expected.  In general, the support of the boolean
                    ' would not normally be used except directly after a call is made to state that "everything is 
                    ' going as planned" so the user would not need to check for errors.  The other case is that
                    ' the programmer could have used the overrided call instead and not have to check for errors
                    ' in the first place.
                Else
                    If data.Substring(0, 4).ToUpper = "NACK" Then
                        If bCheckForException Then
                            args = BinaryDeserialize(data.Substring(4).Trim(CChar(" "), CChar(vbTab)))
                            If args IsNot Nothing Then
                                For Each value In args
                                    If TypeOf value Is Exception Then
                                        Throw CType(value, Exception)
                                    End If
                                Next
                            End If
                            Return data.Substring(4).Trim(CChar(" "), CChar(vbTab))
                        Else
                            Return data.Substring(4).Trim(CChar(" "), CChar(vbTab))
                        End If

                    Else ' The string returned from the remote agent is not valid, all responses must start with ACK or NACK
                        Throw New NotSupportedException("Response string is not valid.")
                    End If
                End If
            End If
            Return data

        End Function

        ' Name: Send
        Public Sub Send(ByVal Message As String)
            Message = String.Empty & Message
            If Message.Contains(vbCrLf) Then Message = Replace(Message, vbCrLf, String.Empty)
            If Message.Contains(vbCr) Then Message = Replace(Message, vbCr, String.Empty)
            If Message.Contains(vbLf) Then Message = Replace(Message, vbLf, String.Empty)
            Me.Process.StandardInput.WriteLine(Message)
        End Sub

        ' Name: New
        ' Description: Empty constructor for serialization
        Public Sub New()

        End Sub

        ' Name: New
        ' Description: For a class that remotes the Call method, passing the remoteBase calls and 
        ' passing the Path as the EXE path and args as the arguments to use on the command line.
        Public Sub New(ByVal Path As String, ByVal Args As String)
            Me.New()
            Me.mFileName = Path
            Me.mArgs = Args
        End Sub

#End Region

#Region " Virtual Methods "

        ' Name: Call
        Protected Overridable Function [Call](ByVal FunctionName As String, ByVal ParamArray Args() As Object) As Object()
            Dim command As String
            Dim response As String
            Dim retvals() As Object
            Dim value As Object

            ' Check the command 
            command = [Enum].GetName(GetType(CommandVerbs), CommandVerbs.Call)
            FunctionName = String.Empty & FunctionName
            FunctionName = FunctionName.Trim(CChar(" "), CChar(vbTab))
            If Not IsCommandSupported(command) Then Throw New NotSupportedException(command & " command is not supported by the communications interface.")
            If Not IsFunctionSupported(FunctionName) Then Throw New NotSupportedException(FunctionName & " function is not supported by the communications interface.")

            ' Send the call within the underlying command structure
            If Args Is Nothing OrElse Args.Length = 0 Then
                Send(command & " " & FunctionName)
            Else
                Send(command & " " & FunctionName & " " & BinarySerialize(Args))
            End If

            ' Retrieve the return value on succesful pass
            response = Receive()
            If response IsNot Nothing AndAlso response.Length > 0 Then
                retvals = BinaryDeserialize(response)
                For Each value In retvals
                    If TypeOf value Is Exception Then
                        Throw CType(value, Exception)
                    End If
                Next
                Return retvals
            End If

            ' No exceptions encountered in function deserialization
            Return Nothing
        End Function

        ' Name: Quit
        ' Description: Intiates a command to tell the remote agent to close
        Public Overridable Function Quit() As Boolean
            Dim command As String
            Dim response As String
            Dim retvals() As Object
            Dim value As Object


            ' If the process handler exist then send it a command to kill the process
            If mProcess IsNot Nothing Then
                command = [Enum].GetName(GetType(CommandVerbs), CommandVerbs.Quit)
                If IsCommandSupported(command) Then
                    Try
                        Send(command)
                    Catch ex As Exception
                        Exit Function
                    End Try

                    ' Wait for the response
                    response = Receive(False)
                    If response IsNot Nothing AndAlso response.Length > 0 Then
                        retvals = BinaryDeserialize(response)
                        For Each value In retvals
                            If TypeOf value Is Exception Then
                                Throw CType(value, Exception)
                            End If
                        Next
                    End If
                End If

                ' CloseMainWindow() does throw an exception if the process already closed.  Occurs on some processes.
                Try
                    mProcess.CloseMainWindow()
                Catch ex As Exception
                End Try
                Try
                    mProcess.Close()
                Catch ex As Exception
                End Try

                ' Dispose() of the process recomended by M$.  Can also throw exception if process is closed prior.  Occurs on some processes.
                Try
                    mProcess.Dispose()
                Catch ex As Exception
                End Try
                mProcess = Nothing
                Return True
            End If
        End Function

#End Region

#Region " Module Properties "

        ' Name: Commands
        ' Description: Retrieve a list of commands advertised as being supported by the remote agent
        Public ReadOnly Property Commands() As List(Of String)
            Get
                If mCommands Is Nothing Then
                    mCommands = GetList()
                End If
                Return mCommands
            End Get
        End Property

        ' Name: Functions
        ' Description: Retrieve a list of function enabled by the remote agent
        Public ReadOnly Property Functions() As List(Of String)
            Get
                If mFunctions Is Nothing Then
                    mFunctions = GetList([Enum].GetName(GetType(CommandVerbs), CommandVerbs.Call))
                End If
                Return mFunctions
            End Get
        End Property

#End Region

    End Class

End Namespace
