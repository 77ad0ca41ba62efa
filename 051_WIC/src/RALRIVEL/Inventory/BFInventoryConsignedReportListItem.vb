' Holds one row of a consigned-units report: a product, its units on hand, the consigned date and
' units, and the agency and service site it belongs to. New runs the base constructor and then
' InitObject. InitObject attaches this type's field mappings and then resets every backing field.
' A fresh row therefore reads as zero, Date.MinValue or empty text, never Nothing.
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
	Public Class BFInventoryConsignedReportListItem
		Inherits InventoryReportBase

#Region "Member Variables"

		Private mProductId As Int32
		Private mUnitsOnHand As Int32
		Private mConsignedDate As Date
		Private mConsignedUnits As Int32
		Private mAgencyId As String
		Private mAgencyName As String
		Private mServiceSiteId As String
		Private mServiceSiteName As String

#End Region

#Region "Properties"

		Public Property ProductId() As Int32
			Get
				Return mProductId
			End Get
			Set(ByVal Value As Int32)
				mProductId = Value
			End Set
		End Property

		Public Property UnitsOnHand() As Int32
			Get
				Return mUnitsOnHand
			End Get
			Set(ByVal Value As Int32)
				mUnitsOnHand = Value
			End Set
		End Property

		Public Property ConsignedUnits() As Int32
			Get
				Return mConsignedUnits
			End Get
			Set(ByVal Value As Int32)
				mConsignedUnits = Value
			End Set
		End Property

		Public Property ConsignedDate() As Date
			Get
				Return mConsignedDate
			End Get
			Set(ByVal Value As Date)
				mConsignedDate = Value
			End Set
		End Property

		Public Property AgencyId() As String
			Get
				Return mAgencyId
			End Get
			Set(ByVal Value As String)
				mAgencyId = Value
			End Set
		End Property

		Public Property AgencyName() As String
			Get
				Return mAgencyName
			End Get
			Set(ByVal Value As String)
				mAgencyName = Value
			End Set
		End Property

		Public Property ServiceSiteId() As String
			Get
				Return mServiceSiteId
			End Get
			Set(ByVal Value As String)
				mServiceSiteId = Value
			End Set
		End Property

		Public Property ServiceSiteName() As String
			Get
				Return mServiceSiteName
			End Get
			Set(ByVal Value As String)
				mServiceSiteName = Value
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
		''' Runs from New after MyBase.New. FieldMappings is assigned before FieldValues.Load
		''' because Load is given FieldMappings as its argument. Swapping the two lines would load
		''' from whatever FieldMappings held before.
		''' </summary>
		Protected Overrides Sub InitObject()
			FieldMappings = BFInventoryConsignedReportListItemMapping.GetMappings()
			FieldValues.Load(FieldMappings)
			mProductId = 0
			' Date is a value type and cannot be Nothing, so Date.MinValue is the empty default
			' for the consigned date.
			mConsignedDate = Date.MinValue
			mConsignedUnits = 0
			mUnitsOnHand = 0
			' String.Empty rather than Nothing lets callers read or concatenate these text
			' properties on a new row without a null check.
			mAgencyId = String.Empty
			mAgencyName = String.Empty
			mServiceSiteId = String.Empty
			mServiceSiteName = String.Empty

		End Sub

#End Region

	End Class
End Namespace
