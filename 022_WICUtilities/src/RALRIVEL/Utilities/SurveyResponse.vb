' Represents one answer given by a respondent to one survey question, keyed by respondent, survey,
' question number and language, and holding an answer code and optional memo text. Construction
' runs InitObject, which assigns this type's field mappings, loads FieldValues from them, and then
' resets all the backing fields. The properties only read and write those fields and perform no
' conversion. SurveyResponses is the typed collection, and it returns each element cast to
' SurveyResponse. Neither class in this file carries the Serializable attribute.
Imports WIC.Utilities
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Utilities.Mapping
Namespace Global.WIC.Utilities
    ''' <summary>
    ''' Verify is an empty override, so no rule over AnswerCode, MemoText or the key values is
    ''' checked in this class.
    ''' </summary>
    Public Class SurveyResponse
        Inherits BusinessObject

#Region "Member Variables"

        Private mRespondentId As Integer
        Private mSurveyId As Integer
        Private mQuestionNumber As Integer
        Private mLanguageCode As String
        ''' <summary>
        ''' AnswerCode and MemoText are separate fields, so a response can hold a coded answer, free
        ''' text, both or neither; both start as empty strings.
        ''' </summary>
        Private mAnswerCode As String
        Private mMemoText As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date


#End Region

#Region "Public Properties"

        Public Property RespondentId() As Integer
            Get
                Return mRespondentId
            End Get
            Set(ByVal value As Integer)
                mRespondentId = value
            End Set
        End Property

        Public Property SurveyId() As Integer
            Get
                Return mSurveyId
            End Get
            Set(ByVal value As Integer)
                mSurveyId = value
            End Set
        End Property

        Public Property QuestionNumber() As Integer
            Get
                Return mQuestionNumber
            End Get
            Set(ByVal value As Integer)
                mQuestionNumber = value
            End Set
        End Property

        Public Property LanguageCode() As String
            Get
                Return mLanguageCode
            End Get
            Set(ByVal value As String)
                mLanguageCode = value
            End Set
        End Property

        Public Property AnswerCode() As String
            Get
                Return mAnswerCode
            End Get
            Set(ByVal value As String)
                mAnswerCode = value
            End Set
        End Property

        Public Property MemoText() As String
            Get
                Return mMemoText
            End Get
            Set(ByVal value As String)
                mMemoText = value
            End Set
        End Property

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal value As String)
                mCreateUserId = value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal value As Date)
                mCreateDate = value
            End Set
        End Property

        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal value As String)
                mModifyUserId = value
            End Set
        End Property

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal value As Date)
                mModifyDate = value
            End Set
        End Property

#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            ' InitObject follows MyBase.New, so mappings and defaults are set before the
            ' constructor returns.
            InitObject()
        End Sub
#End Region

#Region "Object Initialization"

        ''' <summary>
        ''' Initializes a new object.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' The mapping set is stored before FieldValues.Load is called, since Load is handed
            ' that same set.
            Me.FieldMappings = SurveyResponseMapping.GetMappings()
            Me.FieldValues.Load(Me.FieldMappings)

            mRespondentId = 0
            mSurveyId = 0
            mQuestionNumber = 0
            mLanguageCode = ""
            ' An empty AnswerCode and MemoText are the starting state, so code reading a new
            ' response sees "" rather than Nothing unless a caller sets Nothing explicitly.
            mAnswerCode = ""
            mMemoText = ""
            mCreateUserId = ""
            ' Nothing for a Date stores DateTime.MinValue, so both audit dates hold that value
            ' until assigned.
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing

        End Sub

        ''' <summary>
        ''' Implements the abstract method
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' SurveyResponses is the typed collection for SurveyResponse items.
    ''' </summary>
    Public Class SurveyResponses
        Inherits BusinessObjectCollection
        ''' <summary>
        ''' Overloads shadows the untyped base indexer; CType raises InvalidCastException if the
        ''' item at that index is not a SurveyResponse.
        ''' </summary>
        Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As SurveyResponse
            Get
                Return CType(MyBase.Item(index), SurveyResponse)
            End Get


        End Property

    End Class
End Namespace
