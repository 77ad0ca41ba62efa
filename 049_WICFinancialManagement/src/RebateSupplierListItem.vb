Imports DRALENIA.BPDS

''' <summary>
''' One line of the rebate supplier list (view V_REBATE_SUPPLIER_LIST): the supplier, its address,
''' telephone and status code, and the effective and expiration dates of its agreement.
''' </summary>
Public Class RebateSupplierListItem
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

	Private mAddress As String = ""
	Public Property Address() As String
		Get
			Return mAddress
		End Get
		Set(ByVal value As String)
			mAddress = value
		End Set
	End Property

	Private mTelephone As String = ""
	Public Property Telephone() As String
		Get
			Return mTelephone
		End Get
		Set(ByVal value As String)
			mTelephone = value
		End Set
	End Property

	Private mStatus As String = ""
	Public Property Status() As String
		Get
			Return mStatus
		End Get
		Set(ByVal value As String)
			mStatus = value
		End Set
	End Property

	Private mEffectiveDTTM As Date = Nothing
	Public Property EffectiveDTTM() As Date
		Get
			Return mEffectiveDTTM
		End Get
		Set(ByVal value As Date)
			mEffectiveDTTM = value
		End Set
	End Property

	Private mExpirationDTTM As Date = Nothing
	Public Property ExpirationDTTM() As Date
		Get
			Return mExpirationDTTM
		End Get
		Set(ByVal value As Date)
			mExpirationDTTM = value
		End Set
	End Property

	''' <summary>The telephone under the name the supplier list's grid column shows.</summary>
	Public ReadOnly Property TelephoneNumber() As String
		Get
			Return mTelephone
		End Get
	End Property
#End Region

#Region "Methods"
	''' <summary> Initializes all fields for a new object with default values </summary>
	Protected Overrides Sub InitObject()
		' Set up the properties
		Me.FieldMappings = Mapping.RebateSupplierListItemMapping.GetMappings()
		Me.FieldValues.Load(FieldMappings)

		mSupplierId = 0
		mSupplierName = ""
		mAddress = ""
		mTelephone = ""
		mStatus = ""
		mEffectiveDTTM = Nothing
		mExpirationDTTM = Nothing
	End Sub

	Public Overrides Sub Verify()
	End Sub
#End Region

End Class
