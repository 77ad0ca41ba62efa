' Carries a vendor's corrective action plan: an id, a plan date, free-text comments, the vendor id
' and audit user/date fields, kept through the BPDS business object base. Creating one runs
' InitObject, which pulls the field mappings from CorrectiveActionPlanMapping, loads values from
' them and then blanks every field. The class has no validation, and CorrectiveActionPlans exposes
' a typed Item for holding several plans.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class CorrectiveActionPlan

    Inherits BusinessObject

#Region "Private Variables"

    Private mCorrectiveActionPlanID As Integer
    Private mPlanDate As Date
    ''' <summary>
    ''' Comments is set to an empty string by InitObject, so on a new object it reads as empty
    ''' rather than Nothing.
    ''' </summary>
    Private mComments As String
    Private mVendorID As String
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

#End Region

#Region "Public Properties"

    Public Property CorrectiveActionPlanID() As Integer
        Get
            Return mCorrectiveActionPlanID
        End Get
        Set(ByVal Value As Integer)
            mCorrectiveActionPlanID = Value
        End Set
    End Property

    Public Property PlanDate() As Date
        Get
            Return mPlanDate
        End Get
        Set(ByVal Value As Date)
            mPlanDate = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal Value As String)
            mVendorID = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            mCREATEUSERID = Value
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

    Public Property MODIFYUSERID() As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            mMODIFYUSERID = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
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
    ''' The mapping call comes first so that FieldValues.Load has a mapping set to work from. Only
    ''' after that are the private fields reset, for example CorrectiveActionPlanID to 0 and
    ''' PlanDate to Date.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = CorrectiveActionPlanMapping.GetMappings

        FieldValues.Load(FieldMappings)

        mCorrectiveActionPlanID = 0
        mPlanDate = Date.MinValue
        mComments = ""
        mVendorID = ""
        mCREATEUSERID = ""
        mCreateDate = Date.MinValue
        mMODIFYUSERID = ""
        mModifyDate = Date.MinValue

    End Sub

#End Region

#Region "Verify"

    ''' <summary>
    ''' Left empty, so Verify accepts any state.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class CorrectiveActionPlans

    Inherits BusinessObjectCollection

#Region "Public Properties"

    ''' <summary>
    ''' Shadows the base Item to return and accept CorrectiveActionPlan. The setter passes the value
    ''' straight to the base collection at the same index.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As CorrectiveActionPlan
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As CorrectiveActionPlan)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
