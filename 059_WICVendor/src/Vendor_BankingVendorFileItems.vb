' Extends VendorAddressReportListItem with banking and peer group data for a vendor file row: a
' peer group, a pharmacy indicator, bank transit and account numbers, and a state code. The
' constructor runs InitObject, which installs the mappings from BankingVendorFileItemMapping and
' blanks the five added fields. BankingVendorFileItems is the typed collection.
Imports DRALENIA.BPDS

Public Class BankingVendorFileItem
    Inherits WIC.Vendor.VendorAddressReportListItem

#Region " Private Variables "

    Private mPeerGroup As Integer
    ''' <summary>
    ''' Stored as a Char while the property is a String. Setting a string keeps only its first
    ''' character, so "YES" is stored as "Y", and reading returns that single character as a string.
    ''' </summary>
    Private mPharmacyInd As Char
    Private mBankTransitNumber As String
    Private mBankAccountNumber As String
    Private mStateCode As String

#End Region

#Region " Public Properties "

    Public Property PeerGroup() As Integer
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As Integer)
            mPeerGroup = Value
        End Set
    End Property

    Public Property PharmacyInd() As String
        Get
            Return mPharmacyInd
        End Get
        Set(ByVal Value As String)
            mPharmacyInd = Value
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

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

#End Region

#Region " New "

    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

#End Region

#Region " InitObject "

    Protected Overrides Sub InitObject()

        ' This file imports only DRALENIA.BPDS, so the mapping class is reached through the
        ' Mapping qualifier.
        FieldMappings = Mapping.BankingVendorFileItemMapping.GetMappings()

        mStateCode = String.Empty
        mBankAccountNumber = String.Empty
        mBankTransitNumber = String.Empty
        mPharmacyInd = Nothing
        ' Nothing leaves PeerGroup at 0 and PharmacyInd at the Char default, character code 0.
        mPeerGroup = Nothing

    End Sub

#End Region

End Class

Public Class BankingVendorFileItems
    Inherits BusinessObjectCollection
#Region " Public Properties "

    Public Shadows Property Item(ByVal index As Integer) As BankingVendorFileItem
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As BankingVendorFileItem)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
