' Holds one item of a nutrition assessment contact, linking it by ID to the contact and to an
' interview agency, interview, question, answer, short answer and comment, with create and modify
' audit stamps. InitObject attaches the column mappings from NutritionAssessmentContactItemMapping
' and resets every field, and the properties only read and write their backing fields.
Imports WIC.Participant.Mapping
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class NutritionAssessmentContactItem
    Inherits DRALENIA.BPDS.BusinessObject


#Region "Constructors"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Runs the base initialisation first, then assigns the mappings and defaults. Every ID starts
    ''' at 0, the user IDs as empty strings and the dates as Date.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.InitObject()

        FieldMappings = NutritionAssessmentContactItemMapping.GetMappings()

        mNutritionAssessmentContactItemID = 0
        mNutritionAssessmentContactID = 0
        mInterviewAgencyID = 0
        mInterviewID = 0
        mInterviewQuestionID = 0
        mInterviewAnswerID = 0
        mInterviewShortAnswerID = 0
        mInterviewCommentID = 0

        mCreateUserID = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserID = String.Empty
        mModifyDate = Date.MinValue
    End Sub

#End Region

#Region "Properties"

    Public Property NutritionAssessmentContactItemID() As Integer
        Get
            Return mNutritionAssessmentContactItemID
        End Get
        Set(ByVal value As Integer)
            mNutritionAssessmentContactItemID = value
        End Set
    End Property

    Public Property NutritionAssessmentContactID() As Integer
        Get
            Return mNutritionAssessmentContactID
        End Get
        Set(ByVal value As Integer)
            mNutritionAssessmentContactID = value
        End Set
    End Property

    Public Property InterviewAgencyID() As Integer
        Get
            Return mInterviewAgencyID
        End Get
        Set(ByVal value As Integer)
            mInterviewAgencyID = value
        End Set
    End Property

    Public Property InterviewID() As Integer
        Get
            Return mInterviewID
        End Get
        Set(ByVal value As Integer)
            mInterviewID = value
        End Set
    End Property

    ''' <summary>
    ''' Only InterviewQuestionID is Long; every other ID on this object is Integer, the same split
    ''' as in InterviewAgencyRiskFactor.
    ''' </summary>
    Public Property InterviewQuestionID() As Long
        Get
            Return mInterviewQuestionID
        End Get
        Set(ByVal value As Long)
            mInterviewQuestionID = value
        End Set
    End Property

    Public Property InterviewAnswerID() As Integer
        Get
            Return mInterviewAnswerID
        End Get
        Set(ByVal value As Integer)
            mInterviewAnswerID = value
        End Set
    End Property

    Public Property InterviewShortAnswerID() As Integer
        Get
            Return mInterviewShortAnswerID
        End Get
        Set(ByVal value As Integer)
            mInterviewShortAnswerID = value
        End Set
    End Property

    Public Property InterviewCommentID() As Integer
        Get
            Return mInterviewCommentID
        End Get
        Set(ByVal value As Integer)
            mInterviewCommentID = value
        End Set
    End Property

    ''' <summary>
    ''' The audit properties carry no logic of their own and hold whatever stamp the caller assigns.
    ''' </summary>
    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal value As String)
            mCreateUserID = value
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

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal value As String)
            mModifyUserID = value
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

#Region "Variables"

    Private mNutritionAssessmentContactItemID As Integer
    Private mNutritionAssessmentContactID As Integer
    Private mInterviewAgencyID As Integer
    Private mInterviewID As Integer
    ''' <summary>
    ''' Within this class, the backing fields are written only by InitObject and the property
    ''' setters.
    ''' </summary>
    Private mInterviewQuestionID As Long
    Private mInterviewAnswerID As Integer
    Private mInterviewShortAnswerID As Integer
    Private mInterviewCommentID As Integer

    Private mCreateUserID As String
    Private mCreateDate As Date
    Private mModifyUserID As String
    Private mModifyDate As Date

#End Region

#Region "Verify"

    ''' <summary>
    ''' Performs no checks, so any field values pass verification.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
