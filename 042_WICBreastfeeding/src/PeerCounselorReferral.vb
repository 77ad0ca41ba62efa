' PeerCounselorReferral holds one row of the peer counselor reports as string properties, each
' backed by a private field. PeerCounselorReferrals gives a typed indexer over a collection of
' these rows. InitObject ties the object to PeerCounselorBFContactMapping and loads field values
' from that mapping. It then blanks most properties so they start as empty strings rather than
' Nothing. The class also carries the address, phone and referral properties named in the prenatal
' mapping, which are not part of the mapping InitObject loads.
Imports DRALENIA.BPDS
Imports WIC.Breastfeeding.Mapping
Imports DRALENIA.BPDS.Base

Public Class PeerCounselorReferral
	Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"

	'Breastfeeding & Prenatal Report 
	Private mAgencyID As String
	Public Property AgencyID() As String
		Get
			Return mAgencyID
		End Get
		Set(ByVal value As String)
			mAgencyID = value
		End Set
	End Property

	Private mAgencyName As String
	Public Property AgencyName() As String
		Get
			Return mAgencyName
		End Get
		Set(ByVal value As String)
			mAgencyName = value
		End Set
	End Property

	Private mClinicID As String
	Public Property ClinicID() As String
		Get
			Return mClinicID
		End Get
		Set(ByVal value As String)
			mClinicID = value
		End Set
	End Property

	Private mClinicName As String
	Public Property ClinicName() As String
		Get
			Return mClinicName
		End Get
		Set(ByVal value As String)
			mClinicName = value
		End Set
	End Property

	Private mCounselorID As String
	Public Property CounselorID() As String
		Get
			Return mCounselorID
		End Get
		Set(ByVal value As String)
			mCounselorID = value
		End Set
	End Property

	Private mCounselorName As String
	Public Property CounselorName() As String
		Get
			Return mCounselorName
		End Get
		Set(ByVal value As String)
			mCounselorName = value
		End Set
	End Property

	Private mStateWICID As String
	Public Property StateWICID() As String
		Get
			Return mStateWICID
		End Get
		Set(ByVal value As String)
			mStateWICID = value
		End Set
	End Property

	Private mParticipantName As String
	Public Property ParticipantName() As String
		Get
			Return mParticipantName
		End Get
		Set(ByVal value As String)
			mParticipantName = value
		End Set
	End Property

	''' <summary>
	''' Held as text rather than Date, matching the breastfeeding mapping's VarChar 10 entry, so no
	''' date parsing or checking happens here.
	''' </summary>
	Private mActualDeliveryDate As String
	Public Property ActualDeliveryDate() As String
		Get
			Return mActualDeliveryDate
		End Get
		Set(ByVal value As String)
			mActualDeliveryDate = value
		End Set
	End Property

	Private mExpectedDeliveryDate As String
	Public Property ExpectedDeliveryDate() As String
		Get
			Return mExpectedDeliveryDate
		End Get
		Set(ByVal value As String)
			mExpectedDeliveryDate = value
		End Set
	End Property

	Private mNextCheckSetAvail As String
	Public Property NextCheckSetAvail() As String
		Get
			Return mNextCheckSetAvail
		End Get
		Set(ByVal value As String)
			mNextCheckSetAvail = value
		End Set
	End Property

	Private mHas311RiskFactor As String
	Public Property Has311RiskFactor() As String
		Get
			Return mHas311RiskFactor
		End Get
		Set(ByVal value As String)
			mHas311RiskFactor = value
		End Set
	End Property

	Private mAddress As String
	Public Property Address() As String
		Get
			Return mAddress
		End Get
		Set(ByVal value As String)
			mAddress = value
		End Set
	End Property

	Private mCity As String
	Public Property City() As String
		Get
			Return mCity
		End Get
		Set(ByVal value As String)
			mCity = value
		End Set
	End Property

	Private mState As String
	Public Property State() As String
		Get
			Return mState
		End Get
		Set(ByVal value As String)
			mState = value
		End Set
	End Property

	Private mZIPCode As String
	Public Property ZIPCode() As String
		Get
			Return mZIPCode
		End Get
		Set(ByVal value As String)
			mZIPCode = value
		End Set
	End Property

	Private mCityStZIP As String
	Public Property CityStZIP() As String
		Get
			Return mCityStZIP
		End Get
		Set(ByVal value As String)
			mCityStZIP = value
		End Set
	End Property

	Private mPhone As String
	Public Property Phone() As String
		Get
			Return mPhone
		End Get
		Set(ByVal value As String)
			mPhone = value
		End Set
	End Property

	Private mReferralDate As String
	Public Property ReferralDate() As String
		Get
			Return mReferralDate
		End Get
		Set(ByVal value As String)
			mReferralDate = value
		End Set
	End Property

	Private mReferralReason As String
	Public Property ReferralReason() As String
		Get
			Return mReferralReason
		End Get
		Set(ByVal value As String)
			mReferralReason = value
		End Set
	End Property

	''' <summary>
	''' Each of the four contact counts keeps an Integer field behind a String property. The getter
	''' returns the number as text (3 gives "3"), and the setter runs CInt. So "3" stores 3, "2.5"
	''' stores 2 and "3.5" stores 4 under CInt's round-half-to-even rule, and non-numeric text
	''' throws InvalidCastException.
	''' </summary>
	Private mContacts1stPeriod As Integer
	Public Property Contacts1stPeriod() As String
		Get
			Return mContacts1stPeriod
		End Get
		Set(ByVal value As String)
			mContacts1stPeriod = CInt(value)
		End Set
	End Property

	Private mContacts2ndPeriod As Integer
	Public Property Contacts2ndPeriod() As String
		Get
			Return mContacts2ndPeriod
		End Get
		Set(ByVal value As String)
			mContacts2ndPeriod = CInt(value)
		End Set
	End Property

	Private mContacts3rdPeriod As Integer
	Public Property Contacts3rdPeriod() As String
		Get
			Return mContacts3rdPeriod
		End Get
		Set(ByVal value As String)
			mContacts3rdPeriod = CInt(value)
		End Set
	End Property

	Private mContacts4thPeriod As Integer
	Public Property Contacts4thPeriod() As String
		Get
			Return mContacts4thPeriod
		End Get
		Set(ByVal value As String)
			mContacts4thPeriod = CInt(value)
		End Set
	End Property

	Private mContactDate As String
	Public Property ContactDate() As String
		Get
			Return mContactDate
		End Get
		Set(ByVal value As String)
			mContactDate = value
		End Set
	End Property

	Private mContactTopic As String
	Public Property ContactTopic() As String
		Get
			Return mContactTopic
		End Get
		Set(ByVal value As String)
			mContactTopic = value
		End Set
	End Property

