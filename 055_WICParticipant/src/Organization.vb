' Holds one partner organization's record, its create and modify audit fields, and its agency
' links in an OrganizationAgencies collection. InitObject first loads the OrganizationMapping
' mappings into the base FieldValues and then resets every scalar field, while the link collection
' is reached only through its own property. Each property stores and returns its value unchanged,
' with no checks. The links point back to this record by OrganizationId, which both classes hold
' as an Integer. Unlike OnSiteListItem, the class carries no Serializable attribute.
Imports DRALENIA.BPDS

''' <summary>
''' A partner organization with address, phones, email, contact, outreach and active flags, an
''' ordering value and its agency links in OrganizationAgencies.
''' </summary>
Public Class Organization
    Inherits BusinessObject

    ''' <summary>
    ''' This is 0 after InitObject. OrganizationAgency carries an OrganizationId of the same Integer
    ''' type.
    ''' </summary>
    Private mOrganizationId As Integer
    ''' <summary>
    ''' Name and address strings are free text here; no length or format rule is applied to any of
    ''' them, StateCode and ZipCode included.
    ''' </summary>
    Private mOrganizationName As String
    Private mAddress1 As String
    Private mAddress2 As String
    Private mCity As String
    Private mStateCode As String
    Private mZipCode As String
    Private mCountyCode As String
    Private mTelephone1 As String
    Private mTelephone2 As String
    Private mEmailAddress As String
    Private mContactName As String

    ''' <summary>
    ''' IsOutreachAgency and IsActive are independent, so an organization can be an outreach agency
    ''' while inactive.
    ''' </summary>
    Private mIsOutreachAgency As Boolean
    ''' <summary>
    ''' IsActive starts False, so a freshly initialised Organization reads as inactive until it is
    ''' set.
    ''' </summary>
    Private mIsActive As Boolean
    ''' <summary>
    ''' SortValue starts at 0 for every fresh Organization, so records not yet given a value tie at
    ''' 0 when ordered by it.
    ''' </summary>
    Private mSortValue As Integer
    ''' <summary>
    ''' InitObject does not set this, so it stays Nothing until assigned, and reading Item or Count
    ''' through it before then fails.
    ''' </summary>
    Private mOrganizationAgencies As OrganizationAgencies
    Private mCreateUserId As String
    ''' <summary>
    ''' DateTime here and Date in OnSiteListItem are the same System.DateTime type in Visual Basic.
    ''' </summary>
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    ''' <summary>
    ''' Changing OrganizationId does not touch the OrganizationId stored in each OrganizationAgency
    ''' of OrganizationAgencies, so the two can differ until the links are updated as well.
    ''' </summary>
    Public Property OrganizationId() As Integer
        Get
            Return mOrganizationId
        End Get
        Set(ByVal value As Integer)
            mOrganizationId = value
        End Set
    End Property

    Public Property OrganizationName() As String
        Get
            Return mOrganizationName
        End Get
        Set(ByVal value As String)
            mOrganizationName = value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return mAddress1
        End Get
        Set(ByVal value As String)
            mAddress1 = value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mAddress2
        End Get
        Set(ByVal value As String)
            mAddress2 = value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal value As String)
            mCity = value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal value As String)
            mStateCode = value
        End Set
    End Property

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal value As String)
            mZipCode = value
        End Set
    End Property

    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal value As String)
            mCountyCode = value
        End Set
    End Property

    Public Property Telephone1() As String
        Get
            Return mTelephone1
        End Get
        Set(ByVal value As String)
            mTelephone1 = value
        End Set
    End Property

    Public Property Telephone2() As String
        Get
            Return mTelephone2
        End Get
        Set(ByVal value As String)
            mTelephone2 = value
        End Set
    End Property

    Public Property EmailAddress() As String
        Get
            Return mEmailAddress
        End Get
        Set(ByVal value As String)
            mEmailAddress = value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return mContactName
        End Get
        Set(ByVal value As String)
            mContactName = value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal value As Boolean)
            mIsActive = value
        End Set
    End Property

    Public Property IsOutreachAgency() As Boolean
        Get
            Return mIsOutreachAgency
        End Get
        Set(ByVal value As Boolean)
            mIsOutreachAgency = value
        End Set
    End Property

    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal value As Integer)
            mSortValue = value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the whole collection, links included, and accepts Nothing; nothing here
    ''' copies this record's OrganizationId into the links.
    ''' </summary>
    Public Property OrganizationAgencies() As OrganizationAgencies
        Get
            Return mOrganizationAgencies
        End Get
        Set(ByVal value As OrganizationAgencies)
            mOrganizationAgencies = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    ''' <summary>
    ''' Audit values are stored as given; no setter fills CreateDate or ModifyDate with the current
    ''' time, so callers must assign them.
    ''' </summary>
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property


    ''' <summary>
    ''' Sets nothing itself; the field defaults come only from InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()

        ' FieldMappings must be assigned before FieldValues.Load, which receives them.
        FieldMappings = Mapping.OrganizationMapping.GetMappings
        MyBase.FieldValues.Load(FieldMappings)

        ' Every string starts as String.Empty and the Integers as 0, so an unloaded Organization
        ' has OrganizationId 0.
        mOrganizationId = 0
        mOrganizationName = String.Empty
        mAddress1 = String.Empty
        mAddress2 = String.Empty
        mCity = String.Empty
        mStateCode = String.Empty
        mZipCode = String.Empty
        mCountyCode = String.Empty
        mTelephone1 = String.Empty
        mTelephone2 = String.Empty
        mEmailAddress = String.Empty
        mContactName = String.Empty
        mIsOutreachAgency = False
        mIsActive = False
        mSortValue = 0
        mCreateUserId = String.Empty
        ' Nothing leaves both audit dates at DateTime.MinValue until they are assigned.
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Verify checks nothing, so an Organization with OrganizationId 0 or an empty name passes it.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
