' Holds one corporate parent record: scalar fields exposed as properties, plus a
' dsAddressesAndContacts dataset that holds its address and contact rows. The constructor runs
' InitObject, which loads the base-class field mappings and resets every field, so the formatted
' getters and the dataset helpers work on a fresh object. The address getters filter the Addresses
' table by owner (TableName, TableKey) and type, and return the first match or a new detached row.
' GetContacts returns every matching contact row. The AddOrUpdate methods copy values into the
' matching row or add a new one. CorporateParents gives typed index access to these objects.
Option Strict On
Option Explicit On
Imports System.Xml.Serialization
Imports System.IO
Imports WIC.Utilities


''' <summary>
''' CorporateParent class
''' </summary>
<Serializable()> _
Public Class CorporateParent
    Inherits DRALENIA.BPDS.BusinessObject


#Region "Private Members"

    Private mCorporateParentId As Int32
    Private mHeadquarterId As String
    Private mName As String
    Private mTelephone As String
    Private mFederalTaxNumber As String
    Private mUsecorpParentBankAccount As String
    Private mBankName As String
    Private mBankTransitNumber As String
    Private mBankAccountNumber As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mEmailAddress As String
    Private mFaxNumber As String
    ''' <summary>
    ''' Holds the address and contact rows of this parent. It is created in InitObject and can be
    ''' replaced through AddressesAndContacts or filled from text through AddressesAndContactsXML.
    ''' </summary>
    Private mAddressesAndContacts As dsAddressesAndContacts

#End Region

#Region "Public Members"

    Public Property HeadquarterId() As String
        Get
            Return mHeadquarterId
        End Get
        Set(ByVal Value As String)
            mHeadquarterId = Value
        End Set
    End Property

    Public Property CorporateParentId() As Int32
        Get
            Return mCorporateParentId
        End Get
        Set(ByVal Value As Int32)
            mCorporateParentId = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            ' The value is stored trimmed, so surrounding spaces do not shift the dash positions
            ' that TelephoneFormatted inserts. A Nothing value fails on Trim rather than being
            ' stored.
            mTelephone = Value.Trim
        End Set
    End Property


    ''' <summary>
    ''' Read-only, so XmlSerializer skips it and it is rebuilt from mTelephone on every read.
    ''' </summary>
    Public ReadOnly Property TelephoneFormatted() As String
        Get
            ' Relies on InitObject having set mTelephone to an empty string, so a fresh object
            ' returns String.Empty here.
            If mTelephone.Length = 0 Then
                Return String.Empty
            End If
            ' With six or more characters, dashes go after the third and sixth characters:
            ' "5551234567" becomes "555-1234567" and then "555-123-4567". With exactly six,
            ' "555123" ends as "555-123-" because the second insert lands at the end. Shorter
            ' values come back unchanged.
            If mTelephone.Length >= 6 Then
                Dim FormattedValue As String = mTelephone
                FormattedValue = FormattedValue.Insert(3, "-")
                FormattedValue = FormattedValue.Insert(7, "-")
                Return FormattedValue
            Else
                Return mTelephone
            End If
        End Get
    End Property


    Public Property FederalTaxNumber() As String
        Get
            Return mFederalTaxNumber
        End Get
        Set(ByVal Value As String)
            ' Trimmed on entry, like Telephone, so FederalTaxNumberFormatted places its dash
            ' counting from the first non-space character.
            mFederalTaxNumber = Value.Trim
        End Set
    End Property


    Public ReadOnly Property FederalTaxNumberFormatted() As String
        Get
            If mFederalTaxNumber.Length = 0 Then
                Return String.Empty
            End If

            ' When more than two characters are stored, one dash goes after the second:
            ' "123456789" becomes "12-3456789". Values of one or two characters are returned as
            ' they are.
            If mFederalTaxNumber.Length > 2 Then
                Return mFederalTaxNumber.Insert(2, "-")
            Else
                Return mFederalTaxNumber
            End If

        End Get
    End Property

    Public Property UsecorpParentBankAccount() As String
        Get
            Return mUsecorpParentBankAccount
        End Get
        Set(ByVal Value As String)
            mUsecorpParentBankAccount = Value
        End Set
    End Property

    Public Property BankName() As String
        Get
            Return mBankName
        End Get
        Set(ByVal Value As String)
            mBankName = Value
        End Set
    End Property

    Public Property BankTransitNumber() As String
        Get
            Return mBankTransitNumber
        End Get
        Set(ByVal Value As String)
            mBankTransitNumber = Value
        End Set
    End Property

    Public Property BankAccountNumber() As String
        Get
            Return mBankAccountNumber
        End Get
        Set(ByVal Value As String)
            mBankAccountNumber = Value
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

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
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

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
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

    Public Property EmailAddress() As String
        Get
            Return mEmailAddress
        End Get
        Set(ByVal Value As String)
            mEmailAddress = Value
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

    ''' <summary>
    ''' Excluded from XML serialization; AddressesAndContactsXML carries the same rows as a string
    ''' instead.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AddressesAndContacts() As dsAddressesAndContacts
        Get
            Return mAddressesAndContacts
        End Get
        Set(ByVal Value As dsAddressesAndContacts)
            mAddressesAndContacts = Value
        End Set
    End Property


    ''' <summary>
    ''' Round-trips the dataset as DiffGram text, which keeps each row's current and original values
    ''' and its row state, so pending inserts and edits survive serialization. The setter reads into
    ''' the existing dataset instance, which InitObject guarantees is present on a fresh object.
    ''' </summary>
    Public Property AddressesAndContactsXML() As String
        Get
            Try
                Dim geSerialized As New StringWriter
                mAddressesAndContacts.WriteXml(geSerialized, XmlWriteMode.DiffGram)
                Return geSerialized.ToString
            Catch ex As Exception
                Throw
            End Try
        End Get
        Set(ByVal Value As String)
            Try
                Dim geSerialized As New StringReader(Value)
                mAddressesAndContacts.ReadXml(geSerialized, XmlReadMode.DiffGram)
                geSerialized.Dispose()
            Catch ex As Exception
                Throw
            End Try
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Every new instance goes through InitObject, so no field and no dataset is Nothing right
    ''' after construction.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The base-class mappings are assigned first, and FieldValues is loaded from them before
        ' the member defaults below are set.
        MyBase.FieldMappings = Mapping.CorporateParentMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        ' Strings start empty rather than Nothing so the Length checks in the formatted getters
        ' work; both dates start at Date.MinValue.
        mCorporateParentId = 0
        mName = ""
        mHeadquarterId = ""
        mTelephone = ""
        mFederalTaxNumber = ""
        mUsecorpParentBankAccount = ""
        mBankName = ""
        mBankTransitNumber = ""
        mBankAccountNumber = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mEmailAddress = ""
        mFaxNumber = ""
        ' A new, empty dataset, so lookups on a fresh object find no rows and hand back new
        ' detached rows.
        mAddressesAndContacts = New dsAddressesAndContacts
    End Sub

    ''' <summary>
    ''' Access the Verification logic of the corporate parent business object
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' Return the address rows already present in the Addresses table in the
    ''' dsAddressesAndContacts object that belongs to this Corporate Parent object
    ''' </summary>
    ''' <remarks>If an address is not present then create new address object and return</remarks>
    Public Function GetPhysicalAddress(Optional ByVal ContactCrossRefID As String = Nothing) As dsAddressesAndContacts.AddressesRow
        Try
            Dim drAddresses() As DataRow = Nothing
            ' Without a cross-reference ID, the search covers the parent's own rows (TableName
            ' 'CorpPrnt'). With one, such as "7", it covers the rows of that contact
            ' cross-reference: TableName 'ContactXR' and TableKey '7'.
            If String.IsNullOrEmpty(ContactCrossRefID) Then
                drAddresses = mAddressesAndContacts.Addresses.Select("TableName = 'CorpPrnt' AND AddressType = 'Phys'")
            Else
                drAddresses = mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND AddressType = 'Phys' AND TableKey = '" & ContactCrossRefID & "'")
            End If

            ' Only the first match is used if several exist. On a miss, the row comes from
            ' NewAddressesRow and is detached: it stays out of the table unless passed to
            ' AddOrUpdateAnAddress, which copies its values into a row that it adds.
            If (Not drAddresses Is Nothing) AndAlso (drAddresses.Length > 0) Then
                Return CType(drAddresses(0), dsAddressesAndContacts.AddressesRow)
            Else
                Return mAddressesAndContacts.Addresses.NewAddressesRow
            End If
        Catch ex As Exception
            ' Any failure, including a filter that Select cannot parse, is rethrown as a plain
            ' Exception whose message ends with the original message. The original exception type
            ' is not kept.
            Throw New Exception("An exception occured when getting the Physical address. Please contact the Help Desk" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Return the address rows already present in the Addresses table in the
    ''' dsAddressesAndContacts object that belongs to this Corporate Parent object
    ''' </summary>
    ''' <remarks>If an address is not present then create new address object and return</remarks>
    Public Function GetMailingAddress(Optional ByVal ContactCrossRefID As String = Nothing) As dsAddressesAndContacts.AddressesRow
        Try
            Dim drAddresses() As DataRow = Nothing
            ' Same owner rules as GetPhysicalAddress, selecting AddressType 'Mail' instead.
            If String.IsNullOrEmpty(ContactCrossRefID) Then
                drAddresses = mAddressesAndContacts.Addresses.Select("TableName = 'CorpPrnt' AND AddressType = 'Mail'")
            Else
                drAddresses = mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND AddressType = 'Mail' AND TableKey = '" & ContactCrossRefID & "'")
            End If

            If (Not drAddresses Is Nothing) AndAlso (drAddresses.Length > 0) Then
                Return CType(drAddresses(0), dsAddressesAndContacts.AddressesRow)
            Else
                Return mAddressesAndContacts.Addresses.NewAddressesRow
            End If
        Catch ex As Exception
            Throw New Exception("An exception occured when getting the Mailing address. Please contact the Help Desk" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Return the address rows already present in the Addresses table in the
    ''' dsAddressesAndContacts object that belongs to this Corporate Parent object
    ''' </summary>
    ''' <remarks>If an address is not present then create new address object and return</remarks>
    Public Function GetBankingAddress(Optional ByVal ContactCrossRefID As String = Nothing) As dsAddressesAndContacts.AddressesRow
        Try
            Dim drAddresses() As DataRow = Nothing
            ' Same lookup with AddressType 'Bank'. BankName, BankTransitNumber and
            ' BankAccountNumber are separate fields and are not read here.
            If String.IsNullOrEmpty(ContactCrossRefID) Then
                drAddresses = mAddressesAndContacts.Addresses.Select("TableName = 'CorpPrnt' AND AddressType = 'Bank'")
            Else
                drAddresses = mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND AddressType = 'Bank' AND TableKey = '" & ContactCrossRefID & "'")
            End If

            If (Not drAddresses Is Nothing) AndAlso (drAddresses.Length > 0) Then
                Return CType(drAddresses(0), dsAddressesAndContacts.AddressesRow)
            Else
                Return mAddressesAndContacts.Addresses.NewAddressesRow
            End If
        Catch ex As Exception
            Throw New Exception("An exception occured when getting the Banking address. Please contact the Help Desk" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Unpacks a typed row and delegates to the field-by-field overload. The passed row itself is
    ''' never added to the table; only its values are copied.
    ''' </summary>
    Public Sub AddOrUpdateAnAddress(ByVal ThisAddressRow As dsAddressesAndContacts.AddressesRow)
        AddOrUpdateAnAddress(ThisAddressRow.AddressCrossRefID, ThisAddressRow.TableName, ThisAddressRow.TableKey, ThisAddressRow.AddressType, CType(ThisAddressRow.AddressID, Integer), _
            ThisAddressRow.Address1, ThisAddressRow.Address2, ThisAddressRow.City, ThisAddressRow.StateCd, ThisAddressRow.ZIPCode, ThisAddressRow.LegalMunicipalityID, ThisAddressRow.CountyCd)
    End Sub

    Public Sub AddOrUpdateAnAddress(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressType As String, _
        ByVal AddressID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, _
        Optional ByVal LegalMunicipalityID As String = "", Optional ByVal CountyCd As String = "")

        Dim thisAddressRow As dsAddressesAndContacts.AddressesRow
        Dim thisRow As dsAddressesAndContacts.AddressesRow()
        ' A positive AddressCrossRefID selects a stored row directly; zero or less falls back to
        ' owner and type. For example, TableName 'CorpPrnt', TableKey '12' and AddressType 'Mail'
        ' find that owner's existing mailing row, so a second mailing address for the same owner
        ' overwrites the first.
        If AddressCrossRefID > 0 Then
            thisRow = CType(mAddressesAndContacts.Addresses.Select("AddressCrossRefID = " & AddressCrossRefID.ToString), dsAddressesAndContacts.AddressesRow())
        Else
            thisRow = CType(mAddressesAndContacts.Addresses.Select("TableName = '" & TableName & "' AND TableKey = '" & TableKey & "' AND AddressType = '" & AddressType & "'"), dsAddressesAndContacts.AddressesRow())
        End If
        ' Only the first match is updated. Every address column is written, including owner and
        ' type, so omitting LegalMunicipalityID or CountyCd clears them to empty strings.
        If Not thisRow Is Nothing AndAlso thisRow.Count > 0 Then
            thisRow(0).TableName = TableName
            thisRow(0).TableKey = TableKey
            thisRow(0).AddressType = AddressType
            thisRow(0).Address1 = Address1
            thisRow(0).Address2 = Address2
            thisRow(0).City = City
            thisRow(0).StateCd = StateCd
            thisRow(0).ZIPCode = ZIPCode
            thisRow(0).LegalMunicipalityID = LegalMunicipalityID
            thisRow(0).CountyCd = CountyCd
        Else
            ' No match: a new row is built from the arguments and added to the Addresses table.
            ' AddressCrossRefID is not assigned here.
            thisAddressRow = mAddressesAndContacts.Addresses.NewAddressesRow
            thisAddressRow.TableName = TableName
            thisAddressRow.TableKey = TableKey
            thisAddressRow.AddressType = AddressType
            thisAddressRow.Address1 = Address1
            thisAddressRow.Address2 = Address2
            thisAddressRow.City = City
            thisAddressRow.StateCd = StateCd
            thisAddressRow.ZIPCode = ZIPCode
            thisAddressRow.LegalMunicipalityID = LegalMunicipalityID
            thisAddressRow.CountyCd = CountyCd
            mAddressesAndContacts.Addresses.AddAddressesRow(thisAddressRow)
        End If

    End Sub

    ''' <summary>
    ''' Returns every contact owned by the parent (TableName 'CorpPrnt') with the given type, across
    ''' all TableKey values. An unmatched type gives an empty array; ContactType is passed ByRef but
    ''' not changed.
    ''' </summary>
    Public Function GetContacts(ByRef ContactType As String) As dsAddressesAndContacts.ContactsRow()
        Dim drContacts() As DataRow

        drContacts = mAddressesAndContacts.Contacts.Select("TableName = 'CorpPrnt' AND ContactType = '" & ContactType & "'")
        Return CType(drContacts, dsAddressesAndContacts.ContactsRow())
    End Function

    ''' <summary>
    ''' Unpacks a typed row and delegates to the full overload. WicStores and NonWICStores are held
    ''' as text in the row and converted to Integer here, so non-numeric text throws
    ''' InvalidCastException.
    ''' </summary>
    Public Sub AddOrUpdateAContact(ByVal ThisContactRow As dsAddressesAndContacts.ContactsRow)
        AddOrUpdateAContact(ThisContactRow.ContactCrossRefID, ThisContactRow.TableName, ThisContactRow.TableKey, ThisContactRow.ContactType, CType(ThisContactRow.ContactID, Integer), _
        ThisContactRow.TitleCd, ThisContactRow.Salutation, ThisContactRow.FirstName, ThisContactRow.MiddleInitial, ThisContactRow.LastName, ThisContactRow.Suffix, ThisContactRow.Telephone, _
        ThisContactRow.CellNumber, ThisContactRow.FaxNumber, ThisContactRow.SSN, ThisContactRow.DateOfBirth, ThisContactRow.EmailAddress1, ThisContactRow.EmailAddress2, _
        CType(ThisContactRow.WicStores, Integer), CType(ThisContactRow.NonWICStores, Integer), ThisContactRow.PercentageOfType, ThisContactRow.DateAssociated, ThisContactRow.DateDisassociated)
    End Sub

    ''' <summary>
    ''' Omitted optional arguments are still written: Integer and Single parameters defaulted to
    ''' Nothing arrive as 0, and the dates arrive as the literal default in the signature.
    ''' </summary>
    Public Sub AddOrUpdateAContact(ByVal ContactCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String, ByVal ContactID As Integer, _
        ByVal TitleCd As String, ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String, _
        Optional ByVal Telephone As String = "", Optional ByVal CellNumber As String = "", Optional ByVal FaxNumber As String = "", Optional ByVal SSN As String = "", _
        Optional ByVal DateOfBirth As Date = #1/1/1900#, Optional ByVal EmailAddress1 As String = "", Optional ByVal EmailAddress2 As String = "", Optional ByVal WICStores As Integer = Nothing, _
        Optional ByVal NonWICStores As Integer = Nothing, Optional ByVal PercentageOfType As Single = Nothing, Optional ByVal DateAssociated As Date = #1/1/1900#, Optional ByVal DateDisassociated As Date = #1/1/1900#)


        Dim thisContactRow As dsAddressesAndContacts.ContactsRow
        Dim thisRow As dsAddressesAndContacts.ContactsRow()
        ' Matching mirrors AddOrUpdateAnAddress: a positive ContactCrossRefID selects by that ID;
        ' otherwise the lookup uses owner plus ContactType.
        If ContactCrossRefID > 0 Then
            thisRow = CType(mAddressesAndContacts.Contacts.Select("ContactCrossRefID = " & ContactCrossRefID.ToString), dsAddressesAndContacts.ContactsRow())
        Else
            thisRow = CType(mAddressesAndContacts.Contacts.Select("TableName = '" & TableName & "' AND TableKey = '" & TableKey & "' AND ContactType = '" & ContactType & "'"), dsAddressesAndContacts.ContactsRow())
        End If
        ' On update, the owner and type columns are left as they are, unlike in the address
        ' overload. Numeric values are stored as strings: ContactID 42 becomes "42", and an
        ' omitted WICStores becomes "0".
        If Not thisRow Is Nothing AndAlso thisRow.Count > 0 Then
            thisRow(0).ContactID = CType(ContactID, String)
            thisRow(0).TitleCd = TitleCd
            thisRow(0).Salutation = Salutation
            thisRow(0).FirstName = FirstName
            thisRow(0).MiddleInitial = MiddleInitial
            thisRow(0).LastName = LastName
            thisRow(0).Suffix = Suffix
            thisRow(0).Telephone = Telephone
            thisRow(0).CellNumber = CellNumber
            thisRow(0).FaxNumber = FaxNumber
            thisRow(0).SSN = SSN
            thisRow(0).DateOfBirth = DateOfBirth
            thisRow(0).EmailAddress1 = EmailAddress1
            thisRow(0).EmailAddress2 = EmailAddress2
            thisRow(0).WicStores = CType(WICStores, String)
            thisRow(0).NonWICStores = CType(NonWICStores, String)
            thisRow(0).PercentageOfType = PercentageOfType
            thisRow(0).DateAssociated = DateAssociated
            thisRow(0).DateDisassociated = DateDisassociated
        Else
            ' New contacts take owner and type from the arguments; ContactCrossRefID is not
            ' assigned here.
            thisContactRow = mAddressesAndContacts.Contacts.NewContactsRow
            thisContactRow.TableName = TableName
            thisContactRow.TableKey = TableKey
            thisContactRow.ContactType = ContactType
            thisContactRow.ContactID = CType(ContactID, String)
            thisContactRow.TitleCd = TitleCd
            thisContactRow.Salutation = Salutation
            thisContactRow.FirstName = FirstName
            thisContactRow.MiddleInitial = MiddleInitial
            thisContactRow.LastName = LastName
            thisContactRow.Suffix = Suffix
            thisContactRow.Telephone = Telephone
            thisContactRow.CellNumber = CellNumber
            thisContactRow.FaxNumber = FaxNumber
            thisContactRow.SSN = SSN
            thisContactRow.DateOfBirth = DateOfBirth
            thisContactRow.EmailAddress1 = EmailAddress1
            thisContactRow.EmailAddress2 = EmailAddress2
            thisContactRow.WicStores = CType(WICStores, String)
            thisContactRow.NonWICStores = CType(NonWICStores, String)
            thisContactRow.PercentageOfType = PercentageOfType
            thisContactRow.DateAssociated = DateAssociated
            thisContactRow.DateDisassociated = DateDisassociated
            mAddressesAndContacts.Contacts.AddContactsRow(thisContactRow)
        End If

    End Sub

    ''' <summary>
    ''' Return the address rows already present in the Addresses table in the
    ''' dsAddressesAndContacts object that belongs to this Corporate Parent object
    ''' </summary>
    ''' <remarks>If an address is not present then create new address object and return</remarks>
    Public Function GetContactAddress(ByRef ContactCrossRefID As Integer, ByVal AddressType As String) As dsAddressesAndContacts.AddressesRow

        ' The integer ID is concatenated into the filter as text, so 15 gives TableKey = '15'.
        ' This matches how contact cross-reference addresses are keyed in GetPhysicalAddress and
        ' its siblings. The ByRef argument is not modified.
        Dim drContacts() As dsAddressesAndContacts.AddressesRow = CType(mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND TableKey = '" & ContactCrossRefID & "' AND AddressType = '" & AddressType & "'"), dsAddressesAndContacts.AddressesRow())

        ' A miss returns a detached new row, as in the other address getters. Unlike them,
        ' exceptions from Select propagate unwrapped.
        If Not IsNothing(drContacts) AndAlso drContacts.Length > 0 Then
            Return drContacts(0)
        Else
            Return mAddressesAndContacts.Addresses.NewAddressesRow
        End If
    End Function

End Class

''' <summary>
''' Collection of the CorporateParent objects
''' </summary>
Public Class CorporateParents
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer over the base collection; reading an item that is not a CorporateParent makes
    ''' the CType throw InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As CorporateParent
        Get
            Return CType(MyBase.Item(index), CorporateParent)
        End Get
        Set(ByVal Value As CorporateParent)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