#End Region

#Region "BusinessObject Methods"

	''' <summary>
	''' FieldMappings is assigned before FieldValues.Load receives it. Reversing the two steps would
	''' load from whatever FieldMappings held beforehand instead of the breastfeeding contact
	''' mapping.
	''' </summary>
	Protected Overrides Sub InitObject()

		FieldMappings = PeerCounselorBFContactMapping.GetMappings()
		FieldValues.Load(FieldMappings)

		'Property initializers
		AgencyID = ""
		' Each property listed here starts as an empty string. ReferralDate, ReferralReason and
		' CityStZIP are not listed and keep Nothing until they are set.
		AgencyName = ""
		ClinicID = ""
		ClinicName = ""
		CounselorID = ""
		CounselorName = ""
		StateWICID = ""
		ParticipantName = ""
		ActualDeliveryDate = ""
		ExpectedDeliveryDate = ""
		NextCheckSetAvail = ""
		Has311RiskFactor = ""
		Address = ""
		City = ""
		State = ""
		ZIPCode = ""
		Phone = ""
		' CStr(0) yields "0", which the setter turns back into the integer 0 through CInt.
		Contacts1stPeriod = CStr(0)
		Contacts2ndPeriod = CStr(0)
		Contacts3rdPeriod = CStr(0)
		Contacts4thPeriod = CStr(0)
		ContactDate = ""
		ContactTopic = ""

	End Sub

	''' <summary>
	''' This override adds no checks, so the object itself rejects no field value.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub

#End Region

End Class

#Region "Business Object Collections"

''' <summary>
''' Typed wrapper over BusinessObjectCollection for PeerCounselorReferral items.
''' </summary>
Public Class PeerCounselorReferrals
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	''' <summary>
	''' Overloads the base default indexer with a PeerCounselorReferral return type. It converts
	''' what MyBase.Item returns at that index, so callers can read referral properties without a
	''' cast.
	''' </summary>
	Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As PeerCounselorReferral
		Get
			Return MyBase.Item(index)
		End Get
	End Property

End Class

#End Region
