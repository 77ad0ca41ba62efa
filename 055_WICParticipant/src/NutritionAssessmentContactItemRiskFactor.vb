' Carries one serializable risk-factor record tied to a nutrition assessment contact and to one of
' its items. InitObject attaches this table's field mappings and resets every field to a default.
' The public properties are plain pass-throughs to those fields with no checks. Verify overrides
' the base member and is left empty.
Imports System
Imports DRALENIA.BPDS

<Serializable()> _
Public Class NutritionAssessmentContactItemRiskFactor
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    ''' <summary>
    ''' Each field is named after its property and after the first name in the matching entry of
    ''' NutritionAssessmentContactItemRiskFactorMapping, one field per mapped column.
    ''' </summary>
    Private mNutritionAssessmentContactItemRiskFactorID As Integer
    Private mNutritionAssessmentContactID As Integer
    Private mNutritionAssessmentContactItemID As Integer
    Private mInterviewAgencyID As Integer
    Private mAmountBreastfeeding2 As String
    Private mRiskFactorID As String
    Private mCreateUserID As String
    Private mCreateDate As DateTime
    Private mModifyUserID As String
    Private mModifyDate As DateTime
#End Region

#Region "Public Properties"
    Public Property NutritionAssessmentContactItemRiskFactorID() As Integer
        Get
            Return mNutritionAssessmentContactItemRiskFactorID
        End Get
        Set(ByVal Value As Integer)
            mNutritionAssessmentContactItemRiskFactorID = Value
        End Set
    End Property

    Public Property NutritionAssessmentContactID() As Integer
        Get
            Return mNutritionAssessmentContactID
        End Get
        Set(ByVal Value As Integer)
            mNutritionAssessmentContactID = Value
        End Set
    End Property

    Public Property NutritionAssessmentContactItemID() As Integer
        Get
            Return mNutritionAssessmentContactItemID
        End Get
        Set(ByVal Value As Integer)
            mNutritionAssessmentContactItemID = Value
        End Set
    End Property

    Public Property InterviewAgencyID() As Integer
        Get
            Return mInterviewAgencyID
        End Get
        Set(ByVal Value As Integer)
            mInterviewAgencyID = Value
        End Set
    End Property


    ''' <summary>
    ''' The string properties accept any value, including Nothing or text longer than the mapped
    ''' lengths (10 here, 6 for RiskFactorID).
    ''' </summary>
    Public Property AmountBreastfeeding2() As String
        Get
            Return mAmountBreastfeeding2
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeeding2 = Value
        End Set
    End Property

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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


#End Region

#Region "Constructors"
    ''' <summary>
    ''' This constructor does not call InitObject itself; only the base constructor runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Methods"
    Protected Overloads Overrides Sub InitObject()
        MyBase.InitObject()
        ' This is assigned after MyBase.InitObject, so whatever the base leaves in FieldMappings
        ' is replaced by this table's list.
        FieldMappings = Mapping.NutritionAssessmentContactItemRiskFactorMapping.GetMappings()

        mNutritionAssessmentContactItemRiskFactorID = 0
        mNutritionAssessmentContactID = 0
        mNutritionAssessmentContactItemID = 0
        mInterviewAgencyID = 0
        ' AmountBreastfeeding2 starts as "4" rather than empty, so a new object carries that value
        ' unless a caller overwrites it.
        mAmountBreastfeeding2 = "4"
        mRiskFactorID = String.Empty
        mCreateUserID = String.Empty
        ' Dates start at Date.MinValue and strings at String.Empty rather than Nothing.
        mCreateDate = Date.MinValue
        mModifyUserID = String.Empty
        mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Nothing is checked here, so an object with zero IDs or an empty RiskFactorID passes Verify
    ''' unchanged.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
