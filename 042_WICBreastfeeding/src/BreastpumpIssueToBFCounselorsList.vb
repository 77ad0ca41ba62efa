' Describes one breast pump issuance to a BF counselor for listing, together with a typed
' collection of such rows. The item adds to the shared inventory base the issue and return dates,
' the return reason, the serial number, the quantity and a customer id. It also holds the
' counselor's id and name parts, and descriptions of the product subclass use and type. InitObject
' assigns the counselor-issue mapping and loads field values from it. It then clears the item's
' own fields and the inherited agency, site, product and brand fields, and the collection's
' indexer casts stored objects back to this item type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports BPDS.Com.SDC.Common

Public Class BreastpumpIssueToBFCounselorsListItem
    Inherits BFInventoryListItemBase

    ''' <summary>
    ''' Both Date fields start at the default Date after InitObject, midnight on 1 January of year
    ''' 1, so an unset return date shows that value.
    ''' </summary>
    Private mIssueDate As Date
    ''' <summary>
    ''' Stored as an Integer and exposed as CustomerID; InitObject sets it to 0.
    ''' </summary>
    Private mCustomerId As Integer
    Private mSerialNumber As String
    Private mReturnedDate As Date
    Private mReturnedReason As String
    ''' <summary>
    ''' The counselor id is a String, unlike the Integer customer id, and it starts as empty text.
    ''' </summary>
    Private mBFCounselorId As String
    Private mBFCounselorFirstName As String
    Private mBFCounselorLastName As String
    Private mBFCounselorMI As String
    Private mSubClassUseDescription As String
    Private mSubClassTypeDescription As String
    Private mQuantity As Integer

    Public Property Quantity() As Integer
        Get
            Return Me.mQuantity
        End Get
        Set(ByVal Value As Integer)
            Me.mQuantity = Value
        End Set
    End Property

    Public Property SubClassTypeDescription() As String
        Get
            Return Me.mSubClassTypeDescription
        End Get
        Set(ByVal Value As String)
            Me.mSubClassTypeDescription = value
        End Set
    End Property

    Public Property SubClassUseDescription() As String
        Get
            Return Me.mSubClassUseDescription
        End Get
        Set(ByVal Value As String)
            Me.mSubClassUseDescription = value
        End Set
    End Property

    Public Property BFCounselorMI() As String
        Get
            Return Me.mBFCounselorMI
        End Get
        Set(ByVal Value As String)
            Me.mBFCounselorMI = Value
        End Set
    End Property

    Public Property BFCounselorLastName() As String
        Get
            Return Me.mBFCounselorLastName
        End Get
        Set(ByVal Value As String)
            Me.mBFCounselorLastName = Value
        End Set
    End Property

    Public Property BFCounselorFirstName() As String
        Get
            Return Me.mBFCounselorFirstName
        End Get
        Set(ByVal Value As String)
            Me.mBFCounselorFirstName = Value
        End Set
    End Property

    Public Property BFCounselorId() As String
        Get
            Return Me.mBFCounselorId
        End Get
        Set(ByVal Value As String)
            Me.mBFCounselorId = Value
        End Set
    End Property

    Public Property IssueDate() As Date
        Get
            Return Me.mIssueDate
        End Get
        Set(ByVal Value As Date)
            Me.mIssueDate = Value
        End Set
    End Property

    Public Property CustomerID() As Integer
        Get
            Return Me.mCustomerId
        End Get
        Set(ByVal Value As Integer)
            Me.mCustomerId = Value
        End Set
    End Property

    Public Property ReturnedDate() As Date
        Get
            Return Me.mReturnedDate
        End Get
        Set(ByVal Value As Date)
            Me.mReturnedDate = Value
        End Set
    End Property

    Public Property ReturnedReason() As String
        Get
            Return Me.mReturnedReason
        End Get
        Set(ByVal Value As String)
            Me.mReturnedReason = Value
        End Set
    End Property
    Public Property SerialNumber() As String
        Get
            Return Me.mSerialNumber
        End Get
        Set(ByVal Value As String)
            Me.mSerialNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The mapping assignment has to come before FieldValues.Load, which reads Me.FieldMappings.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BreastpumpIssueToBFCounselorsListItemMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)

        ' Assigning Nothing stores 0 in Integer fields and the default Date in Date fields; string
        ' fields become empty text, so their properties return "" on a fresh item.
        Me.mIssueDate = Nothing
        Me.mCustomerId = Nothing
        Me.mSerialNumber = ""
        Me.mReturnedDate = Nothing
        Me.mReturnedReason = ""
        Me.mBFCounselorId = ""
        Me.mBFCounselorFirstName = ""
        Me.mBFCounselorLastName = ""
        Me.mBFCounselorMI = ""
        ' Inherited base fields are reset here too, so the whole item starts empty and not only
        ' the part declared in this class.
        Me.mAgencyId = ""
        Me.mAgencyName = ""
        Me.mServiceSiteId = ""
        Me.mServiceSiteName = ""
        Me.mProductClass = ""
        Me.mProductSubClass = ""
        Me.mManufacturerName = ""
        Me.mBrand = ""
        Me.mBrandTypeId = Nothing
        Me.mCustomerId = Nothing
        Me.mBrandType = ""
        Me.mProductSubClassUse = ""
        Me.mProductSubClassType = ""
        Me.mSubClassUseDescription = ""
        Me.mSubClassTypeDescription = ""
        Me.mQuantity = Nothing
    End Sub

    Public Overrides Sub Verify()

        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BreastpumpIssueToBFCounselorsListItem

Public Class BreastpumpIssueToBFCounselorsListItems
    Inherits BusinessObjectCollection
    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BreastpumpIssueToBFCounselorsListItem
        Get
            ' CType throws InvalidCastException when the stored object is not a
            ' BreastpumpIssueToBFCounselorsListItem.
            Return CType(MyBase.Item(index), BreastpumpIssueToBFCounselorsListItem)
        End Get
    End Property

End Class 'BreastpumpIssueToBFCounselorsListItems
