' Holds one report row keyed by product, agency, service site and transaction date, carrying
' separate counts of units consigned, issued and loaned. New calls the base constructor and then
' InitObject. InitObject binds the mappings, zeroes the counts, sets the date to Date.MinValue and
' blanks every text field, including manufacturer, brand and subclass fields declared outside this
' class.
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

	Public Class BPInventoryReportListItem
		Inherits InventoryReportBase


#Region "Member Variables"

		Private mProductID As Int32
		Private mAgencyID As String
		Private mAgencyName As String
		Private mServiceSiteId As String
		Private mServiceSiteName As String
		Private mTransactionDate As Date
		Private mUnitsConsigned As Int32
		Private mUnitsIssued As Int32
		Private mUnitsLoaned As Int32

#End Region

#Region "Properties"

		Public Property ProductID() As Int32
			Get
				Return mProductID
			End Get
			Set(ByVal Value As Int32)
				mProductID = Value
			End Set
		End Property

		Public Property AgencyID() As String
			Get
				Return mAgencyID
			End Get
			Set(ByVal Value As String)
				mAgencyID = Value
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

		Public Property TransactionDate() As Date
			Get
				Return mTransactionDate
			End Get
			Set(ByVal Value As Date)
				mTransactionDate = Value
			End Set
		End Property

		''' <summary>
		''' UnitsConsigned, UnitsIssued and UnitsLoaned are independent Int32 values. Nothing here
		''' derives one from another or checks them against a total, so each must be set on its own.
		''' </summary>
		Public Property UnitsConsigned() As Int32
			Get
				Return mUnitsConsigned
			End Get
			Set(ByVal Value As Int32)
				mUnitsConsigned = Value
			End Set
		End Property

		Public Property UnitsIssued() As Int32
			Get
				Return mUnitsIssued
			End Get
			Set(ByVal Value As Int32)
				mUnitsIssued = Value
			End Set
		End Property

		Public Property UnitsLoaned() As Int32
			Get
				Return mUnitsLoaned
			End Get
			Set(ByVal Value As Int32)
				mUnitsLoaned = Value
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
		''' FieldMappings is assigned first and then passed to FieldValues.Load; reversing them
		''' would load a stale or empty mapping set.
		''' </summary>
		Protected Overrides Sub InitObject()
			FieldMappings = BPInventoryReportListItemMapping.GetMappings()
			FieldValues.Load(FieldMappings)
			mProductID = 0
			mAgencyID = ""
			mAgencyName = ""
			mServiceSiteId = ""
			mServiceSiteName = ""
			' Date.MinValue is the unset transaction date, because a Date cannot hold Nothing.
			mTransactionDate = Date.MinValue
			mUnitsConsigned = 0
			mUnitsIssued = 0
			mUnitsLoaned = 0

			' These manufacturer, brand and subclass fields are not declared in this class but are
			' cleared here as well. A new row therefore starts with empty descriptive text, not
			' just empty report fields.
			mManufacturerName = ""
			mBrand = ""
			mBrandType = ""

			mSubClassUseCode = ""
			mSubClassUseType = ""
			mSubClassUseDescription = ""

			mSubClassTypeDescription = ""

		End Sub

		Public Overrides Sub Verify()

		End Sub

#End Region

	End Class


End Namespace
