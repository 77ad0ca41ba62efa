''' <summary>
''' Holds one row of a WIC referral list: the clinic and agency, the referred agency, the referral
''' level, the date and the quantity. InitObject loads this type's field mappings into FieldValues
''' and then resets every field to an empty value.
''' </summary>
Public Class WicReferralListItem
	Inherits DRALENIA.BPDS.BusinessObject


	Private mAgencyId As String
	Private mClinicId As String
	Private mClinicName As String
	Private mReferredAgency As String
	Private mReferralLevel As String
	Private mReferralDate As Date
	Private mQuantity As Integer

	Public Property AgencyId() As String
		Get
			Return Me.mAgencyId
		End Get
		Set(ByVal Value As String)
			Me.mAgencyId = Value
		End Set
	End Property

	Public Property ClinicId() As String
		Get
			Return Me.mClinicId
		End Get
		Set(ByVal Value As String)
			Me.mClinicId = Value
		End Set
	End Property

	Public Property ClinicName() As String
		Get
			Return Me.mClinicName
		End Get
		Set(ByVal Value As String)
			Me.mClinicName = Value
		End Set
	End Property

	Public Property ReferredAgency() As String
		Get
			Return Me.mReferredAgency
		End Get
		Set(ByVal Value As String)
			Me.mReferredAgency = Value
		End Set
	End Property

	Public Property ReferralLevel() As String
		Get
			Return Me.mReferralLevel
		End Get
		Set(ByVal Value As String)
			Me.mReferralLevel = Value
		End Set
	End Property

	Public Property ReferralDate() As Date
		Get
			Return Me.mReferralDate
		End Get
		Set(ByVal Value As Date)
			Me.mReferralDate = Value
		End Set
	End Property

	Public Property Quantity() As Integer
		Get
			Return Me.mQuantity
		End Get
		Set(ByVal Value As Integer)
			Me.mQuantity = Value
		End Set
	End Property


	Public Sub New()
		MyBase.New()
	End Sub

	Protected Overrides Sub InitObject()
		Me.FieldMappings = WIC.Participant.Mapping.WicReferralListItemMapping.GetMappings
		Me.FieldValues.Load(Me.FieldMappings)

		' Strings start as empty rather than Nothing and ReferralDate as Date.MinValue. Quantity
		' starts as 0, which is what Nothing becomes for an Integer.
		Me.mAgencyId = ""
		Me.mClinicId = ""
		Me.mClinicName = ""
		Me.mReferredAgency = ""
		Me.mReferralLevel = ""
		Me.mReferralDate = Date.MinValue
		Me.mQuantity = Nothing
	End Sub

	''' <summary>
	''' Defines no validation rules for this item.
	''' </summary>
	Public Overrides Sub Verify()
	End Sub

End Class
