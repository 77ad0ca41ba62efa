''' <summary>
''' One breastfeeding supply issued to a participant, read from
''' V_INVENTORY_ISSUED_NON_TRACKED_ITEMS by BFSupplyIssueListItemMapping. Supplies are not
''' tracked one by one, so there is a quantity but no serial number or return.
''' </summary>
<Serializable()> Public Class BFSupplyIssueListItem
    Inherits BFInventoryListItemBase

    ''' <summary>
    ''' Participant and issue details: CustomerID is numeric, while StateWicId is text.
    ''' </summary>
    Private mStateWicId As String
    Private mIssueDate As Date
    Private mCustomerID As Integer
    Private mFirstName As String
    Private mLastName As String
    Private mMiddleInitial As String
    ''' <summary>
    ''' The number of units issued in this row. It resets to 0 through Nothing.
    ''' </summary>
    Private mQuantity As Integer

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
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

    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BFSupplyIssueListItemMapping.GetMappings()
        ' Load reads the mappings assigned just above, so it has to follow that assignment.
        FieldValues.Load(Me.FieldMappings)
        ' This class's own fields are reset first, then the inherited Protected fields follow.
        mStateWicId = ""
        mIssueDate = Nothing
        mCustomerID = Nothing
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        mQuantity = Nothing
        ' BFInventoryListItemBase has no InitObject of its own, so the inherited fields are reset
        ' here. A field added to that base must also be reset here, or it stays Nothing.
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mProductClass = ""
        mProductSubClass = ""
        mManufacturerName = ""
        mBrand = ""
        ' The only inherited Integer, reset to 0. Every other inherited field becomes "".
        mBrandTypeId = Nothing
        mBrandType = ""
        mProductSubClassUse = ""
        mProductSubClassType = ""
    End Sub

    ''' <summary>
    ''' Performs no checks, so a Quantity of 0 or below is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BFSupplyIssueListItem
