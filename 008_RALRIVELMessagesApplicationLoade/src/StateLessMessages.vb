' Carries application-load status between a loader and its listeners through an observer pattern.
' A message holds an application name and either a final result or a progress step. The subject's
' override wraps each message in ApplicationLoaderMessageEventArgs. The observer casts it back and
' raises a progress event when Progress is set, otherwise a result event. Messages and progress
' are serializable, and the observer is a MarshalByRefObject, so it is called by reference across
' remoting boundaries.
Imports RALRIVEL.Patterns

<Serializable()> Public Class ApplicationLoaderMessage

    Implements IApplicationLoaderMessage

    'VARIABLES

    Private mApplicationName As String
    Private mResult As ApplicationLoadResult
    Private mProgress As ApplicationLoadProgress

    'PROPERTIES

    Public Property LoadingApplicationName() As String Implements IApplicationLoaderMessage.LoadingApplicationName

        Get
            Return mApplicationName
        End Get
        Set(ByVal Value As String)
            ' Trim throws on Nothing here, while both constructors assign the field directly, so
            ' names passed to them keep their whitespace.
            mApplicationName = Value.Trim
        End Set
    End Property

    Public Property Result() As ApplicationLoadResult Implements IApplicationLoaderMessage.Result

        Get
            Return mResult
        End Get
        Set(ByVal Value As ApplicationLoadResult)
            mResult = Value
        End Set
    End Property

    Public Property Progress() As ApplicationLoadProgress Implements IApplicationLoaderMessage.Progress

        Get
            Return mProgress
        End Get
        Set(ByVal Value As ApplicationLoadProgress)
            mProgress = Value
        End Set
    End Property

    'CONSTRUCTOR

    Public Sub New(ByVal applicationName As String, ByVal result As ApplicationLoadResult)

        ' A result message leaves mProgress as Nothing, which is what routes it to
        ' LoadAttemptResponded in the observer.
        mApplicationName = applicationName
        mResult = result

    End Sub

    Public Sub New(ByVal applicationName As String, ByVal progress As ApplicationLoadProgress)

        ' If progress is Nothing, the observer treats this as a result message and reports Result
        ' as 0, which matches no named enum member.
        mApplicationName = applicationName
        mProgress = progress

    End Sub

    ''' <summary>
    ''' All fields keep their defaults: the name and progress are Nothing, and the result is 0.
    ''' </summary>
    Public Sub New()
    End Sub

End Class

<Serializable()> Public Class ApplicationLoaderMessageEventArgs

    Implements IMessageEventArgs

    'VARIABLES

    Private mMessage As IApplicationLoaderMessage

    'PROPERTIES

    Public ReadOnly Property Message() As IMessage Implements IMessageEventArgs.Message
        Get
            ' Returning the field as IMessage compiles only because IApplicationLoaderMessage
            ' derives from IMessage.
            Return mMessage
        End Get
    End Property

    'CONSTRUCTOR
    Public Sub New(ByVal message As IApplicationLoaderMessage)

        mMessage = message

    End Sub

End Class

Public Class ApplicationLoaderObserver

    Inherits MarshalByRefObject

    Implements IObserver

    'EVENTS

    Public Event LoadAttemptResponded(ByVal applicationName As String, ByVal result As ApplicationLoadResult)
    Public Event LoadAttemptProgress(ByVal applicationName As String, ByVal progress As ApplicationLoadProgress)

    Public Function ReceiveMessage(ByVal messageEventArgs As IMessageEventArgs) As Object Implements IObserver.ReceiveMessage

        Dim message As New ApplicationLoaderMessage
        ' Throws InvalidCastException if the sender wrapped any other IMessage implementation.
        message = CType(messageEventArgs.Message, ApplicationLoaderMessage)
        With message

            ' Progress wins even when a Result is also set, so a message carrying both is reported
            ' only as progress.
            If .Progress IsNot Nothing Then
                RaiseEvent LoadAttemptProgress(.LoadingApplicationName, .Progress)
            Else
                RaiseEvent LoadAttemptResponded(.LoadingApplicationName, .Result)
            End If

        End With

        ' Listeners respond through the events, so the return value never carries data.
        Return Nothing

    End Function

    ''' <summary>
    ''' A Nothing lease means the remoting infrastructure never expires this observer while clients
    ''' still hold its proxy.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object

        Return Nothing

    End Function

End Class

Public Class ApplicationLoaderSubject

    Inherits Subject

    'FUNCTIONS

    Protected Overrides Function GetMessageEventArgs(ByVal message As IMessage) As IMessageEventArgs

        ' The cast fails for any message that is not an ApplicationLoaderMessage.
        Return New ApplicationLoaderMessageEventArgs(CType(message, ApplicationLoaderMessage))

    End Function

End Class

<Serializable()> Public Class ApplicationLoadProgress

    'VARIABLES
    Private mCurrentStep As Integer
    Private mTotalSteps As Integer
    Private mMessage As String

    'PROPERTIES
    Public Property CurrentStep() As Integer
        Get
            Return mCurrentStep
        End Get
        Set(ByVal Value As Integer)
            mCurrentStep = Value
        End Set
    End Property

    Public Property TotalSteps() As Integer
        Get
            Return mTotalSteps
        End Get
        Set(ByVal Value As Integer)
            mTotalSteps = Value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return mMessage
        End Get
        Set(ByVal Value As String)
            ' Because the constructor goes through this property, passing Nothing as msg throws.
            mMessage = Value.Trim
        End Set
    End Property

    'SUB NEW 
    Public Sub New()
    End Sub

    Public Sub New(ByVal currentStep As Integer, ByVal totalSteps As Integer, ByVal msg As String)

        Me.CurrentStep = currentStep
        Me.TotalSteps = totalSteps
        Me.Message = msg

    End Sub

End Class

'ENUMERATIONS
Public Enum ApplicationLoadResult
    ''' <summary>
    ''' Numbering starts at 1, so an unset default of 0 matches no member.
    ''' </summary>
    alrSuccessEnumType = 1
    alrFailEnumType = 2
    alrCancelEnumType = 3
    alrRunningEnumType = 4
    ''' <summary>
    ''' The readable names are aliases sharing the prefixed values, e.g. Successful =
    ''' alrSuccessEnumType = 1, so comparisons treat them as equal.
    ''' </summary>
    Successful = alrSuccessEnumType
    Failed = alrFailEnumType
    Aborted = alrCancelEnumType
    Ignored = alrRunningEnumType
End Enum
