' Holds one line of a rebate invoice: the invoice id and sequence; the supplier, agreement,
' schedule and product it refers to; the issue year and month; the rebate per unit; a distribution
' item; units; audit fields; and a display product name. The constructor calls InitObject, which
' loads RebateInvoiceItemMapping into FieldValues and resets every field to its declared default.
' Verify rebuilds BrokenRules but requires only InvoiceId and InvoiceSequence to be nonzero, so
' every other field may stay at its default and still pass.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common

Public Class RebateInvoiceItem
    Inherits BusinessObject

#Region "Constructors"
    ''' <summary> Constructor. </summary>
    Public Sub New()
        ' Init object
        InitObject()
    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' InvoiceId together with InvoiceSequence is the pair Verify requires; zero in either is
    ''' reported as missing.
    ''' </summary>
    Private mInvoiceId As Integer = 0
    Public Property InvoiceId() As Integer
        Get
            Return mInvoiceId
        End Get
        Set(ByVal value As Integer)
            mInvoiceId = value
        End Set
    End Property

    Private mInvoiceSequence As Integer = 0
    Public Property InvoiceSequence() As Integer
        Get
            Return mInvoiceSequence
        End Get
        Set(ByVal value As Integer)
            mInvoiceSequence = value
        End Set
    End Property

    Private mSupplierId As Integer = 0
    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal value As Integer)
            mSupplierId = value
        End Set
    End Property

    ''' <summary>
    ''' SupplierId, AgreementId, ScheduleId and ProductId are stored but not validated, so zero is
    ''' accepted for each.
    ''' </summary>
    Private mAgreementId As Integer = 0
    Public Property AgreementId() As Integer
        Get
            Return mAgreementId
        End Get
        Set(ByVal value As Integer)
            mAgreementId = value
        End Set
    End Property

    Private mScheduleId As Integer = 0
    Public Property ScheduleId() As Integer
        Get
            Return mScheduleId
        End Get
        Set(ByVal value As Integer)
            mScheduleId = value
        End Set
    End Property

    Private mProductId As Integer = 0
    Public Property ProductId() As Integer
        Get
            Return mProductId
        End Get
        Set(ByVal value As Integer)
            mProductId = value
        End Set
    End Property

    ''' <summary>
    ''' IssueYear and IssueMonth are plain Integers with no range check; zero is their unset value
    ''' and Verify does not test them.
    ''' </summary>
    Private mIssueYear As Integer = 0
    Public Property IssueYear() As Integer
        Get
            Return mIssueYear
        End Get
        Set(ByVal value As Integer)
            mIssueYear = value
        End Set
    End Property

    Private mIssueMonth As Integer = 0
    Public Property IssueMonth() As Integer
        Get
            Return mIssueMonth
        End Get
        Set(ByVal value As Integer)
            mIssueMonth = value
        End Set
    End Property

    ''' <summary>
    ''' RebatePerUnit and Units are Decimals, so fractional units are kept; no amount is derived
    ''' from the two in this class.
    ''' </summary>
    Private mRebatePerUnit As Decimal = 0
    Public Property RebatePerUnit() As Decimal
        Get
            Return mRebatePerUnit
        End Get
        Set(ByVal value As Decimal)
            mRebatePerUnit = value
        End Set
    End Property

    Private mDistributionItemId As Integer = 0
    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal value As Integer)
            mDistributionItemId = value
        End Set
    End Property

    Private mUnits As Decimal = 0
    Public Property Units() As Decimal
        Get
            Return mUnits
        End Get
        Set(ByVal value As Decimal)
            mUnits = value
        End Set
    End Property

    Private mCreateUser As String = ""
    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
        End Set
    End Property

    ''' <summary>
    ''' An unset audit date holds DateTime.MinValue, the value Nothing gives a DateTime.
    ''' </summary>
    Private mCreateDate As DateTime = Nothing
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUser As String = ""
    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
        End Set
    End Property

    Private mModifyDate As DateTime = Nothing
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


    ''' <summary>
    ''' ProductName starts empty, is reset by InitObject like the other fields, and is not checked
    ''' by Verify.
    ''' </summary>
    Private mProductName As String = ""
    Public Property ProductName() As String
        Get
            Return mProductName
        End Get
        Set(ByVal Value As String)
            mProductName = Value
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary> Initializes all fields for a new object with default values </summary>
    Protected Overrides Sub InitObject()
        ' Set up the properties
        Me.FieldMappings = Mapping.RebateInvoiceItemMapping.GetMappings()
        ' Mappings are loaded first, then the backing fields are reset to the same values as their
        ' declarations.
        Me.FieldValues.Load(FieldMappings)
        ' Resetting here means the fields end at their defaults whenever InitObject runs.
        mInvoiceId = 0
        mInvoiceSequence = 0
        mSupplierId = 0
        mAgreementId = 0
        mScheduleId = 0
        mProductId = 0
        mIssueYear = 0
        mIssueMonth = 0
        mRebatePerUnit = 0
        mDistributionItemId = 0
        mUnits = 0
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
        mProductName = ""
    End Sub


    ''' <summary> Verifies the business rules. </summary>
    Public Overrides Sub Verify()
        ' Clearing first means each call reports only the present values.
        BrokenRules.Clear()
        Dim ResourceManager As New ResourceManager
        Try
            ' Integer.Equals(0) compares against a boxed Integer zero, which matches; only exact
            ' zero fails, so a negative id passes.
            If Me.InvoiceId.Equals(0) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Invoice Id"), "", "InvoiceId")
            End If
            ' Message 10032 has its {Control Label} placeholder replaced by the label, and the
            ' last argument names the property the rule belongs to.
            If Me.InvoiceSequence.Equals(0) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Invoice Sequence"), "", "InvoiceSequence")
            End If


        Catch ex As Exception
            ' An exception in the lookup or the checks becomes one error with an empty property
            ' name, and any rule added before it is kept.
            Me.BrokenRules.Add(LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ResourceManager = Nothing
        End Try
    End Sub
#End Region

End Class
