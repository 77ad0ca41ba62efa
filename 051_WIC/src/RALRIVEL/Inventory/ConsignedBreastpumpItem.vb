' Describes one tracked consigned unit: the parts of its product description, serial number,
' status and disposition with a status date, and the ids and names of the inventory, locations and
' loan location it is tied to. Unlike the other items in this set, it keeps the consigned date as
' text and converts it at the property boundary. ProductDescription is computed on every read from
' five stored parts. New runs the base constructor and then InitObject, which binds the mappings
' and gives every field a non-Nothing default.
Imports DRALENIA.BPDS
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
	Public Class ConsignedBreastpumpItem
		Inherits BusinessObject

#Region "Member Variables"

		Private mManufacturerName As String

		Private mManufacturerBrand As String

		Private mManufacturerBrandType As String

		Private mSubClassUse As String

		Private mSubClassType As String

		''' <summary>
		''' LocationId, InventoryLocationId and LocationName are separate values. None is derived
		''' from or kept in step with another in this class.
		''' </summary>
		Private mLocationId As Int32

		''' <summary>
		''' Setting Status leaves StatusDate and Disposition unchanged, so each must be assigned
		''' explicitly.
		''' </summary>
		Private mStatus As String

		Private mDisposition As String

		Private mSerialNumber As String

		Private mStatusDate As Date

		Private mLocationName As String

		Private mProductId As Int32

		Private mInventoryItemId As Int32

		Private mInventoryId As Int32

		Private mInventoryLocationId As Int32

		Private mIsTracked As Boolean

		Private mProductName As String

		''' <summary>
		''' Held as a String, not a Date. The only assignment is in the ConsignedDate setter, so
		''' this field always holds text produced by CStr from a Date.
		''' </summary>
		Private mConsignedDate As String

		Private mLoanedLocation As String


#End Region


#Region "Properties"


		Public Property ManufacturerName() As String
			Get
				Return mManufacturerName
			End Get
			Set(ByVal Value As String)
				mManufacturerName = Value
			End Set
		End Property

		Public Property ManufacturerBrand() As String
			Get
				Return mManufacturerBrand
			End Get
			Set(ByVal Value As String)
				mManufacturerBrand = Value
			End Set
		End Property

		Public Property ManufacturerBrandType() As String
			Get
				Return mManufacturerBrandType
			End Get
			Set(ByVal Value As String)
				mManufacturerBrandType = Value
			End Set
		End Property

		Public Property SubClassUse() As String
			Get
				Return mSubClassUse
			End Get
			Set(ByVal Value As String)
				mSubClassUse = Value
			End Set
		End Property

		Public Property SubClassType() As String
			Get
				Return mSubClassType
			End Get
			Set(ByVal Value As String)
				mSubClassType = Value
			End Set
		End Property

		Public Property LocationId() As Int32
			Get
				Return mLocationId
			End Get
			Set(ByVal Value As Int32)
				mLocationId = Value
			End Set
		End Property

		Public Property Status() As String
			Get
				Return mStatus
			End Get
			Set(ByVal Value As String)
				mStatus = Value
			End Set
		End Property

		Public Property Disposition() As String
			Get
				Return mDisposition
			End Get
			Set(ByVal Value As String)
				mDisposition = Value
			End Set
		End Property

		Public Property SerialNumber() As String
			Get
				Return mSerialNumber
			End Get
			Set(ByVal Value As String)
				mSerialNumber = Value
			End Set
		End Property

		Public Property StatusDate() As Date
			Get
				Return mStatusDate
			End Get
			Set(ByVal Value As Date)
				mStatusDate = Value
			End Set
		End Property

		Public Property LocationName() As String
			Get
				Return mLocationName
			End Get
			Set(ByVal Value As String)
				mLocationName = Value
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

		Public Property InventoryItemId() As Int32
			Get
				Return mInventoryItemId
			End Get
			Set(ByVal Value As Int32)
				mInventoryItemId = Value
			End Set
		End Property

		Public Property InventoryId() As Int32
			Get
				Return mInventoryId
			End Get
			Set(ByVal Value As Int32)
				mInventoryId = Value
			End Set
		End Property

		Public Property InventoryLocationId() As Int32
			Get
				Return mInventoryLocationId
			End Get
			Set(ByVal Value As Int32)
				mInventoryLocationId = Value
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

		''' <summary>
		''' Built on each read by joining ManufacturerName, ManufacturerBrand,
		''' ManufacturerBrandType, SubClassUse and SubClassType with single spaces. Empty parts
		''' still add their separator. For example, parts "A", "B", "", "" and "" give "A B"
		''' followed by three spaces, and a new object gives four spaces. The &amp; operator treats
		''' Nothing as empty text, so a Nothing part behaves like an empty one.
		''' </summary>
		Public ReadOnly Property ProductDescription() As String
			Get
				Return mManufacturerName & " " & mManufacturerBrand & " " & mManufacturerBrandType & " " & mSubClassUse & " " & mSubClassType
			End Get

		End Property

		''' <summary>
		''' The getter parses the stored text with CDate, and the setter formats with CStr. Both use
		''' the current culture, so a value round-trips only while the culture is unchanged. Any
		''' time detail finer than CStr prints, such as milliseconds, is lost.
		''' </summary>
		Public Property ConsignedDate() As Date
			Get
				Return CDate(mConsignedDate)
			End Get
			Set(ByVal Value As Date)
				mConsignedDate = CStr(Value)
			End Set
		End Property

		Public Property LoanedLocation() As String
			Get
				Return mLoanedLocation
			End Get
			Set(ByVal Value As String)
				mLoanedLocation = Value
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
		''' Called from New. FieldMappings is assigned before FieldValues.Load, which takes it as
		''' its argument.
		''' </summary>
		Protected Overrides Sub InitObject()
			FieldMappings = ConsignedBreastpumpItemMapping.GetMappings()
			FieldValues.Load(FieldMappings)
			mManufacturerName = ""
			mManufacturerBrand = ""
			mManufacturerBrandType = ""
			mSubClassUse = ""
			mSubClassType = ""
			mLocationId = 0
			mStatus = ""
			mDisposition = ""
			mSerialNumber = ""
			mStatusDate = Date.MinValue
			mLocationName = ""
			mProductId = 0
			mInventoryItemId = 0
			mInventoryId = 0
			mInventoryLocationId = 0
			mIsTracked = False
			mProductName = ""
			' Assigned through the property rather than the field because the field is a String.
			' This routes Date.MinValue through CStr, so the getter has text to parse from
			' construction onward.
			ConsignedDate = Date.MinValue
			mLoanedLocation = ""


		End Sub

		Public Overrides Sub Verify()

		End Sub

#End Region

	End Class


End Namespace
