' Holds one product's inventory record: quantity in stock, reorder point, capacity, a flag for
' whether quantity is managed and one for whether items are tracked, audit stamps, and an owned
' InventoryItems collection. New calls the base constructor and then InitObject. InitObject binds
' InventoryMapping's field mappings, resets the scalar fields and creates an empty InventoryItems.
' As a result, the collection property is never Nothing on a new object.
Imports DRALENIA.BPDS
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
	Public Class Inventory
		Inherits BusinessObject

#Region "Member Variables"

		Private mInventoryId As Int32
		Private mProductId As Int32
		''' <summary>
		''' ManageInventoryQty and IsTracked are separate flags. This class stores them without
		''' linking either one to the quantity fields.
		''' </summary>
		Private mManageInventoryQty As Boolean
		''' <summary>
		''' QuantityinStock, ReOrderPoint and InventoryCapacity are independent. No check keeps
		''' stock at or under capacity, or compares stock with the reorder point.
		''' </summary>
		Private mQuantityinStock As Int32
		Private mReOrderPoint As Int32
		Private mInventoryCapacity As Int32
		Private mIsTracked As Boolean
		Private mCreateUserId As String
		Private mCreateDate As Date
		Private mModifyUserId As String
		Private mModifyDate As Date
		''' <summary>
		''' Child collection owned by this object. The setter replaces the reference wholesale, so
		''' code still holding the old collection no longer sees the one this object exposes.
		''' </summary>
		Private mInventoryItems As InventoryItems


#End Region

#Region "Properties"

		Public Property InventoryId() As Int32
			Get
				Return mInventoryId
			End Get
			Set(ByVal Value As Int32)
				mInventoryId = Value
			End Set
		End Property

		Public Property ProductId() As Int32
			Get
				Return mProductId
			End Get
			Set(ByVal Value As Int32)
				mProductId = Value
			End Set
		End Property

		Public Property ManageInventoryQty() As Boolean
			Get
				Return mManageInventoryQty
			End Get
			Set(ByVal Value As Boolean)
				mManageInventoryQty = Value
			End Set
		End Property

		Public Property QuantityinStock() As Int32
			Get
				Return mQuantityinStock
			End Get
			Set(ByVal Value As Int32)
				mQuantityinStock = Value
			End Set
		End Property

		Public Property ReOrderPoint() As Int32
			Get
				Return mReOrderPoint
			End Get
			Set(ByVal Value As Int32)
				mReOrderPoint = Value
			End Set
		End Property

		Public Property InventoryCapacity() As Int32
			Get
				Return mInventoryCapacity
			End Get
			Set(ByVal Value As Int32)
				mInventoryCapacity = Value
			End Set
		End Property

		Public Property IsTracked() As Boolean
			Get
				Return mIsTracked
			End Get
			Set(ByVal Value As Boolean)
				mIsTracked = Value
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

		Public Property InventoryItems() As InventoryItems
			Get
				Return mInventoryItems
			End Get
			Set(ByVal Value As InventoryItems)
				mInventoryItems = Value
			End Set
		End Property


#End Region

#Region "Constructor"

		Public Sub New()
			MyBase.New()
			InitObject()

		End Sub

#End Region

#Region "Methods"


		''' <summary>
		''' Called from New. FieldMappings is assigned before FieldValues.Load because Load receives
		''' it as its argument.
		''' </summary>
		Protected Overrides Sub InitObject()
			FieldMappings = InventoryMapping.GetMappings()
			FieldValues.Load(FieldMappings)
			mInventoryId = 0
			mProductId = 0
			mManageInventoryQty = False
			mQuantityinStock = 0
			mReOrderPoint = 0
			mInventoryCapacity = 0
			mIsTracked = False
			mCreateUserId = ""
			mCreateDate = Date.MinValue
			mModifyUserId = ""
			mModifyDate = Date.MinValue
			' Created here rather than left Nothing, so callers can add to or enumerate
			' InventoryItems right after New. Assigning Nothing through the property later would
			' undo that guarantee.
			mInventoryItems = New InventoryItems
		End Sub

		Public Overrides Sub Verify()

		End Sub

#End Region

	End Class

End Namespace
