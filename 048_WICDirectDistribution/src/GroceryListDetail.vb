''' <summary>
''' Holds one detail record of a grocery list: summary and distribution-item text, a serial number,
''' an item ID and a DistributeFoods object. The constructor calls InitObject, so every new instance
''' starts with empty strings, an ID of 0 and its own new DistributeFoods, and its properties return
''' no Nothing values until a caller sets them. Verify has an empty body, so no field values are
''' checked. The getters and setters only read and write the backing fields; they do no conversion
''' or validation.
''' </summary>
Public Class GroceryListDetail
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Property Objects"
    ' CR 238
    Private mGrocerySummaryDetail As String
    Private mDistributionItemDetail As String
    Private mBrandFoodItemDetail As String
    Private mDistributeFoods As DistributeFoods 'CR234

    Private mSerialNo As String
    Private mDistributionItemID As Integer
    'end CR 238
#End Region

#Region "Properties"
    Public Property GrocerySummaryDetail() As String
        Get
            Return mGrocerySummaryDetail
        End Get
        Set(ByVal Value As String)
            mGrocerySummaryDetail = Value
        End Set
    End Property

    Public Property DistributionItemDetail() As String
        Get
            Return mDistributionItemDetail
        End Get
        Set(ByVal Value As String)
            mDistributionItemDetail = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property DistributeFoods() As DistributeFoods
        Get
            Return mDistributeFoods
        End Get
        Set(ByVal Value As DistributeFoods)
            mDistributeFoods = Value
        End Set
    End Property

    Public Property DistributionItemID() As Integer
        Get
            Return mDistributionItemID
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemID = Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Private Methods"

    Protected Sub InitObject()
        'Init Object 
        mGrocerySummaryDetail = ""
        mDistributionItemDetail = ""
        mBrandFoodItemDetail = ""
        mSerialNo = ""
        mDistributeFoods = New DistributeFoods
        mDistributionItemID = 0
    End Sub

#End Region

#Region "Overridden Methods"

    Public Overrides Sub Verify()
        'verify the business object
    End Sub

#End Region

#Region "Object Mapping Definitions"

    ' cr218 object mapping is changed, no change is needed for cr238 
#End Region

End Class
