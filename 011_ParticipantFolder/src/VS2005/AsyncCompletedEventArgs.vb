' Defines event-argument classes for background work. DoWorkEventArgs carries an input in and a
' Result out, and inherits a Cancel flag from CancelEventArgs. ProgressChangedEventArgs reports a
' percentage with optional state. AsyncCompletedEventArgs records an error, a cancellation flag
' and state, and RunWorkerCompletedEventArgs stores its result in that state slot. Reading that
' Result throws when a failure or cancellation was recorded, so the value is returned only after a
' clean run.
Namespace VS2005
Public Class DoWorkEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    ' Private data.
    Private _Result As Object

    ' Constructors.
    Public Sub New(ByVal argument As Object)
        Me.Argument = argument
    End Sub

    ' Fields.
    Public ReadOnly Argument As Object

    ' Properties.   
    Public Property Result() As Object
        Get
            Return Me._Result

        End Get
        Set(ByVal Value As Object)
            Me._Result = Value
        End Set
    End Property
End Class
End Namespace
Namespace VS2005
Public Class ProgressChangedEventArgs
    Inherits System.EventArgs

    ' Fields.
    Public ReadOnly ProgressPercentage As Integer
    Public ReadOnly userState As Object

    ' Constructors.
    Public Sub New(ByVal percentage As Integer, ByVal userState As Object)
        Me.ProgressPercentage = percentage
        Me.userState = userState
    End Sub
End Class
End Namespace
Namespace VS2005
Public Class AsyncCompletedEventArgs
    Inherits System.EventArgs

    ' Fields.
    Public ReadOnly [Error] As System.Exception = Nothing
    Public ReadOnly Cancelled As Boolean
    Public ReadOnly UserState As Object

    ' Constructors.
    Public Sub New(ByVal runException As System.Exception, _
                   ByVal cancel As Boolean, ByVal userState As Object)
        Me.Error = runException
        Me.Cancelled = cancel
        Me.UserState = userState
    End Sub

    ' Methods.
    Protected Sub RaiseExceptionIfNecessary()
        ' Cancellation is checked before the error, so a cancelled run that also stored an
        ' exception throws InvalidOperationException rather than wrapping the error.
        If Cancelled Then
            Throw New System.InvalidOperationException( _
            "Operation has been cancelled.")
        End If

        ' If the Error property is not Nothing, the operation failed
        ' with an exception.
        If Not Me.Error Is Nothing Then
            ' The stored exception becomes the InnerException, so callers can still reach the
            ' original failure.
            Throw New System.Reflection.TargetInvocationException( _
            "An exception occurred during the operation.", Me.Error)
        End If
    End Sub

End Class
End Namespace
Namespace VS2005
Public Class RunWorkerCompletedEventArgs
    Inherits AsyncCompletedEventArgs

    ' Constructors.
    Public Sub New(ByVal result As Object, _
                   ByVal runException As System.Exception, _
                   ByVal cancel As Boolean)
        ' The result is passed in the base's userState position, so UserState and Result expose
        ' the same object.
        MyBase.New(runException, cancel, result)
    End Sub

    ' Properties.
    Public ReadOnly Property Result() As Object
        Get
            Me.RaiseExceptionIfNecessary()
            Return Me.UserState
        End Get
    End Property
End Class
End Namespace
