''' <summary>
''' Adds notice-of-ineligibility details to AgencyHouseholdAddressLabel: gender, race/ethnicity,
''' income and its proof, family size, reason, hearing officer name and the ineligible date.
''' InitObject installs this type's field mappings, loads FieldValues from them, then resets the
''' added fields.
''' </summary>
Public Class CertificationIneligibilityNoticeListItem
	Inherits AgencyHouseholdAddressLabel

	Private mGender as string
	Private mRaceEthnicity as string
	''' <summary>
	''' Income and family size are Integers and start at 0, which cannot be told apart from a real
	''' zero.
	''' </summary>
	Private mIncome as integer
	Private mProofOfIncome as string
	Private mFamilySize as integer
	Private mIneligibilityReason as string
	Private mFairHearingOfficerName as string
	Private mCertIneligibleDate as Date

	public property CertIneligibleDate As Date
		Get
			Return mCertIneligibleDate
		End Get
		Set
			mCertIneligibleDate = value
		End Set
	End Property
	
	public property FairHearingOfficerName As string
		Get
			Return mFairHearingOfficerName
		End Get
		Set
			mFairHearingOfficerName = value
		End Set
	End Property

	public property IneligibilityReason As string
		Get
			Return mIneligibilityReason
		End Get
		Set
			mIneligibilityReason = value
		End Set
	End Property

	public property Gender As string
		Get
			Return mGender
		End Get
		Set
			mGender = value
		End Set
	End Property
	
	public property RaceEthnicity As string
		Get
			Return mRaceEthnicity
		End Get
		Set
			mRaceEthnicity = value
		End Set
	End Property
	
	public property Income As integer
		Get
			Return mIncome
		End Get
		Set
			mIncome = value
		End Set
	End Property
	
	public property ProofOfIncome As string
		Get
			Return mProofOfIncome
		End Get
		Set
			mProofOfIncome = value
		End Set
	End Property
	
	public property FamilySize As integer
		Get
			Return mFamilySize
		End Get
		Set
			mFamilySize = value
		End Set
	End Property
	

	Protected Overrides Sub InitObject()
		' The mappings are set before FieldValues.Load because Load is passed FieldMappings.
		MyBase.FieldMappings = Mapping.CertificationIneligibilityNoticeListItemMapping.GetMappings()
		FieldValues.Load(FieldMappings)

		' Gender goes through its property instead of the field, but the setter only assigns, so
		' the effect is the same.
		Gender = ""
		mRaceEthnicity = ""
		mIncome = 0
		mProofOfIncome = ""
		mFamilySize = 0
		mIneligibilityReason = ""
		mFairHearingOfficerName = ""
		mCertIneligibleDate = Date.MinValue
	End Sub

	Public Overrides Sub Verify()
	End Sub

#Region " Constructors "

	Public Sub New()
		MyBase.New()

	End Sub

#End Region

End Class
