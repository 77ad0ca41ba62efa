' Holds one survey question row in typed fields. On construction it binds itself to the field map
' from QuestionMapping.GetMappings and loads FieldValues from it. SurveyId and QuestionId are the
' only integer fields. Every other value, including IsRequired, MinValue and MaxValue, is kept as
' a string, so callers must convert them wherever a flag or a number is wanted.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class Question
    Inherits BusinessObject

    Private mSurveyId As Integer
    Private mQuestionId As Integer
    Private mCaption As String
    ''' <summary>
    ''' Stored as text of up to 3 characters under the mapping, not as a Boolean.
    ''' </summary>
    Private mIsRequired As String
    Private mResponseType As String
    Private mResponseTag As String
    Private mRegEx As String
    Private mMinValue As String
    Private mMaxValue As String

    Public Property SurveyId() As Integer
        Get
            Return mSurveyId
        End Get
        Set(ByVal Value As Integer)
            mSurveyId = Value
        End Set
    End Property

    Public Property QuestionId() As Integer
        Get
            Return mQuestionId
        End Get
        Set(ByVal Value As Integer)
            mQuestionId = Value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return mCaption
        End Get
        Set(ByVal Value As String)
            mCaption = Value
        End Set
    End Property

    Public Property IsRequired() As String
        Get
            Return mIsRequired
        End Get
        Set(ByVal Value As String)
            mIsRequired = Value
        End Set
    End Property

    Public Property ResponseType() As String
        Get
            Return mResponseType
        End Get
        Set(ByVal Value As String)
            mResponseType = Value
        End Set
    End Property

    Public Property ResponseTag() As String
        Get
            Return mResponseTag
        End Get
        Set(ByVal Value As String)
            mResponseTag = Value
        End Set
    End Property

    Public Property RegEx() As String
        Get
            Return mRegEx
        End Get
        Set(ByVal Value As String)
            mRegEx = Value
        End Set
    End Property

    Public Property MinValue() As String
        Get
            Return mMinValue
        End Get
        Set(ByVal Value As String)
            mMinValue = Value
        End Set
    End Property

    Public Property MaxValue() As String
        Get
            Return mMaxValue
        End Get
        Set(ByVal Value As String)
            mMaxValue = Value
        End Set
    End Property

    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load reads it on the next line, so
        ' this order has to be kept.
        FieldMappings = QuestionMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' Assigning Nothing leaves both integers at 0, while all seven strings start as empty
        ' strings instead of Nothing.
        mSurveyId = Nothing
        mQuestionId = Nothing
        mCaption = ""
        mIsRequired = ""
        mResponseType = ""
        mResponseTag = ""
        mRegEx = ""
        mMinValue = ""
        mMaxValue = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub
End Class
