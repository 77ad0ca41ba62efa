' Records the link between a vendor and a high-risk criterion with create and modify stamps, plus
' HighRiskCriteriaVendorManualSets for typed indexed access. Both constructors run InitObject for
' mappings and defaults. The two-argument constructor then fills in the vendor and criterion keys.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.CoreUtility
Imports Microsoft.VisualBasic

''' <summary>
''' Serializable lets runtime serializers include these fields, which are all strings, integers or
''' dates.
''' </summary>
<Serializable()> _
Public Class HighRiskCriteriaVendorManualSet
    Inherits DRALENIA.BPDS.BusinessObject

    Private mHighRiskCriteriaID As Integer
    Private mVENDORID As String
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

    Public Property HighRiskCriteriaID() As Integer
        Get
            Return Me.mHighRiskCriteriaID
        End Get
        Set(ByVal Value As Integer)
            Me.mHighRiskCriteriaID = Value
        End Set
    End Property

    Public Property VENDORID() As String
        Get
            Return Me.mVENDORID
        End Get
        Set(ByVal Value As String)
            Me.mVENDORID = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return Me.mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            Me.mCREATEUSERID = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property MODIFYUSERID() As String
        Get
            Return Me.mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            Me.mMODIFYUSERID = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    ''' <summary>
    ''' The keys are set after InitObject because InitObject resets them to "" and 0; setting them
    ''' first would lose them. Example: New("A", 7) yields VENDORID "A" and HighRiskCriteriaID 7,
    ''' with empty user ids and Date.MinValue dates.
    ''' </summary>
    Public Sub New(ByVal vendorID As String, ByVal highRiskCriteriaID As Integer)
        MyBase.New()
        Me.InitObject()
        Me.VENDORID = vendorID
        Me.HighRiskCriteriaID = highRiskCriteriaID
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load so that Load receives them. The dates
        ' start as Nothing, which is Date.MinValue.
        Me.FieldMappings = Mapping.HighRiskCriteriaVendorManualSetMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mHighRiskCriteriaID = 0
        Me.mVENDORID = ""
        Me.mCREATEUSERID = ""
        Me.mCreateDate = Nothing
        Me.mMODIFYUSERID = ""
        Me.mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

Public Class HighRiskCriteriaVendorManualSets
    Inherits DRALENIA.BPDS.BusinessObjectCollection


    ''' <summary>
    ''' The getter casts with CType, so an element of another type raises InvalidCastException. The
    ''' setter stores the value unchanged.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As HighRiskCriteriaVendorManualSet
        Get
            Return CType(MyBase.Item(index), HighRiskCriteriaVendorManualSet)
        End Get
        Set(ByVal value As HighRiskCriteriaVendorManualSet)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
