' Holds rows of an authorized vendor list. Each AuthorizedVendorListItem carries a vendor and its
' agency, the physical address, the enrollment date, the WIC contact name parts and a telephone
' number, all plain strings except the date. AuthorizedVendorListItems is the collection, declared
' first, with an Item that reads and writes entries as AuthorizedVendorListItem. An item's
' constructor runs InitObject, which takes mappings from AuthorizedVendorListItemMapping, loads
' field values from them and then sets every field to empty. Verify applies no rules.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS

Public Class AuthorizedVendorListItems

    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer. The getter's result is converted from the base item type, so an entry of
    ''' another type at that index fails at the conversion.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As AuthorizedVendorListItem
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As AuthorizedVendorListItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
Public Class AuthorizedVendorListItem

    Inherits BusinessObject

#Region "Private Variables"

    ''' <summary>
    ''' Both ids are strings in this list, not numeric keys.
    ''' </summary>
    Private mVendorId As String
    Private mAgencyId As String
    Private mAgencyName As String
    Private mVendorName As String
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mPhysicalCity As String
    Private mPhysicalZipCode As String
    ''' <summary>
    ''' The only non-string field; a new item holds Date.MinValue until it is filled.
    ''' </summary>
    Private mEnrollmentDate As Date
    Private mWicContactTitle As String
    Private mWicContactFirstName As String
    Private mWicContactLastName As String
    ''' <summary>
    ''' The salutation is kept apart from the title, first name and last name, and no code here
    ''' joins them into a display name.
    ''' </summary>
    Private mWicContactSalutation As String
    Private mTelephone As String

#End Region

#Region "Public Properties"

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal value As String)
            mAgencyName = value
        End Set
    End Property
    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal value As String)
            mVendorName = value
        End Set
    End Property
    Public Property PhysicalAddress1() As String
        Get
            Return mPhysicalAddress1
        End Get
        Set(ByVal value As String)
            mPhysicalAddress1 = value
        End Set
    End Property
    Public Property PhysicalAddress2() As String
        Get
            Return mPhysicalAddress2
        End Get
        Set(ByVal value As String)
            mPhysicalAddress2 = value
        End Set
    End Property
    Public Property PhysicalCity() As String
        Get
            Return mPhysicalCity
        End Get
        Set(ByVal value As String)
            mPhysicalCity = value
        End Set
    End Property
    Public Property PhysicalZipCode() As String
        Get
            Return mPhysicalZipCode
        End Get
        Set(ByVal value As String)
            mPhysicalZipCode = value
        End Set
    End Property
    Public Property EnrollmentDate() As Date
        Get
            Return mEnrollmentDate
        End Get
        Set(ByVal value As Date)
            mEnrollmentDate = value
        End Set
    End Property
    Public Property WicContactTitle() As String
        Get
            Return mWicContactTitle
        End Get
        Set(ByVal value As String)
            mWicContactTitle = value
        End Set
    End Property

    Public Property WicContactFirstName() As String
        Get
            Return mWicContactFirstName
        End Get
        Set(ByVal value As String)
            mWicContactFirstName = value
        End Set
    End Property

    Public Property WicContactLastName() As String
        Get
            Return mWicContactLastName
        End Get
        Set(ByVal value As String)
            mWicContactLastName = value
        End Set
    End Property
    Public Property WicContactSalutation() As String
        Get
            Return mWicContactSalutation
        End Get
        Set(ByVal value As String)
            mWicContactSalutation = value
        End Set
    End Property
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal value As String)
            mTelephone = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' MyBase.New runs before InitObject, so the base object exists when the mappings are assigned.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

    ''' <summary>
    ''' Mappings are fetched first and loaded into FieldValues. Each private field is then reset:
    ''' thirteen strings to an empty string and EnrollmentDate to Date.MinValue. As a result, a
    ''' fresh item returns no Nothing from any of its string properties.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = AuthorizedVendorListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVendorId = ""
        mAgencyId = ""
        mAgencyName = ""
        mVendorName = ""
        mPhysicalAddress1 = ""
        mPhysicalAddress2 = ""
        mPhysicalCity = ""
        mPhysicalZipCode = ""
        mEnrollmentDate = Date.MinValue
        mWicContactTitle = ""
        mWicContactFirstName = ""
        mWicContactLastName = ""
        mWicContactSalutation = ""
        mTelephone = ""
    End Sub

    ''' <summary>
    ''' Empty override, so an item passes Verify whatever it holds.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
