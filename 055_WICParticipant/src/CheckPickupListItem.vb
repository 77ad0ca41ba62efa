' Extends the household address label for check pickup listings with the lead member's name,
' certification due date and last check-use date, plus agency, service site, WIC status, birth
' date and breastfeeding code. InitObject attaches the CheckPickupListItemMapping field map, loads
' field values through it, and then resets most of this class's own fields to empty strings,
' Date.MinValue or 0. CheckPickupListItems is the typed collection over these items.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class CheckPickupListItem
    Inherits ServiceSiteHouseholdAddressLabel

    Private mEldestHouseholdMemberId As String
    Private mCertificationDueDate As Date
    ''' <summary>
    ''' Household-level date; the lead member's own value is kept separately in
    ''' mLeadMemberLastCheckLastDateToUsed.
    ''' </summary>
    Private mLastCheckLastDateToUsed As Date

    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteName As String
    ''' <summary>
    ''' The three lead member name fields are not reset in InitObject, so they stay Nothing until
    ''' their setters run.
    ''' </summary>
    Private mLeadMemberFirstName As String
    Private mLeadMemberMiddleInitial As String
    Private mLeadMemberLastName As String
    Private mLeadMemberCertificationDueDate As Date
    Private mLeadMemberLastCheckLastDateToUsed As Date
    Private mWicStatusCode As String
    Private mDateOfBirth As Date
    Private mAmountBreastfeedingCode As String
    ''' <summary>
    ''' Backs the CertificationId property; the field name ends in capital ID while the property
    ''' uses Id.
    ''' </summary>
    Private mCertificationID As Integer

    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    Public Property EldestHouseholdMemberId() As String
        Get
            Return mEldestHouseholdMemberId
        End Get
        Set(ByVal Value As String)
            mEldestHouseholdMemberId = Value
        End Set
    End Property

    Public Property CertificationId() As Integer
        Get
            Return mCertificationID
        End Get
        Set(ByVal value As Integer)
            mCertificationID = value
        End Set
    End Property

    Public Property CertificationDueDate() As Date
        Get
            Return mCertificationDueDate
        End Get
        Set(ByVal Value As Date)
            mCertificationDueDate = Value
        End Set
    End Property

    Public Property LastCheckLastDateToUsed() As Date
        Get
            Return mLastCheckLastDateToUsed
        End Get
        Set(ByVal Value As Date)
            mLastCheckLastDateToUsed = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    Public Property LeadMemberFirstName() As String
        Get
            Return mLeadMemberFirstName
        End Get
        Set(ByVal Value As String)
            ' Trim strips leading and trailing whitespace, so "  abc " is stored as "abc";
            ' assigning Nothing throws NullReferenceException because Trim is called on it.
            mLeadMemberFirstName = Value.Trim()
        End Set
    End Property
    Public Property LeadMemberMiddleInitial() As String
        Get
            Return mLeadMemberMiddleInitial
        End Get
        Set(ByVal Value As String)
            ' Trimmed the same way as the first name: " J" becomes "J", and Nothing throws.
            mLeadMemberMiddleInitial = Value.Trim()
        End Set
    End Property
    Public Property LeadMemberLastName() As String
        Get
            Return mLeadMemberLastName
        End Get
        Set(ByVal Value As String)
            ' Same trimming rule; stored last names never carry outer whitespace.
            mLeadMemberLastName = Value.Trim()
        End Set
    End Property

    Public Property LeadMemberCertificationDueDate() As Date
        Get
            Return mLeadMemberCertificationDueDate
        End Get
        Set(ByVal Value As Date)
            mLeadMemberCertificationDueDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The property name ends in "Use" while its backing field ends in "Used", so code that refers
    ''' to it by name must use the property spelling.
    ''' </summary>
    Public Property LeadMemberLastCheckLastDateToUse() As Date
        Get
            Return mLeadMemberLastCheckLastDateToUsed
        End Get
        Set(ByVal Value As Date)
            mLeadMemberLastCheckLastDateToUsed = Value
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

    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth = Value
        End Set
    End Property

    Public Property AmountBreastfeedingCode() As String
        Get
            Return mAmountBreastfeedingCode
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeedingCode = Value
        End Set
    End Property

    Public Sub New()
        ' do nothing
    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping must be assigned before FieldValues.Load, which receives it as its argument.
        Me.FieldMappings = CheckPickupListItemMapping.GetMappings()

        ' Pulls/loads any values from table into the business objects field values
        FieldValues.Load(Me.FieldMappings)

        ' These resets run after the load, so once InitObject returns the fields listed here hold
        ' their empty defaults whatever Load did.
        mEldestHouseholdMemberId = String.Empty
        mCertificationDueDate = Date.MinValue
        mLastCheckLastDateToUsed = Date.MinValue
        mAgencyId = String.Empty
        mAgencyName = String.Empty
        mServiceSiteName = String.Empty
        mLeadMemberCertificationDueDate = Date.MinValue
        mLeadMemberLastCheckLastDateToUsed = Date.MinValue
        mWicStatusCode = String.Empty
        mDateOfBirth = Date.MinValue
        mAmountBreastfeedingCode = String.Empty
        mCertificationID = 0

    End Sub

    ''' <summary>
    ''' No validation is performed for this list item.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class

Public Class CheckPickupListItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As CheckPickupListItem
        Get
            ' DirectCast does no conversion; an element whose runtime type is not
            ' CheckPickupListItem or a subclass raises InvalidCastException.
            Return DirectCast(MyBase.Item(index), CheckPickupListItem)
        End Get
        Set(ByVal value As CheckPickupListItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
