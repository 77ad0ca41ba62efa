' Holds one row of a rebate projection: supplier, food category, redemption and issue months,
' distribution item, product description and formula attributes, peer group, average and actual
' redeemed prices, estimated units and rebate per unit. It is mapped through
' RebateProjectionListItemMapping, which the constructor loads by calling InitObject. Verify is
' empty, so this class adds no rules.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common

Public Class RebateProjectionListItem
	Inherits BusinessObject

#Region "Constructors"
	''' <summary> Constructor. </summary>
	Public Sub New()
		' Init object
		InitObject()
	End Sub
#End Region

#Region "Properties"
	Private mSupplierId As Integer = 0
	Public Property SupplierId() As Integer
		Get
			Return mSupplierId
		End Get
		Set(ByVal value As Integer)
			mSupplierId = value
		End Set
	End Property

	Private mSupplierName As String = ""
	Public Property SupplierName() As String
		Get
			Return mSupplierName
		End Get
		Set(ByVal value As String)
			mSupplierName = value
		End Set
	End Property

	Private mBaseFoodCategoryId As String = ""
	Public Property BaseFoodCategoryId() As String
		Get
			Return mBaseFoodCategoryId
		End Get
		Set(ByVal value As String)
			mBaseFoodCategoryId = value
		End Set
	End Property

	''' <summary>
	''' RedemptionMonth and IssueMonth are strings here, unlike the Integer months in
	''' RebateInvoiceItem, and nothing in this class parses or checks them.
	''' </summary>
	Private mRedemptionMonth As String = ""
	Public Property RedemptionMonth() As String
		Get
			Return mRedemptionMonth
		End Get
		Set(ByVal value As String)
			mRedemptionMonth = value
		End Set
	End Property

	Private mIssueMonth As String = ""
	Public Property IssueMonth() As String
		Get
			Return mIssueMonth
		End Get
		Set(ByVal value As String)
			mIssueMonth = value
		End Set
	End Property



	Private mDistributionItemId As Integer = 0
	Public Property DistributionItemId() As Integer
		Get
			Return mDistributionItemId
		End Get
		Set(ByVal value As Integer)
			mDistributionItemId = value
		End Set
	End Property

	Private mDescription As String = ""
	Public Property Description() As String
		Get
			Return mDescription
		End Get
		Set(ByVal value As String)
			mDescription = value
		End Set
	End Property

	Private mFoodSubCategory As String = ""
	Public Property FoodSubCategory() As String
		Get
			Return mFoodSubCategory
		End Get
		Set(ByVal value As String)
			mFoodSubCategory = value
		End Set
	End Property

	Private mFormulaFormulation As String = ""
	Public Property FormulaFormulation() As String
		Get
			Return mFormulaFormulation
		End Get
		Set(ByVal value As String)
			mFormulaFormulation = value
		End Set
	End Property

	Private mFormulaType As String = ""
	Public Property FormulaType() As String
		Get
			Return mFormulaType
		End Get
		Set(ByVal value As String)
			mFormulaType = value
		End Set
	End Property

	''' <summary>
	''' Declared without an initialiser, but an Integer field starts at 0 anyway.
	''' </summary>
	Private mPeerGroupId As Integer
	Public Property PeerGroupId() As Integer
		Get
			Return mPeerGroupId
		End Get
		Set(ByVal value As Integer)
			mPeerGroupId = value
		End Set
	End Property

	''' <summary>
	''' AveragePrice and ActualRedeemedPrice are Decimals; nothing here derives one from the other
	''' or from RebatePerUnit.
	''' </summary>
	Private mAveragePrice As Decimal = 0
	Public Property AveragePrice() As Decimal
		Get
			Return mAveragePrice
		End Get
		Set(ByVal value As Decimal)
			mAveragePrice = value
		End Set
	End Property

	Private mActualRedeemedPrice As Decimal = 0
	Public Property ActualRedeemedPrice() As Decimal
		Get
			Return mActualRedeemedPrice
		End Get
		Set(ByVal value As Decimal)
			mActualRedeemedPrice = value
		End Set
	End Property

	''' <summary>
	''' EstimatedUnits is an Integer while RebatePerUnit is a Decimal; no total is computed in this
	''' class.
	''' </summary>
	Private mEstimatedUnits As Integer = 0
	Public Property EstimatedUnits() As Integer
		Get
			Return mEstimatedUnits
		End Get
		Set(ByVal value As Integer)
			mEstimatedUnits = value
		End Set
	End Property

	Private mRebatePerUnit As Decimal = 0
	Public Property RebatePerUnit() As Decimal
		Get
			Return mRebatePerUnit
		End Get
		Set(ByVal value As Decimal)
			mRebatePerUnit = value
		End Set
	End Property


#End Region

#Region "Methods"
	''' <summary> Initializes all fields for a new object with default values </summary>
	Protected Overrides Sub InitObject()
		' Set up the properties
		Me.FieldMappings = Mapping.RebateProjectionListItemMapping.GetMappings()
		' Mappings are loaded before the listed fields are reset.
		Me.FieldValues.Load(FieldMappings)

		' Each reset repeats the field's declared default.
		mSupplierId = 0
		mSupplierName = ""
		mBaseFoodCategoryId = ""
		mRedemptionMonth = ""
		mIssueMonth = ""
		mDistributionItemId = 0
		mDescription = ""
		mFoodSubCategory = ""
		mFormulaFormulation = ""
		mFormulaType = ""
		mAveragePrice = 0
		mActualRedeemedPrice = 0
		mEstimatedUnits = 0
		mRebatePerUnit = 0
	End Sub

	''' <summary>
	''' Empty override: it adds no rules and does not clear BrokenRules.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub
#End Region


End Class
