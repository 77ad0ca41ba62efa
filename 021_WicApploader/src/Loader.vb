Imports WIC.Messages.ApplicationLoader

Public Class Loader

    Public ReadOnly Property LoadResult() As ApplicationLoadResult
        Get
            Return mLoadResult
        End Get
    End Property

    ' <summary>
    ' Constructor sets up the load message observer.
    ' </summary>
    Public Sub New()
        ' Assigning the WithEvents field hooks the two handlers below, so this must happen before
        ' any load message arrives.
        Dim observerSubject As New ApplicationLoaderSubject()
        Try
            mObserver = New ApplicationLoaderObserver()
            observerSubject.AttachObserver(mObserver)
        Catch ex As Exception
            Throw ex
        Finally
            observerSubject = Nothing
        End Try
    End Sub


    ' <summary>
    ' Loads the initial application used to run the entire application.
    ' </summary>
    ' <param name="applicationArgs"></param>
    Public Sub LoadApplication(ByVal applicationArgs() As String)
        Dim mProcess As New Process()
        Dim mArgs, mChops As Text.StringBuilder
        Try
            mArgs = New Text.StringBuilder()
            mChops = New Text.StringBuilder()
            mArgs.Append(AppDomain.CurrentDomain.BaseDirectory)
            ' applicationArgs(0) is appended directly to the launcher's base directory, so it must
            ' be relative to it. An empty array throws here.
            mArgs.Append(applicationArgs(0).ToString)
            If applicationArgs.Length > 1 Then
                ' Nothing entries are skipped. The rest are joined with a leading space and no
                ' quoting, e.g. {"a", Nothing, "b"} after the first gives " a b".
                For intChops As Integer = 1 To applicationArgs.Length - 1
                    If Not applicationArgs(intChops) Is Nothing Then
                        mChops.Append(" ")
                        mChops.Append(applicationArgs(intChops).ToString)
                    End If
                Next
            End If
            Using startedProcess As Process = Process.Start(mArgs.ToString, mChops.ToString)
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            mProcess = Nothing
        End Try
    End Sub


    ' <summary>
    ' Loads the information for the Session Manager and starts the entire application.
    ' </summary>
    ' <param name="settings">The <see cref='SessionSettings'/> instance which contains 
    ' the information used to contruct the startup arguments to pass to the first application.
    ' </param>
    ' <param name="PassedArgs">The information to be passed to the first application.
    ' </param>
    Public Sub LoadSessionManager(ByVal settings As WIC.Common.SessionSettings, ByVal PassedArgs() As String)
        Try
            ' The event is created unset before the process starts, so a result that arrives early
            ' is not lost.
            mManualResetEvent = New Threading.ManualResetEvent(False)
            ' The session manager path goes first and the passed arguments shift up by one.
            Dim argsToPass As String() = Array.CreateInstance(GetType(String), PassedArgs.Length + 1)
            argsToPass(0) = settings.SessionManager
            PassedArgs.CopyTo(argsToPass, 1)
            LoadApplication(argsToPass)
            ' Blocks with no timeout until HandleApplicationLoadEvent signals.
            mManualResetEvent.WaitOne()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ' <summary>
    ' Handles the receiving of the ApplicationLoadResult message from the Application Loader and sets
    ' the Result property of this class accordingly.
    ' </summary>
    ' <remarks>
    ' This event handler primarily handles the login process cases.
    ' </remarks>
    Public Sub HandleApplicationLoadEvent(ByVal applicationName As String, ByVal result As ApplicationLoadResult) Handles mObserver.LoadAttemptResponded
        ' The result is stored before signalling, so the waiting thread reads it once it wakes.
        mLoadResult = result
        mManualResetEvent.Set()
    End Sub


    ' <summary>
    ' Handles the receiving of the ApplicationLoadProgress message from the Application Loader and sets
    ' the current Progress Message and Secondary Progress value accordingly.
    ' </summary>
    ' <remarks>
    ' This is handling only the progress messages being sent.  Using these messages any message can be 
    ' sent and used for any cases.  The ApplicationLoadResult indicates the login success and failure.
    ' </remarks>
    Public Sub HandleApplicationLoadMsg(ByVal applicationName As String, ByVal progress As ApplicationLoadProgress) Handles mObserver.LoadAttemptProgress
        With progress
            ' Load progress from the started application drives only the secondary bar.
            Startup.mSplashScreen.SecondaryProgressUpdate(.CurrentStep, .TotalSteps, .Message)
        End With
    End Sub


    Private WithEvents mObserver As ApplicationLoaderObserver

    Private mLoadResult As ApplicationLoadResult
    Private mManualResetEvent As Threading.ManualResetEvent

End Class
