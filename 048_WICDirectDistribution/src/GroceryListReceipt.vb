''' <summary>
''' Holds the text blocks of one food package receipt: participant information, grocery summary,
''' distribution items, brand food items and a total line. Each field is set to an empty string
''' where it is declared, and the constructor then calls InitObject, which sets all five to empty
''' again. Because InitObject overrides a base method, any call to it from the base class also runs
''' this version. Verify has an empty body, so no values are checked. Instances are gathered in
''' GroceryListReceipts, which GroceryListReceiptDefinition uses as its report data.
''' </summary>
Public Class GroceryListReceipt
    Inherits DRALENIA.BPDS.BusinessObject
#Region "Property Objects"
    Private mParticipantInfo As String = ""
    Private mGrocerySummaryDetail As String = ""
    Private mDistributionItemDetail As String = ""
    Private mBrandFoodItemDetail As String = ""
    Private mTotalLine As String = ""
#End Region
#Region "Properties"
    Public Property ParticipantInfo() As String
        Get
            Return mParticipantInfo
        End Get
        Set(ByVal Value As String)
            mParticipantInfo = Value
        End Set
    End Property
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
    Public Property BrandFoodItemDetail() As String
        Get
            Return mBrandFoodItemDetail
        End Get
        Set(ByVal Value As String)
            mBrandFoodItemDetail = Value
        End Set
    End Property
    Public Property TotalLine() As String
        Get
            Return mTotalLine
        End Get
        Set(ByVal Value As String)
            mTotalLine = Value
        End Set
    End Property
#End Region
#Region "Public Methods"
    Public Sub New()
        InitObject()
    End Sub
#End Region
#Region "Private Methods"
    Protected Overrides Sub InitObject()
        'Init Object 
        mParticipantInfo = ""
        mGrocerySummaryDetail = ""
        mDistributionItemDetail = ""
        mBrandFoodItemDetail = ""
        mTotalLine = ""
    End Sub
#End Region
#Region "Overridden Methods"
    Public Overrides Sub Verify()
        'verify the business object
    End Sub
#End Region
#Region "Object Mapping Definitions"
#End Region
End Class
