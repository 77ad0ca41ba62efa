' Describes one line of a high-risk analysis: the criterion it refers to, whether it was
' auto-assigned, an operator string with a value and a factor, an include flag and the resulting
' risk score, plus audit fields. The constructor calls InitObject, which takes its mappings from
' HighRiskAnalysisResultsDetailsMapping, loads values, then resets the criterion fields.
' HighRiskAnalysisResultsDetails gives typed indexed access to a set of these rows. No code here
' computes RiskScore from Value, Factor or Operator; each is stored exactly as assigned.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class HighRiskAnalysisResultsDetail

    Inherits BusinessObject

#Region "Private Variables"

    Private mHighRiskAnalysisResultsDetailsID As Integer
    Private mHighRiskAnalysisResultsID As Integer
    Private mHighRiskCriteriaID As Integer
    Private mAutoAssign As Boolean
    Private mOperator As String
    Private mValue As Decimal
    Private mFactor As Decimal
    Private mInclude As Boolean
    Private mRiskScore As Decimal
    Private mCreateUserId As String
    Private mCreateDTTM As Date
    Private mModifyUserId As String
    Private mModifyDTTM As Date

#End Region

#Region "Public Properties"

    Public Property HighRiskAnalysisResultsDetailsID() As Integer
        Get
            Return mHighRiskAnalysisResultsDetailsID
        End Get
        Set(ByVal Value As Integer)
            mHighRiskAnalysisResultsDetailsID = Value
        End Set
    End Property

    Public Property HighRiskAnalysisResultsID() As Integer
        Get
            Return mHighRiskAnalysisResultsID
        End Get
        Set(ByVal Value As Integer)
            mHighRiskAnalysisResultsID = Value
        End Set
    End Property

    Public Property HighRiskCriteriaID() As Integer
        Get
            Return mHighRiskCriteriaID
        End Get
        Set(ByVal Value As Integer)
            mHighRiskCriteriaID = Value
        End Set
    End Property

    Public Property AutoAssign() As Boolean
        Get
            Return mAutoAssign
        End Get
        Set(ByVal Value As Boolean)
            mAutoAssign = Value
        End Set
    End Property

    ''' <summary>
    ''' Operator is a VB keyword, so the property name is bracketed. Callers still write
    ''' obj.Operator without brackets.
    ''' </summary>
    Public Property [Operator]() As String
        Get
            Return mOperator
        End Get
        Set(ByVal Value As String)
            mOperator = Value
        End Set
    End Property

    ''' <summary>
    ''' Inside the setter, Value refers to the parameter, which shadows this property, so mValue =
    ''' Value assigns the incoming number.
    ''' </summary>
    Public Property Value() As Decimal
        Get
            Return mValue
        End Get
        Set(ByVal Value As Decimal)
            mValue = Value
        End Set
    End Property

    Public Property Factor() As Decimal
        Get
            Return mFactor
        End Get
        Set(ByVal Value As Decimal)
            mFactor = Value
        End Set
    End Property

    Public Property Include() As Boolean
        Get
            Return mInclude
        End Get
        Set(ByVal Value As Boolean)
            mInclude = Value
        End Set
    End Property

    Public Property RiskScore() As Decimal
        Get
            Return mRiskScore
        End Get
        Set(ByVal Value As Decimal)
            mRiskScore = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDTTM() As Date
        Get
            Return mCreateDTTM
        End Get
        Set(ByVal Value As Date)
            mCreateDTTM = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDTTM() As Date
        Get
            Return mModifyDTTM
        End Get
        Set(ByVal Value As Date)
            mModifyDTTM = Value
        End Set
    End Property

#End Region

#Region "New"

    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

#End Region

#Region "Init Object"

    ''' <summary>
    ''' Nothing converts to each field's type default: 0 for the Integer and Decimal fields, and
    ''' False for AutoAssign and Include. Operator alone is set to an empty string. The audit fields
    ''' are left at their own defaults, which is Nothing for the user ids and Date.MinValue for the
    ''' dates.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = HighRiskAnalysisResultsDetailsMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mHighRiskAnalysisResultsDetailsID = Nothing
        mHighRiskAnalysisResultsID = Nothing
        mHighRiskCriteriaID = Nothing
        mAutoAssign = Nothing
        mOperator = ""
        mValue = Nothing
        mFactor = Nothing
        mInclude = Nothing
        mRiskScore = Nothing
    End Sub

#End Region


#Region "Verify"

    ''' <summary>
    ''' Empty, so every combination of operator, value and factor passes.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region
End Class

Public Class HighRiskAnalysisResultsDetails

    Inherits BusinessObjectCollection

#Region "Public Properties"

    ''' <summary>
    ''' Shadowing Item gives a typed getter and setter. It hides the base member only when the
    ''' collection is used through this class.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As HighRiskAnalysisResultsDetail
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As HighRiskAnalysisResultsDetail)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
