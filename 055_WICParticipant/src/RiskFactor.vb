' Holds risk factor values: certification id, risk factor code, assignment method, high-risk and
' deleted flags, breastfeeding amounts, status and age category codes, and audit values. Alongside
' it is a lighter list item with an id, a description and a certification id, plus a typed
' collection of those list items. Both item classes call InitObject from their own constructors,
' but only RiskFactor loads field mappings, from RiskFactorMapping. Verify performs no checks in
' either class.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Participant.Mapping


''' <summary>
''' Only this class in the file is marked Serializable; its constructor runs InitObject directly.
''' </summary>
<Serializable()> Public Class RiskFactor
    Inherits BusinessObject

    Private mCertificationId As Integer
    Private mRiskFactorCode As String
    Private mAssignmentMethod As String
    Private mIsHighRisk As Boolean
    Private mIsVENARisk As Boolean
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mUpdateRecordCode As String
    Private mWicStatusCode As String
    Private mAgeCategoryId As String
    Private mIsDeleted As Boolean
    Private mAmountBreastfeeding As String
    Private mAmountBreastfeeding2 As String

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As Integer)
            mCertificationId = Value
        End Set
    End Property

    Public Property RiskFactorCode() As String
        Get
            Return mRiskFactorCode
        End Get
        Set(ByVal Value As String)
            mRiskFactorCode = Value
        End Set
    End Property

    Public Property AssignmentMethod() As String
        Get
            Return mAssignmentMethod
        End Get
        Set(ByVal Value As String)
            mAssignmentMethod = Value
        End Set
    End Property

    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mIsHighRisk = Value
        End Set
    End Property

    Public Property IsVENARisk() As Boolean
        Get
            Return mIsVENARisk
        End Get
        Set(ByVal Value As Boolean)
            mIsVENARisk = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property


    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    Public Property AgeCategoryId() As String
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal Value As String)
            mAgeCategoryId = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return mIsDeleted
        End Get
        Set(ByVal Value As Boolean)
            mIsDeleted = Value
        End Set
    End Property

    Public Property AmountBreastfeeding() As String
        Get
            Return mAmountBreastfeeding
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeeding = Value
        End Set
    End Property

    Public Property AmountBreastfeeding2() As String
        Get
            Return mAmountBreastfeeding2
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeeding2 = Value
        End Set
    End Property

    ''' <summary>
    ''' FieldMappings is assigned before FieldValues.Load because Load takes it. CertificationId
    ''' becomes 0, IsHighRisk and IsDeleted become False, the dates become DateTime.MinValue and the
    ''' listed strings become "". mIsVENARisk is not assigned here.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = RiskFactorMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mCertificationId = Nothing
        mRiskFactorCode = ""
        mAssignmentMethod = ""
        mIsHighRisk = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mUpdateRecordCode = ""
        mAgeCategoryId = ""
        mWicStatusCode = ""
        mIsDeleted = False
        mAmountBreastfeeding = ""
        mAmountBreastfeeding2 = ""
    End Sub

    ''' <summary>
    ''' Performs no checks, so any field values are accepted.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Calls InitObject explicitly, so mappings are loaded and fields reset by the time New
    ''' returns.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

End Class

''' <summary>
''' Lightweight item with no field mappings. It holds a risk factor id and description together with
''' a certification id.
''' </summary>
Public Class RiskFactorListItem
    Inherits BusinessObject

    Private mRiskFactorId As String
    Private mDescription As String
    Private mCertificationId As Integer

    ''' <summary>
    ''' Calls InitObject so the strings start as "" rather than Nothing.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Public Property RiskFactorId() As String
        Get
            Return mRiskFactorId
        End Get
        Set(ByVal Value As String)
            mRiskFactorId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As Integer)
            mCertificationId = Value
        End Set
    End Property

    ''' <summary>
    ''' CertificationId is reset through its property setter, which only writes the field, so the
    ''' effect is the same as assigning 0 to mCertificationId.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mRiskFactorId = ""
        mDescription = ""
        CertificationId = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed collection of RiskFactorListItem; reading an entry of another type throws
''' InvalidCastException.
''' </summary>
Public Class RiskFactorListItems
    Inherits BusinessObjectCollection

#Region " Public Methods "
    Public Overloads Property Item(ByVal index As Integer) As RiskFactorListItem
        Get
            Return CType(MyBase.Item(index), RiskFactorListItem)
        End Get
        Set(ByVal Value As RiskFactorListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region
End Class
