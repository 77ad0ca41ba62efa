' Holds one risk factor recorded against an agency's interview answer, identified by agency,
' interview, question, answer and risk-factor IDs, with create and modify audit stamps. InitObject
' attaches the column mappings from InterviewAgencyRiskFactorMapping and resets the fields, and
' the properties only read and write their backing fields.
Imports WIC.Participant.Mapping
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class InterviewAgencyRiskFactor
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Constructors"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' After the base initialisation and the mapping assignment, every ID is set to 0, the user IDs
    ''' to empty strings and the dates to Date.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.InitObject()

        FieldMappings = InterviewAgencyRiskFactorMapping.GetMappings()

        mInterviewAgencyID = 0
        mInterviewID = 0
        mInterviewQuestionID = 0
        mInterviewAnswerID = 0
        mRiskFactorID = String.Empty

        mCreateUserID = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserID = String.Empty
        mModifyDate = Date.MinValue
    End Sub

#End Region

#Region "Properties"

    Public Property InterviewAgencyID() As Integer
        Get
            Return mInterviewAgencyID
        End Get
        Set(ByVal Value As Integer)
            mInterviewAgencyID = Value
        End Set
    End Property

    Public Property InterviewID() As Integer
        Get
            Return mInterviewID
        End Get
        Set(ByVal Value As Integer)
            mInterviewID = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed Long here, while the table mapping declares InterviewQuestionID as Int32.
    ''' </summary>
    Public Property InterviewQuestionID() As Long
        Get
            Return mInterviewQuestionID
        End Get
        Set(ByVal Value As Long)
            mInterviewQuestionID = Value
        End Set
    End Property

    Public Property InterviewAnswerID() As Integer
        Get
            Return mInterviewAnswerID
        End Get
        Set(ByVal Value As Integer)
            mInterviewAnswerID = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string. UpdateAnswer matches it by exact text against split comma-separated IDs,
    ''' and the mapping gives the column 6 characters.
    ''' </summary>
    Public Property RiskFactorID() As String
        Get
            Return mRiskFactorID
        End Get
        Set(ByVal Value As String)
            mRiskFactorID = Value
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property

    ''' <summary>
    ''' UpdateAnswer sets the create stamp only on rows it creates, but sets the modify stamp on
    ''' every row it keeps or adds.
    ''' </summary>
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region "Variables"

    Private mInterviewAgencyID As Integer
    Private mInterviewID As Integer
    Private mInterviewQuestionID As Long
    Private mInterviewAnswerID As Integer
    Private mRiskFactorID As String

    Private mCreateUserID As String
    Private mCreateDate As Date
    Private mModifyUserID As String
    Private mModifyDate As Date

#End Region

#Region "Verify"

    ''' <summary>
    ''' Performs no checks, so any combination of field values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
