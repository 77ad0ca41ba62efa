' Holds one formula food item as a BusinessObject with plain typed properties over private fields.
' Construction runs the base constructor and then InitObject. InitObject attaches the
' FormulaItemMapping field mappings, loads FieldValues from them, and resets most fields to zero,
' empty-string, False or Date.MinValue defaults. The properties only pass values to and from those
' fields, and Verify accepts any state.
Imports DRALENIA.BPDS
Imports WIC.FoodInstruments.Mapping

''' <summary>
''' One formula food item record; its fields map to storage through FormulaItemMapping.
''' </summary>
Public Class FormulaItem
	Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"
	''' <summary>
	''' These are the backing fields for the properties below, and InitObject gives most of them
	''' their starting values.
	''' </summary>
	Private mFoodItemId As Integer
	Private mFoodItemFormulaId As Integer
	Private mClassificationCode As String
	Private mDescription As String
	Private mIsActive As Boolean
	Private mFormulaType As String
	Private mSourcecd As String
	Private mFormulationBase As String
	Private mBaseFoodCategoryID As String
	Private mEffectiveDate As Date
	Private mExpirationDate As Date
	Private mSortOrder As Integer
#End Region

#Region "Property Procedures"
	''' <summary>
	''' Each property stores and returns its field exactly as given, with no checks, so strings can
	''' be set to Nothing and numbers can be negative. They touch only the private fields, never
	''' FieldValues.
	''' </summary>
	Public Property FoodItemId() As Integer
		Get
			Return mFoodItemId
		End Get
		Set(ByVal Value As Integer)
			mFoodItemId = Value
		End Set
	End Property

	Public Property FoodItemFormulaId() As Integer
		Get
			Return mFoodItemFormulaId
		End Get
		Set(ByVal Value As Integer)
			mFoodItemFormulaId = Value
		End Set
	End Property

	Public Property ClassificationCode() As String
		Get
			Return mClassificationCode
		End Get
		Set(ByVal Value As String)
			mClassificationCode = Value
		End Set
	End Property

	Public Property Description() As String
		Get
			Return mDescription
		End Get
		Set(ByVal Value As String)
			mDescription = Value
		End Set
	End Property

	Public Property IsActive() As Boolean
		Get
			Return mIsActive
		End Get
		Set(ByVal Value As Boolean)
			mIsActive = Value
		End Set
	End Property

	Public Property FormulaType() As String
		Get
			Return mFormulaType
		End Get
		Set(ByVal Value As String)
			mFormulaType = Value
		End Set
	End Property

	Public Property Sourcecd() As String
		Get
			Return mSourcecd
		End Get
		Set(ByVal Value As String)
			mSourcecd = Value
		End Set
	End Property

	Public Property FormulationBase() As String
		Get
			Return mFormulationBase
		End Get
		Set(ByVal Value As String)
			mFormulationBase = Value
		End Set
	End Property

	Public Property BaseFoodCategoryId() As String
		Get
			Return mBaseFoodCategoryID
		End Get
		Set(ByVal Value As String)
			mBaseFoodCategoryID = Value
		End Set
	End Property

	Public Property EffectiveDate() As Date
		Get
			Return mEffectiveDate
		End Get
		Set(ByVal Value As Date)
			mEffectiveDate = Value
		End Set
	End Property

	''' <summary>
	''' ExpirationDate is stored independently of EffectiveDate, and nothing in this class compares
	''' the two.
	''' </summary>
	Public Property ExpirationDate() As Date
		Get
			Return mExpirationDate
		End Get
		Set(ByVal Value As Date)
			mExpirationDate = Value
		End Set
	End Property

	''' <summary>
	''' SortOrder is a plain Integer, so any value, including duplicates across items, is kept as
	''' set.
	''' </summary>
	Public Property SortOrder() As Integer
		Get
			Return mSortOrder
		End Get
		Set(ByVal Value As Integer)
			mSortOrder = Value
		End Set
	End Property

#End Region


#Region " Construction and Initialization Code "
	Public Sub New()
		MyBase.new()
		' InitObject is called here explicitly, after the base constructor has run.
		Me.InitObject()
	End Sub

	Protected Overrides Sub InitObject()
		' Mappings are assigned before FieldValues.Load because Load reads them.
		Me.FieldMappings = FormulaItemMapping.GetMappings()
		Me.FieldValues.Load(Me.FieldMappings)

		' These defaults make a new item read as blank and inactive, with FoodItemId 0 and
		' SortOrder 0.
		mFoodItemId = 0
		mFoodItemFormulaId = 0
		mClassificationCode = ""
		mDescription = ""
		mIsActive = False
		mFormulaType = ""
		mSourcecd = ""
		mFormulationBase = ""
		' Date.MinValue marks a date that has not been set.
		mEffectiveDate = Date.MinValue
		mExpirationDate = Date.MinValue
		mSortOrder = 0
	End Sub
#End Region

#Region " Methods "
	''' <summary>
	''' No rules are checked here, so any FormulaItem passes Verify.
	''' </summary>
	Public Overrides Sub Verify()


	End Sub


#End Region

End Class
