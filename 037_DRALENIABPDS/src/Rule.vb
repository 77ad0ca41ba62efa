''' <summary>
''' Describes one broken business rule or notice: a severity level, a message, an error code and a
''' free-text tag. Rules gathers these objects and fills the tag from a property name. The level
''' enumeration has only three distinct values, with many alternative names pointing at them.
''' </summary>
<Serializable()> _
Public Class Rule
    ''' <summary>
    ''' Defaults to 0, which is ltError, for a Rule made with the parameterless constructor.
    ''' </summary>
    Private mLevel As LevelTypeEnum
    Private mMessage As String
    ''' <summary>
    ''' Starts as "" so that an unset code is empty rather than Nothing; the message and the tag
    ''' have no such default.
    ''' </summary>
    Private mErrorCode As String = ""
    Private mTag As String

    ''' <summary>
    ''' Each alias equals its group's head: ltError is 0, ltWarning 1 and ltMessage 2. Comparisons
    ''' see only the numbers, so None counts as an error and Normal as a message.
    ''' </summary>
    Public Enum LevelTypeEnum
        ltError
        [Error] = ltError
        Error_ = ltError
        Error0 = ltError
        Errors = ltError
        Err = ltError
        ErrorL1 = ltError
        ErrorLevel = ltError
        ErrorMessage = ltError
        ErrorSeverity = ltError
        ErrorType = ltError
        rlError = ltError
        lteError = ltError
        flagError = ltError
        RULE_ERROR = ltError
        BusinessRuleError = ltError
        ValidationError = ltError
        FieldError = ltError
        HardError = ltError
        CriticalError = ltError
        CancelError = ltError
        ReportingError = ltError
        Fatal = ltError
        vFatal = ltError
        Critical = ltError
        Severe = ltError
        Major = ltError
        High = ltError
        HighPriority = ltError
        HighImportance = ltError
        Hard = ltError
        HardBroken = ltError
        Exception = ltError
        Failure = ltError
        Failed = ltError
        Fail = ltError
        Break = ltError
        Breaking = ltError
        Broken = ltError
        BrokenRule = ltError
        Breach = ltError
        Halt = ltError
        [Stop] = ltError
        Abort = ltError
        Block = ltError
        Blocking = ltError
        Reject = ltError
        Rejection = ltError
        Danger = ltError
        Bad = ltError
        Invalid = ltError
        Validity = ltError
        Validation = ltError
        Verification = ltError
        Required = ltError
        RequiredField = ltError
        Mandatory = ltError
        Must = ltError
        Business = ltError
        Rule = ltError
        Field = ltError
        FieldLevel = ltError
        [Property] = ltError
        PropertyLevel = ltError
        Record = ltError
        Row = ltError
        [Object] = ltError
        Form = ltError
        Entry = ltError
        DataEntry = ltError
        Edit = ltError
        Input = ltError
        Save = ltError
        SaveLevel = ltError
        Commit = ltError
        Process = ltError
        Transition = ltError
        Client = ltError
        ClientSide = ltError
        User = ltError
        Common = ltError
        Standard = ltError
        Halo = ltError
        ws = ltError
        S = ltError
        s_friendly = ltError
        Brief = ltError
        Modal = ltError
        File = ltError
        OccurredDuringExecution = ltError
        None = ltError
        ''' <summary>
        ''' Counts on from the last error alias, giving 1.
        ''' </summary>
        ltWarning
        Warning = ltWarning
        ApplicationWarning = ltWarning
        Caution = ltWarning
        Exclamation = ltWarning
        CAN_CONTINUE = ltWarning
        Medium = ltWarning
        Low = ltWarning
        etLow = ltWarning
        Minor = ltWarning
        ''' <summary>
        ''' Counts on from the last warning alias, giving 2.
        ''' </summary>
        ltMessage
        Information = ltMessage
        Informational = ltMessage
        Info = ltMessage
        Inf = ltMessage
        Notice = ltMessage
        Message = ltMessage
        Msg = ltMessage
        Normal = ltMessage
    End Enum

    Public Property Level() As LevelTypeEnum
        Get
            Return mLevel
        End Get
        Set(ByVal Value As LevelTypeEnum)
            mLevel = Value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return mMessage
        End Get
        Set(ByVal Value As String)
            mMessage = Value
        End Set
    End Property

    Public Property ErrorCode() As String
        Get
            Return mErrorCode

        End Get
        Set(ByVal value As String)
            mErrorCode = value
        End Set
    End Property
    ''' <summary>
    ''' Rules.Add stores the property name here, which ties a broken rule back to a field.
    ''' </summary>
    Public Property Tag() As String
        Get
            Return mTag

        End Get
        Set(ByVal value As String)
            mTag = value
        End Set
    End Property

    Public Function AsString()

    End Function


    ''' <summary>
    ''' The error code and tag default to empty strings, so neither is Nothing when a Rule is built
    ''' this way.
    ''' </summary>
    Public Sub New(ByVal level As LevelTypeEnum, ByVal message As String, Optional ByVal errorCode As String = "", Optional Tag As String = "")
        MyBase.New()
        Me.Level = level
        Me.Message = message
        Me.ErrorCode = errorCode
        Me.Tag = Tag
    End Sub

    ''' <summary>
    ''' Leaves Level at ltError and ErrorCode at "", with Message and Tag Nothing.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Declares no members of its own, so it behaves as BusinessObjectException under the name
    ''' Rule.BusinessException.
    ''' </summary>
    Public Class BusinessException
        Inherits BusinessObjectException
    End Class

End Class
