<Serializable()> _
Public Class Rule
    Private mLevel As LevelTypeEnum
    Private mMessage As String
    Private mErrorCode As String = ""
    Private mTag As String

    Public Enum LevelTypeEnum
        ltError
        ltWarning
        ltMessage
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


    Public Sub New(ByVal level As LevelTypeEnum, ByVal message As String, Optional ByVal errorCode As String = "", Optional Tag As String = "")
        MyBase.New()
        Me.Level = level
        Me.Message = message
        Me.ErrorCode = errorCode
        Me.Tag = Tag
    End Sub

    Public Sub New()
    End Sub

End Class
