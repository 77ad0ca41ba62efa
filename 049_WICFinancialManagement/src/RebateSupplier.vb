' Holds one rebate supplier's identity, address, contact, tax, status and audit fields as plain
' read/write properties. The constructor runs InitObject. InitObject first attaches the field
' mappings from RebateSupplierMapping and loads FieldValues from them. It then resets every
' backing field to a neutral default: zero for the id, empty strings for the text fields and
' Nothing for the two Date fields.
Imports WIC.FinancialManagement.Mapping

Public Class RebateSupplier
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    ''' <summary>
    ''' InitObject sets this Integer key to 0, so a new supplier reports 0 until a value is
    ''' assigned.
    ''' </summary>
    Private mSupplierId As Integer
    Private mSupplierName As String
    Private mAddress1 As String
    Private mAddress2 As String
    Private mCity As String
    Private mStateCode As String
    Private mZipCode As String
    Private mContactSalutation As String
    Private mContactFirstName As String
    Private mContactLastName As String
    Private mEmailAddress As String
    Private mTelephone As String
    Private mFaxNumber As String
    Private mFederalTaxId As String
    Private mStatusCode As String
    Private mRemarks As String
    Private mCreateUser As String
    ''' <summary>
    ''' CreateDate and ModifyDate are value-type Date fields. The Nothing assigned to them in
    ''' InitObject therefore becomes Date.MinValue, not a null, and the only way to spot an unset
    ''' date is to compare it with that value.
    ''' </summary>
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date
#End Region

#Region "Properties"
    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal Value As Integer)
            mSupplierId = Value
        End Set
    End Property

    ''' <summary>
    ''' Each setter copies its value straight into the backing field with no trimming, length check
    ''' or null guard. Assigning Nothing to a text property therefore replaces the empty-string
    ''' default that InitObject set.
    ''' </summary>
    Public Property SupplierName() As String
        Get
            Return mSupplierName
        End Get
        Set(ByVal Value As String)
            mSupplierName = Value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return mAddress1
        End Get
        Set(ByVal Value As String)
            mAddress1 = Value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mAddress2
        End Get
        Set(ByVal Value As String)
            mAddress2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Public Property ContactSalutation() As String
        Get
            Return mContactSalutation
        End Get
        Set(ByVal Value As String)
            mContactSalutation = Value
        End Set
    End Property

    Public Property ContactFirstName() As String
        Get
            Return mContactFirstName
        End Get
        Set(ByVal Value As String)
            mContactFirstName = Value
        End Set
    End Property

    Public Property ContactLastName() As String
        Get
            Return mContactLastName
        End Get
        Set(ByVal Value As String)
            mContactLastName = Value
        End Set
    End Property

    Public Property EmailAddress() As String
        Get
            Return mEmailAddress
        End Get
        Set(ByVal Value As String)
            mEmailAddress = Value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    Public Property FaxNumber() As String
        Get
            Return mFaxNumber
        End Get
        Set(ByVal Value As String)
            mFaxNumber = Value
        End Set
    End Property

    Public Property FederalTaxId() As String
        Get
            Return mFederalTaxId
        End Get
        Set(ByVal Value As String)
            mFederalTaxId = Value
        End Set
    End Property

    Public Property StatusCode() As String
        Get
            Return mStatusCode
        End Get
        Set(ByVal Value As String)
            mStatusCode = Value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return mRemarks
        End Get
        Set(ByVal Value As String)
            mRemarks = Value
        End Set
    End Property

    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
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

    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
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

#Region "Methods"
    ''' <summary>
    ''' Calls InitObject so that each new instance has its mappings, loaded FieldValues and field
    ''' defaults in place before any property is read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before the next line runs. FieldValues.Load is handed
        ' FieldMappings and would otherwise receive whatever that member held before.
        FieldMappings = RebateSupplierMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Text fields start as empty strings rather than Nothing, so callers can concatenate or
        ' compare them without null checks, until a setter stores Nothing.
        mSupplierId = 0
        mSupplierName = ""
        mAddress1 = ""
        mAddress2 = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mContactSalutation = ""
        mContactFirstName = ""
        mContactLastName = ""
        mEmailAddress = ""
        mTelephone = ""
        mFaxNumber = ""
        mFederalTaxId = ""
        mStatusCode = ""
        mRemarks = ""
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Overridden with an empty body, so calling Verify on a supplier checks no field and raises
    ''' nothing.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
