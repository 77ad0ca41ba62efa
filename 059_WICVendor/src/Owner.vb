' Holds one owner record for a vendor as a serializable business object. Raw contact, identity and
' audit values sit in private fields behind plain get/set properties. A few read-only properties
' derive display text from those fields on every read: FormattedZIP, FormattedTelephone and
' FormattedSSN insert hyphens into the stored digits, Address joins the two address lines, and
' OwnerName passes the name parts to BuildVendorName. InitObject gives most fields empty strings,
' zero or DateTime.MinValue, so the formatters start from empty text rather than Nothing. Owners
' is the matching collection, and its indexer returns elements already cast to Owner.
Imports DRALENIA
Imports Wic.Common.Utilities

<Serializable()> _
Public Class Owner
    Inherits BPDS.BusinessObject


    ''' <summary>
    ''' Integer key of the owner record. Like the other integer IDs in this class, it starts at
    ''' zero.
    ''' </summary>
    Private mOwnerId As Integer
    Private mVendorId As String
    Private mVendorName As String
    Private mSalutation As String
    Private mLastName As String
    Private mFirstName As String
    Private mMiddleInitial As String
    Private mAddress1 As String
    Private mAddress2 As String
    Private mCity As String
    Private mStateCode As String
    Private mZipCode As String
    Private mTelephone As String
    ''' <summary>
    ''' Stored as unformatted text; FormattedSSN adds the hyphens only when the value is read.
    ''' </summary>
    Private mSSN As String
    ''' <summary>
    ''' Both store counts are kept as strings rather than numbers, so any arithmetic on them needs a
    ''' conversion by the caller.
    ''' </summary>
    Private mNonWicStoresCount As String
    Private mWicStoresCount As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mOwnerName As String
    Private mAddress As String
    ''' <summary>
    ''' These cross-reference and record IDs keep the Integer default of zero until a caller sets
    ''' them through their properties.
    ''' </summary>
    Private mContactCrossRefID As Integer
    Private mContactID As Integer
    Private mAddressCrossRefID As Integer
    Private mAddressID As Integer

    ''' <summary>
    ''' Returns the ZIP with a hyphen after the fifth character when more than five characters are
    ''' stored, so 123456789 becomes 12345-6789. A five-character value comes back unchanged.
    ''' </summary>
    Public ReadOnly Property FormattedZIP() As String
        Get
            ' Reading Length requires mZipCode to be a string, not Nothing. InitObject sets it to
            ' an empty string, which takes this branch.
            If mZipCode.Length = 0 Then
                Return String.Empty
            End If
            ' Only the length is tested, not the content, so six characters such as 123456 yield
            ' 12345-6.
            If mZipCode.Length > 5 Then
                Return mZipCode.Insert(5, "-")
            End If
            Return mZipCode
        End Get
    End Property

    ''' <summary>
    ''' Splits a stored ten-digit number into 3-3-4 groups, so 5551234567 becomes 555-123-4567.
    ''' Values of one to five characters are returned as stored.
    ''' </summary>
    Public ReadOnly Property FormattedTelephone() As String
        Get
            If mTelephone.Length = 0 Then
                Return String.Empty
            End If
            ' The second insert at index 7 needs the string to have at least seven characters
            ' after the first insert, and six or more input characters guarantee that. With
            ' exactly six, 123456 becomes 123-456-.
            If mTelephone.Length >= 6 Then
                Dim formattedNumber As String = mTelephone
                ' The first hyphen shifts everything after it one place right. The second insert
                ' therefore uses index 7, which is original position 6, so the hyphen lands after
                ' the sixth digit.
                formattedNumber = formattedNumber.Insert(3, "-")
                formattedNumber = formattedNumber.Insert(7, "-")
                Return formattedNumber
            End If
            Return mTelephone
        End Get
    End Property

    ''' <summary>
    ''' Formats a nine-character SSN as 3-2-4 groups, so 123456789 becomes 123-45-6789. Values under
    ''' six characters come back unchanged.
    ''' </summary>
    Public ReadOnly Property FormattedSSN() As String
        Get
            If mSSN.Length = 0 Then
                Return String.Empty
            End If
            If mSSN.Length >= 6 Then
                Dim formattedNumber As String = mSSN
                ' After the first hyphen at index 3, index 6 sits after the fifth original digit,
                ' which gives the 3-2 split. Six characters such as 123456 become 123-45-6.
                formattedNumber = formattedNumber.Insert(3, "-")
                formattedNumber = formattedNumber.Insert(6, "-")
                Return formattedNumber
            End If
            Return mSSN
        End Get
    End Property

    ''' <summary>
    ''' Joins the two lines with a single space even when Address2 is empty, so a value with no
    ''' second line ends in a trailing space.
    ''' </summary>
    Public ReadOnly Property Address() As String
        Get
            Return mAddress1 & " " & mAddress2
        End Get
    End Property

    ''' <summary>
    ''' Get/Set the OwnerId value.
    ''' </summary>
    Public Property OwnerId() As Integer
        Get
            Return mOwnerId
        End Get

        Set(ByVal Value As Integer)
            mOwnerId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the VendorId value.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get

        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the VendorName value.
    ''' </summary>
    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get

        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the Salutation value.
    ''' </summary>
    Public Property Salutation() As String
        Get
            Return mSalutation
        End Get

        Set(ByVal Value As String)
            mSalutation = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the LastName value.
    ''' </summary>
    Public Property LastName() As String
        Get
            Return mLastName
        End Get

        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the FirstName value.
    ''' </summary>
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get

        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the MiddleInitial value.
    ''' </summary>
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get

        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the Address1 value.
    ''' </summary>
    Public Property Address1() As String
        Get
            Return mAddress1
        End Get

        Set(ByVal Value As String)
            mAddress1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the Address2 value.
    ''' </summary>
    Public Property Address2() As String
        Get
            Return mAddress2
        End Get

        Set(ByVal Value As String)
            mAddress2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the City value.
    ''' </summary>
    Public Property City() As String
        Get
            Return mCity
        End Get

        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the StateCode value.
    ''' </summary>
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get

        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ZipCode value.
    ''' </summary>
    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get

        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the Telephone value.
    ''' </summary>
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get

        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the SSN value.
    ''' </summary>
    Public Property SSN() As String
        Get
            Return mSSN
        End Get

        Set(ByVal Value As String)
            mSSN = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the NonWicStoresCount value.
    ''' </summary>
    Public Property NonWicStoresCount() As String
        Get
            Return mNonWicStoresCount
        End Get

        Set(ByVal Value As String)
            mNonWicStoresCount = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the WicStoresCount value.
    ''' </summary>
    Public Property WicStoresCount() As String
        Get
            Return mWicStoresCount
        End Get

        Set(ByVal Value As String)
            mWicStoresCount = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the UpdateRecordCode value.
    ''' </summary>
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get

        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the CreateUserId value.
    ''' </summary>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get

        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the CreateDate value.
    ''' </summary>
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ModifyUserId value.
    ''' </summary>
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get

        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ModifyDate value.
    ''' </summary>
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read from the first name, middle initial and last name, passed to
    ''' BuildVendorName in that order. Changing any name part changes the result at once.
    ''' </summary>
    Public ReadOnly Property OwnerName() As String
        Get
            Return BuildVendorName(mFirstName, mMiddleInitial, mLastName)
        End Get

    End Property

    Public Property ContactCrossRefID() As Integer
        Get
            Return mContactCrossRefID
        End Get

        Set(ByVal Value As Integer)
            mContactCrossRefID = Value
        End Set
    End Property

    Public Property ContactID() As Integer
        Get
            Return mContactID
        End Get

        Set(ByVal Value As Integer)
            mContactID = Value
        End Set
    End Property

    Public Property AddressCrossRefID() As Integer
        Get
            Return mAddressCrossRefID
        End Get

        Set(ByVal Value As Integer)
            mAddressCrossRefID = Value
        End Set
    End Property

    Public Property AddressID() As Integer
        Get
            Return mAddressID
        End Get

        Set(ByVal Value As Integer)
            mAddressID = Value
        End Set
    End Property

    ''' <summary>
    ''' Initializes new Owner.
    ''' </summary>
    Public Sub New()
        ' This constructor sets no fields itself; the defaults are assigned in InitObject.
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gives the text fields empty strings, so the Formatted properties can read Length and Address
    ''' can concatenate without meeting Nothing. The dates get the time-only literal described
    ''' below.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mOwnerId = 0
        mVendorId = ""
        mSalutation = ""
        mLastName = ""
        mFirstName = ""
        mMiddleInitial = ""
        mAddress1 = ""
        mAddress2 = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mTelephone = ""
        mSSN = ""
        mNonWicStoresCount = ""
        mWicStoresCount = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        ' A VB date literal with only a time part takes the date 1 January 0001, so this equals
        ' DateTime.MinValue, the same value Nothing gives a Date.
        mCreateDate = #12:00:00 AM#
        mModifyUserId = ""
        mModifyDate = #12:00:00 AM#

    End Sub


    ''' <summary>
    ''' Performs no checks, so any combination of field values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()
        'nothing to verify
    End Sub
End Class

''' <summary>
''' Collection of Owner objects; the typed indexer saves callers from casting each element.
''' </summary>
<Serializable()> _
Public Class Owners
    Inherits BPDS.BusinessObjectCollection


    ''' <summary>
    ''' Shadows hides the base indexer only when the variable is typed as Owners. Through a
    ''' BusinessObjectCollection reference, the untyped base Item is used instead.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As Owner
        Get
            ' DirectCast throws InvalidCastException if the stored element is not an Owner, for
            ' example when another object was added through the base collection.
            Return DirectCast(MyBase.Item(index), Owner)
        End Get
        Set(ByVal Value As Owner)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
