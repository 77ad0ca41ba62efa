' Describes one breast pump issuance to a participant for listing, together with a typed
' collection of such rows. Each item adds to the shared inventory base the pump serial number, the
' issue, delivery and return dates, the return reason and the quantity. It also holds the
' participant's name, identifiers, mailing address and telephone, and the descriptions of the
' product subclass use and type. InitObject first assigns the item's field mapping and loads field
' values from it. It then resets every field declared here, along with the inherited agency, site,
' product and brand fields, to empty text, 0 or the default Date. The collection's indexer casts
' stored objects back to this item type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports BPDS.Com.SDC.Common

Public Class BreastpumpIssueListItem
    Inherits BFInventoryListItemBase

    Private mSerialNumber As String
    ''' <summary>
    ''' InitObject sets the Date fields to the default Date, so an unset return, delivery or issue
    ''' date reads as midnight on 1 January of year 1 rather than as an empty value.
    ''' </summary>
    Private mReturnedDate As Date
    Private mReturnedReason As String
    Private mDeliveryDate As Date
    Private mParticipantAddress As String
    Private mParticipantCity As String
    Private mParticipantState As String
    Private mParticipantZip As String
    Private mParticipantTelephone As String 'WI-93
    Private mSubClassUseDescription As String
    Private mSubClassTypeDescription As String
    ''' <summary>
    ''' InitObject sets the Integer fields to Nothing, so they read as 0, and an item with no
    ''' quantity or customer set reports 0 for both.
    ''' </summary>
    Private mQuantity As Integer
    Private mStateWicId As String 'Bug 16776
    Private mIssueDate As Date
    Private mCustomerID As Integer
    Private mFirstName As String
    Private mLastName As String
    Private mMiddleInitial As String
    Private mNonWicWomanId As String
    ' Bug 16776
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property NonWicWomanId() As String
        Get
            Return mNonWicWomanId
        End Get
        Set(ByVal Value As String)
            mNonWicWomanId = Value
        End Set
    End Property
    Public Property IssueDate() As Date
        Get
            Return mIssueDate
        End Get
        Set(ByVal Value As Date)
            mIssueDate = Value
        End Set
    End Property
    Public Property CustomerID() As Integer
        Get
            Return mCustomerID
        End Get
        Set(ByVal Value As Integer)
            mCustomerID = Value
        End Set
    End Property
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property
    Public Property Quantity() As Integer
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Integer)
            mQuantity = Value
        End Set
    End Property
    Public Property SubClassTypeDescription() As String
        Get
            Return mSubClassTypeDescription
        End Get
        Set(ByVal Value As String)
            mSubClassTypeDescription = value
        End Set
    End Property

    Public Property SubClassUseDescription() As String
        Get
            Return mSubClassUseDescription
        End Get
        Set(ByVal Value As String)
            mSubClassUseDescription = value
        End Set
    End Property
    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal Value As String)
            mSerialNumber = value
        End Set
    End Property
    Public Property ReturnedDate() As Date
        Get
            Return mReturnedDate
        End Get
        Set(ByVal Value As Date)
            mReturnedDate = value
        End Set
    End Property
    Public Property ReturnedReason() As String
        Get
            Return mReturnedReason
        End Get
        Set(ByVal Value As String)
            mReturnedReason = value
        End Set
    End Property
    Public Property DeliveryDate() As Date
        Get
            Return mDeliveryDate
        End Get
        Set(ByVal Value As Date)
            mDeliveryDate = value
        End Set
    End Property
    Public Property ParticipantAddress() As String
        Get
            Return mParticipantAddress
        End Get
        Set(ByVal Value As String)
            mParticipantAddress = value
        End Set
    End Property
    Public Property ParticipantCity() As String
        Get
            Return mParticipantCity
        End Get
        Set(ByVal Value As String)
            mParticipantCity = value
        End Set
    End Property
    Public Property ParticipantState() As String
        Get
            Return mParticipantState
        End Get
        Set(ByVal Value As String)
            mParticipantState = value
        End Set
    End Property
    Public Property ParticipantZip() As String
        Get
            Return mParticipantZip
        End Get
        Set(ByVal Value As String)
            mParticipantZip = value
        End Set
    End Property
    Public Property ParticipantTelephone() As String
        Get
            Return mParticipantTelephone
        End Get
        Set(ByVal Value As String)
            mParticipantTelephone = value
        End Set
    End Property
    ''' <summary>
    ''' The mapping must be assigned before FieldValues.Load because the load reads
    ''' Me.FieldMappings; swapping the two lines would load from whatever mapping was there before.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BreastpumpIssueListItemMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)
        ' Strings are reset to empty text rather than Nothing, so a freshly initialised item
        ' returns "" from its string properties.
        mSerialNumber = ""
        mReturnedDate = Nothing
        mReturnedReason = ""
        mDeliveryDate = Nothing
        mParticipantAddress = ""
        mParticipantCity = ""
        mParticipantState = ""
        mParticipantZip = ""
        mQuantity = Nothing
        mSubClassUseDescription = ""
        mSubClassTypeDescription = ""
        mStateWicId = "" ' Bug 16776
        mIssueDate = Nothing
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        ' These fields belong to the inventory base class; resetting them here gives the inherited
        ' part of the item the same empty state as the fields declared in this class.
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mProductClass = ""
        mProductSubClass = ""
        mManufacturerName = ""
        mBrand = ""
        mBrandTypeId = Nothing
        mCustomerID = Nothing
        mBrandType = ""
        mProductSubClassUse = ""
        mProductSubClassType = ""
        ' String.Empty is the same value as the "" used on the other lines.
        mParticipantTelephone = String.Empty
        mNonWicWomanId = ""
    End Sub

    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BreastpumpIssueListItem

Public Class BreastpumpIssueListItems
    Inherits BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BreastpumpIssueListItem
        Get
            ' CType throws InvalidCastException if the stored object is not a
            ' BreastpumpIssueListItem, so only that type belongs in this collection.
            Return CType(MyBase.Item(index), BreastpumpIssueListItem)
        End Get
    End Property
End Class
