' Holds one line of a pending-receipts report: order number and date, packaging quantity, and the
' units ordered and received on that line. InitObject runs from New after the base constructor. It
' binds the mappings, zeroes the numbers, sets the order date to Date.MinValue and clears
' descriptive fields that are declared outside this class.
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
	Public Class BreastPumpPendingReceiptsListItem
		Inherits InventoryReportBase


#Region "Member Variables"

		Private mOrderNumber As Int32
		Private mOrderDate As Date
		Private mOrderPackagingQty As Int32
		Private mLineItemQtyOrdered As Int32
		Private mLineItemQtyReceived As Int32

#End Region

#Region "Properties"

		Public Property OrderNumber() As Int32
			Get
				Return mOrderNumber
			End Get
			Set(ByVal Value As Int32)
				mOrderNumber = Value
			End Set
		End Property

		Public Property OrderDate() As Date
			Get
				Return mOrderDate
			End Get
			Set(ByVal Value As Date)
				mOrderDate = Value
			End Set
		End Property

		Public Property OrderPackagingQty() As Int32
			Get
				Return mOrderPackagingQty
			End Get
			Set(ByVal Value As Int32)
				mOrderPackagingQty = Value
			End Set
		End Property

		''' <summary>
		''' Ordered and received quantities are stored independently. Nothing here keeps received at
		''' or below ordered, or derives one from the other.
		''' </summary>
		Public Property LineItemQtyOrdered() As Int32
			Get
				Return mLineItemQtyOrdered
			End Get
			Set(ByVal Value As Int32)
				mLineItemQtyOrdered = Value
			End Set
		End Property

		Public Property LineItemQtyReceived() As Int32
			Get
				Return mLineItemQtyReceived
			End Get
			Set(ByVal Value As Int32)
				mLineItemQtyReceived = Value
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
		''' FieldMappings must be set before FieldValues.Load is called with it.
		''' </summary>
		Protected Overrides Sub InitObject()
			FieldMappings = BreastPumpPendingReceiptsListItemMapping.GetMappings()
			FieldValues.Load(FieldMappings)
			mOrderNumber = 0
			mOrderDate = Date.MinValue
			mOrderPackagingQty = 0
			mLineItemQtyOrdered = 0
			mLineItemQtyReceived = 0
			' These descriptive fields are not declared in this class but are reset alongside its
			' own fields, so a new line has empty manufacturer, brand and subclass text.
			mManufacturerName = ""
			mSubClassUseCode = ""
			mSubClassUseDescription = ""

			mSubClassTypeDescription = ""
			mSubClassUseType = ""

			mBrand = ""
			mBrandType = ""

		End Sub

		Public Overrides Sub Verify()

		End Sub

#End Region

	End Class


End Namespace
