' Exposes a vendor's addresses and contacts as flat read-only strings for reporting, and defines a
' simple settable row type for vendor address listings. Each Vendor_Report property filters the
' Addresses or Contacts table of the AddressesAndContacts dataset with a fixed expression. It
' takes the first matching row and returns one of its columns, or an empty string when nothing
' matches. Nothing is cached: every property read runs its own Select, so values reflect the
' table's rows at the moment of the read. VendorAddressReportListItem holds six strings that a
' caller sets directly, and its InitObject resets them all to empty strings.
Imports System.Data
Imports System.Data.SqlClient
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Exceptions
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports WIC.Utilities
Imports WIC.Vendor.ConstantsVendor
Imports WIC.Vendor.BusinessProcess
Imports WIC.Vendor.DataAccess
Imports WIC.Common

Partial Public Class Vendor_Report
    Inherits Vendor_App

#Region " AddressesAndContacts "

#Region " Properties "

#Region " PhysicalAddress1 "

    ''' <summary>
    ''' Physical-address fields come from rows whose TableName is 'Vendor' and AddressType is
    ''' 'Phys'. A row with TableName 'Vendor' and AddressType 'Mail' is skipped here and is read by
    ''' the Mailing properties instead. The same filter string is repeated in each of the seven
    ''' properties that read the physical row, including CountyCode and MunicipalityCode, so
    ''' changing it means changing every copy.
    ''' </summary>
    Public ReadOnly Property PhysicalAddress1() As String
        Get
            ' Select returns a DataRow array, which CType converts to the typed row array; it
            ' would throw InvalidCastException if the returned array were not of that element
            ' type. Select returns an empty array, not Nothing, when no row matches.
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
            ' Only the first row Select returns is used, so with two 'Phys' vendor rows the second
            ' is ignored. With zero rows the Length test fails and the property falls through to
            ' the empty string, so a caller cannot tell a missing address from a blank Address1.
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Address1
            Return ""
        End Get
    End Property

    Public ReadOnly Property PhysicalAddress2() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
            ' Address2 is read by a separate Select from PhysicalAddress1, and both take the first
            ' 'Phys' row; they describe the same row as long as the table is unchanged between the
            ' two reads.
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Address2
            Return ""
        End Get
    End Property

    Public ReadOnly Property PhysicalCity() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).City
            Return ""
        End Get
    End Property

    Public ReadOnly Property PhysicalStateCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).StateCd
            Return ""
        End Get
    End Property

    Public ReadOnly Property PhysicalZipCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).ZIPCode
            Return ""
        End Get
    End Property

#End Region

    ''' <summary>
    ''' County comes from the physical address row, not a separate query, so a vendor with only a
    ''' 'Mail' row reports an empty county.
    ''' </summary>
    Public ReadOnly Property CountyCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).CountyCd
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Municipality likewise comes only from the physical row; an empty string means either no
    ''' 'Phys' vendor row exists or the column itself is blank.
    ''' </summary>
    Public ReadOnly Property MunicipalityCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).LegalMunicipalityID
            Return ""
        End Get
    End Property


#Region " MailingAddress "

    ''' <summary>
    ''' Mailing fields follow the same first-row rule with AddressType 'Mail', and the filter is
    ''' repeated in all five mailing properties.
    ''' </summary>
    Public ReadOnly Property MailingAddress1() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Mail'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Address1
            Return ""
        End Get
    End Property

    Public ReadOnly Property MailingAddress2() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Mail'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Address2
            Return ""
        End Get
    End Property

    Public ReadOnly Property MailingCity() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Mail'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).City
            Return ""
        End Get
    End Property

    Public ReadOnly Property MailingStateCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Mail'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).StateCd
            Return ""
        End Get
    End Property

    Public ReadOnly Property MailingZipCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Mail'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).ZIPCode
            Return ""
        End Get
    End Property

#End Region

#Region " BankingAddress "

    ''' <summary>
    ''' Banking fields use AddressType 'Bank'. A vendor with 'Phys' and 'Mail' rows but no 'Bank'
    ''' row gets empty strings from all five banking properties.
    ''' </summary>
    Public ReadOnly Property BankingAddress1() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Bank'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Address1
            Return ""
        End Get
    End Property

    Public ReadOnly Property BankingAddress2() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Bank'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Address2
            Return ""
        End Get
    End Property

    Public ReadOnly Property BankingCity() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Bank'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).City
            Return ""
        End Get
    End Property

    Public ReadOnly Property BankingStateCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Bank'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).StateCd
            Return ""
        End Get
    End Property

    Public ReadOnly Property BankingZipCode() As String
        Get
            Dim d As dsAddressesAndContacts.AddressesRow() = CType(AddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Bank'"), dsAddressesAndContacts.AddressesRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).ZIPCode
            Return ""
        End Get
    End Property

#End Region

#Region " WIC Contact properties "

    ''' <summary>
    ''' Contact lookups filter the Contacts table on ContactType alone, with no TableName condition,
    ''' so any 'WICContact' row in the table matches. The first one returned supplies the title, the
    ''' salutation and both names.
    ''' </summary>
    Public ReadOnly Property WicContactTitle() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'WICContact'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Title
            Return ""
        End Get
    End Property

    Public ReadOnly Property WicContactSalutation() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'WICContact'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).Salutation
            Return ""
        End Get
    End Property

    Public ReadOnly Property WicContactLastName() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'WICContact'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).LastName
            Return ""
        End Get
    End Property

    Public ReadOnly Property WicContactFirstName() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'WICContact'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then Return d(0).FirstName
            Return ""
        End Get
    End Property


#End Region

#Region " AuthAgent properties "

    ''' <summary>
    ''' AuthAgent properties use an If/Else block rather than a fall-through return, but they behave
    ''' the same way: they return the first 'AuthAgent' row's column, or an empty string when no
    ''' such row exists.
    ''' </summary>
    Public ReadOnly Property AuthAgentTitle() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'AuthAgent'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then
                Return d(0).Title
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property AuthAgentSalutation() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'AuthAgent'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then
                Return d(0).Salutation
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property AuthAgentLastName() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'AuthAgent'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then
                Return d(0).LastName
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property AuthAgentFirstName() As String
        Get
            Dim d As dsAddressesAndContacts.ContactsRow() = CType(AddressesAndContacts.Contacts.Select("ContactType = 'AuthAgent'"), dsAddressesAndContacts.ContactsRow())
            If Not d Is Nothing AndAlso d.Length > 0 Then
                Return d(0).FirstName
            Else
                Return ""
            End If
        End Get
    End Property

#End Region

#End Region

#End Region

#Region "  Constructors  "

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Only delegates to the base InitObject. The properties above dereference AddressesAndContacts
    ''' and its Addresses and Contacts tables directly, so reading one while any of them is Nothing
    ''' raises NullReferenceException.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.InitObject()
    End Sub

#End Region

#Region "  Public Methods  "

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

''' <summary>
''' Flat row for a vendor address listing: six strings filled by the caller through their setters.
''' Its Physical properties share names with Vendor_Report's, but they are stored values that query
''' no table and do not follow later changes to address rows. Unlike VendorAgency, its InitObject
''' loads no field mappings.
''' </summary>
Public Class VendorAddressReportListItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mVendorId As String
    Private mVendorName As String
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mPhysicalCity As String
    Private mPhysicalZipCode As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    Public Property PhysicalAddress1() As String
        Get
            Return mPhysicalAddress1
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress1 = Value
        End Set
    End Property

    Public Property PhysicalAddress2() As String
        Get
            Return mPhysicalAddress2
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress2 = Value
        End Set
    End Property

    Public Property PhysicalCity() As String
        Get
            Return mPhysicalCity
        End Get
        Set(ByVal Value As String)
            mPhysicalCity = Value
        End Set
    End Property

    Public Property PhysicalZipCode() As String
        Get
            Return mPhysicalZipCode
        End Get
        Set(ByVal Value As String)
            mPhysicalZipCode = Value
        End Set
    End Property

    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Resets all six fields to String.Empty without calling MyBase.InitObject. Once this runs,
    ''' every getter returns an empty string rather than Nothing until a setter assigns a value.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        Me.mVendorId = String.Empty
        Me.mVendorName = String.Empty
        Me.mPhysicalAddress1 = String.Empty
        Me.mPhysicalAddress2 = String.Empty
        Me.mPhysicalCity = String.Empty
        Me.mPhysicalZipCode = String.Empty
    End Sub

End Class
