''' <summary>
''' Holds the data for one certification notice as text: document and staff details, participant and
''' household identity, agency and site, demographics, proofs, address, WIC category and risk
''' factors, measurements, lab values and dates. Every field is a String, dates and numbers
''' included, so values are stored exactly as given and nothing is parsed, checked or formatted
''' here. InitObject installs this type's field mappings, loads FieldValues from them, then blanks
''' most fields; the rest stay Nothing until assigned. Each property is a plain get/set pair over
''' the field of the same name with an m prefix.
''' </summary>
Public Class CertificationNoticeListItem
	Inherits DRALENIA.BPDS.BusinessObject


#Region " Fields "

	''' <summary>
	''' Header text for the document; the document date and time are strings, not Date values.
	''' </summary>
	Private mSystemName As String
	Private mProgramName As String
	Private mUserName As String
	Private mStaffMember As String
	Private mDocDate As String
	Private mDocTime As String
	''' <summary>
	''' The participant name is one combined string; this type has no separate first, middle and
	''' last name fields.
	''' </summary>
	Private mParticipantName As String
	Private mStateWicId As String
	Private mHouseholdId As String
	Private mServiceSiteId As String
	Private mAgencyId As String
	Private mServiceSiteName As String
	Private mAgencyName As String
	Private mTelephone As String

	''' <summary>
	''' Demographics and authorized representatives. The two alternates are separate fields, not a
	''' list, so a third one would need a new field and property.
	''' </summary>
	Private mGender As String
	Private mPriority As String
	Private mRaceEthnicity As String
	Private mAuthRepName As String
	Private mAltAuthRepName1 As String
	Private mAltAuthRepName2 As String

	''' <summary>
	''' Proof and service entries, each a free-text string.
	''' </summary>
	Private mIdProof As String
	Private mResidenceProof As String
	Private mRecievedServices As String
	Private mReferredServices As String
	Private mIncomeProof As String
	Private mAdjunctiveEligibility As String
	Private mAdjunctiveEligibilityProof As String
	Private mExceptionReason As String

	''' <summary>
	''' Mailing address parts; the state is held as StateCode.
	''' </summary>
	Private mAddress As String
	Private mCity As String
	Private mStateCode As String
	Private mZipCode As String

	''' <summary>
	''' Category, risk factors, stature, weight and the growth percentages are all text, so a
	''' percentage keeps whatever formatting the source gave it.
	''' </summary>
	Private mWicCategory As String
	Private mRiskfactors As String
	Private mStature As String
	Private mWeight As String
	Private mWeightStaturePercentage As String
	Private mHeightStaturePercentage As String
	Private mWeightForHeightPercentage As String

	Private mBMI As String
	Private mBMIPercentage As String

	''' <summary>
	''' Dates, counts and amounts are strings, so comparing them compares text: "10" orders before
	''' "9", and a date sorts by its written form, not by time.
	''' </summary>
	Private mCertStartDate As String
	Private mIncomeDate As String
	Private mPresumptiveEligibilityDate As String
	Private mBloodWorkResultDate As String
	Private mMeasurementDate As String
	Private mDateOfBirth As String
	Private mApplicationDate As String
	Private mCertEffectiveDate As String
	Private mCertEndDate As String
	Private mEducationContactsCount As String
	Private mIncomeAmount As String
	Private mHouseholdSize As String

	''' <summary>
	''' Lab values and split measurements: length is whole inches plus eighths and weight is pounds
	''' plus ounces, each part its own string; nothing here combines them.
	''' </summary>
	Private mHemoglobin As String
	Private mHematocrit As String
	Private mLead As String
	Private mEP As String
	Private mLengthInches As String
	Private mLengthEighths As String
	Private mWeightPounds As String
	Private mWeightOunces As String
       ''' <summary>
       ''' These flags are strings, so any text is accepted, not only a yes or no value.
       ''' </summary>
       Private mMigrant As String
       Private mHomeless As String

#End Region

#Region " Public Overridable Methods "

	''' <summary>
	''' Sets this type's field mappings, loads FieldValues from them, then sets the fields to empty
	''' strings. Load is passed Me.FieldMappings, so it must come after the assignment.
	''' </summary>
	Protected Overrides Sub InitObject()
		MyBase.FieldMappings = Mapping.CertificationNoticeListItemMapping.GetMappings()
		Me.FieldValues.Load(Me.FieldMappings)
		' Fields cleared here read as empty strings afterwards. The ten left out keep Nothing:
		' StateWicId, AdjunctiveEligibilityProof, Stature, Weight, the three stature and height
		' percentage fields, BMI, BMIPercentage and CertStartDate.
		mSystemName = ""
		mProgramName = ""
		mUserName = ""
		mStaffMember = ""
		mDocDate = ""
		mDocTime = ""
		mParticipantName = ""
		mServiceSiteId = ""
		mHouseholdId = ""
		mAgencyId = ""
		mServiceSiteName = ""
		mAgencyName = ""
		mTelephone = ""
		mGender = ""
		mPriority = ""
		mRaceEthnicity = ""
		mAuthRepName = ""
		mAltAuthRepName1 = ""
		mAltAuthRepName2 = ""
		mIdProof = ""
		mResidenceProof = ""
		mRecievedServices = ""
		mReferredServices = ""
		mIncomeProof = ""
		mAdjunctiveEligibility = ""
		mExceptionReason = ""
		mAddress = ""
		mStateCode = ""
		mCity = ""
		mZipCode = ""
		mWicCategory = ""
		mRiskfactors = ""
		mIncomeDate = ""
		mPresumptiveEligibilityDate = ""
		mBloodWorkResultDate = ""
		mMeasurementDate = ""
		mDateOfBirth = ""
		mApplicationDate = ""
		mCertEffectiveDate = ""
		mCertEndDate = ""
		mEducationContactsCount = ""
		mIncomeAmount = ""
		mHouseholdSize = ""
		mHemoglobin = ""
		mHematocrit = ""
		mLead = ""
		mEP = ""
		mLengthInches = ""
		mLengthEighths = ""
		mWeightPounds = ""
           mWeightOunces = ""
           mMigrant = ""
           mHomeless = ""
       End Sub

	''' <summary>
	''' Adds no checks, so text such as a blank date or a non-numeric income passes.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub

#End Region

#Region " Constructors "

	''' <summary>
	''' The body is empty, but Visual Basic still calls the base class's parameterless constructor
	''' first.
	''' </summary>
	Public Sub New()
	End Sub

#End Region

#Region " Properties "

	''' <summary>
	''' SystemName through Telephone each return or store their field unchanged; setting Nothing
	''' stores Nothing.
	''' </summary>
	Public Property SystemName() As String
		Get
			Return mSystemName
		End Get
		Set(ByVal Value As String)
			mSystemName = Value
		End Set
	End Property

	Public Property ProgramName() As String
		Get
			Return mProgramName
		End Get
		Set(ByVal Value As String)
			mProgramName = Value
		End Set
	End Property

	Public Property UserName() As String
		Get
			Return mUserName
		End Get
		Set(ByVal Value As String)
			mUserName = Value
		End Set
	End Property

	Public Property StaffMember() As String
		Get
			Return mStaffMember
		End Get
		Set(ByVal Value As String)
			mStaffMember = Value
		End Set
	End Property

	Public Property DocDate() As String
		Get
			Return mDocDate
		End Get
		Set(ByVal Value As String)
			mDocDate = Value
		End Set
	End Property

	Public Property DocTime() As String
		Get
			Return mDocTime
		End Get
		Set(ByVal Value As String)
			mDocTime = Value
		End Set
	End Property

	Public Property ParticipantName() As String
		Get
			Return mParticipantName
		End Get
		Set(ByVal Value As String)
			mParticipantName = Value
		End Set
	End Property

	''' <summary>
	''' InitObject does not reset StateWicId, so it reads Nothing until assigned, while HouseholdId
	''' reads an empty string.
	''' </summary>
	Public Property StateWicId() As String
		Get
			Return mStateWicId
		End Get
		Set(ByVal Value As String)
			mStateWicId = Value
		End Set
	End Property

	Public Property HouseholdId() As String
		Get
			Return mHouseholdId
		End Get
		Set(ByVal Value As String)
			mHouseholdId = Value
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

	Public Property AgencyId() As String
		Get
			Return mAgencyId
		End Get
		Set(ByVal Value As String)
			mAgencyId = Value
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

	Public Property AgencyName() As String
		Get
			Return mAgencyName
		End Get
		Set(ByVal Value As String)
			mAgencyName = Value
		End Set
	End Property

	Public Property Telephone() As String
		Get
			Return mTelephone
		End Get
		Set(ByVal Value As String)
			mTelephone = Value
		End Set
	End Property

#End Region

#Region " Properties "

	''' <summary>
	''' This second Properties region follows the same pattern for the remaining fields.
	''' </summary>
	Public Property Gender() As String
		Get
			Return mGender
		End Get
		Set(ByVal Value As String)
			mGender = Value
		End Set
	End Property

	Public Property Priority() As String
		Get
			Return mPriority
		End Get
		Set(ByVal Value As String)
			mPriority = Value
		End Set
	End Property

	Public Property RaceEthnicity() As String
		Get
			Return mRaceEthnicity
		End Get
		Set(ByVal Value As String)
			mRaceEthnicity = Value
		End Set
	End Property

	Public Property AuthRepName() As String
		Get
			Return mAuthRepName
		End Get
		Set(ByVal Value As String)
			mAuthRepName = Value
		End Set
	End Property

	''' <summary>
	''' AltAuthRepName1 and AltAuthRepName2 are independent, so the second can be set without the
	''' first.
	''' </summary>
	Public Property AltAuthRepName1() As String
		Get
			Return mAltAuthRepName1
		End Get
		Set(ByVal Value As String)
			mAltAuthRepName1 = Value
		End Set
	End Property

	Public Property AltAuthRepName2() As String
		Get
			Return mAltAuthRepName2
		End Get
		Set(ByVal Value As String)
			mAltAuthRepName2 = Value
		End Set
	End Property

	Public Property IdProof() As String
		Get
			Return mIdProof
		End Get
		Set(ByVal Value As String)
			mIdProof = Value
		End Set
	End Property

	Public Property ResidenceProof() As String
		Get
			Return mResidenceProof
		End Get
		Set(ByVal Value As String)
			mResidenceProof = Value
		End Set
	End Property

	Public Property RecievedServices() As String
		Get
			Return mRecievedServices
		End Get
		Set(ByVal Value As String)
			mRecievedServices = Value
		End Set
	End Property

	Public Property ReferredServices() As String
		Get
			Return mReferredServices
		End Get
		Set(ByVal Value As String)
			mReferredServices = Value
		End Set
	End Property

	Public Property IncomeProof() As String
		Get
			Return mIncomeProof
		End Get
		Set(ByVal Value As String)
			mIncomeProof = Value
		End Set
	End Property

	Public Property AdjunctiveEligibility() As String
		Get
			Return mAdjunctiveEligibility
		End Get
		Set(ByVal Value As String)
			mAdjunctiveEligibility = Value
		End Set
	End Property

	''' <summary>
	''' AdjunctiveEligibilityProof reads Nothing until set, because InitObject skips its field,
	''' whereas AdjunctiveEligibility reads an empty string.
	''' </summary>
	Public Property AdjunctiveEligibilityProof() As String
		Get
			Return mAdjunctiveEligibilityProof
		End Get
		Set(ByVal Value As String)
			mAdjunctiveEligibilityProof = Value
		End Set
	End Property

	Public Property ExceptionReason() As String
		Get
			Return mExceptionReason
		End Get
		Set(ByVal Value As String)
			mExceptionReason = Value
		End Set
	End Property

	Public Property Address() As String
		Get
			Return mAddress
		End Get
		Set(ByVal Value As String)
			mAddress = Value
		End Set
	End Property

	Public Property City() As String
		Get
			Return mCity
		End Get
		Set(ByVal Value As String)
			mCity = Value
		End Set
	End Property

	''' <summary>
	''' StateCode holds the address state; there is no separate State property.
	''' </summary>
	Public Property StateCode() As String
		Get
			Return mStateCode
		End Get
		Set(ByVal Value As String)
			mStateCode = Value
		End Set
	End Property

	Public Property ZipCode() As String
		Get
			Return mZipCode
		End Get
		Set(ByVal Value As String)
			mZipCode = Value
		End Set
	End Property

	Public Property WicCategory() As String
		Get
			Return mWicCategory
		End Get
		Set(ByVal Value As String)
			mWicCategory = Value
		End Set
	End Property

	Public Property Riskfactors() As String
		Get
			Return mRiskfactors
		End Get
		Set(ByVal Value As String)
			mRiskfactors = Value
		End Set
	End Property


	''' <summary>
	''' Stature and Weight hold whole-value text alongside the split LengthInches/LengthEighths and
	''' WeightPounds/WeightOunces parts. The class stores the two forms separately and does not keep
	''' them in step.
	''' </summary>
	Public Property Stature() As String
		Get
			Return mStature
		End Get
		Set(ByVal Value As String)
			mStature = Value
		End Set
	End Property

	Public Property Weight() As String
		Get
			Return mWeight
		End Get
		Set(ByVal Value As String)
			mWeight = Value
		End Set
	End Property

	''' <summary>
	''' The three percentage properties keep their text as given, so "85" and "85%" are both stored
	''' as written.
	''' </summary>
	Public Property WeightStaturePercentage() As String
		Get
			Return mWeightStaturePercentage
		End Get
		Set(ByVal Value As String)
			mWeightStaturePercentage = Value
		End Set
	End Property

	Public Property HeightStaturePercentage() As String
		Get
			Return mHeightStaturePercentage
		End Get
		Set(ByVal Value As String)
			mHeightStaturePercentage = Value
		End Set
	End Property

	Public Property WeightForHeightPercentage() As String
		Get
			Return mWeightForHeightPercentage
		End Get
		Set(ByVal Value As String)
			mWeightForHeightPercentage = Value
		End Set
	End Property

	''' <summary>
	''' BMI is stored text, not computed from Weight or Stature, so changing those leaves BMI as it
	''' was.
	''' </summary>
	Public Property BMI() As String
		Get
			Return mBMI
		End Get
		Set(ByVal Value As String)
			mBMI = Value
		End Set
	End Property

	Public Property BMIPercentage() As String
		Get
			Return mBMIPercentage
		End Get
		Set(ByVal Value As String)
			mBMIPercentage = Value
		End Set
	End Property

	''' <summary>
	''' CertStartDate reads Nothing until set, unlike the other date properties, because InitObject
	''' skips its field.
	''' </summary>
	Public Property CertStartDate() As String
		Get
			Return mCertStartDate
		End Get
		Set(ByVal Value As String)
			mCertStartDate = Value
		End Set
	End Property

	Public Property IncomeDate() As String
		Get
			Return mIncomeDate
		End Get
		Set(ByVal Value As String)
			mIncomeDate = Value
		End Set
	End Property

	Public Property PresumptiveEligibilityDate() As String
		Get
			Return mPresumptiveEligibilityDate
		End Get
		Set(ByVal Value As String)
			mPresumptiveEligibilityDate = Value
		End Set
	End Property

	Public Property BloodWorkResultDate() As String
		Get
			Return mBloodWorkResultDate
		End Get
		Set(ByVal Value As String)
			mBloodWorkResultDate = Value
		End Set
	End Property

	Public Property MeasurementDate() As String
		Get
			Return mMeasurementDate
		End Get
		Set(ByVal Value As String)
			mMeasurementDate = Value
		End Set
	End Property

	Public Property DateOfBirth() As String
		Get
			Return mDateOfBirth
		End Get
		Set(ByVal Value As String)
			mDateOfBirth = Value
		End Set
	End Property

	Public Property ApplicationDate() As String
		Get
			Return mApplicationDate
		End Get
		Set(ByVal Value As String)
			mApplicationDate = Value
		End Set
	End Property

	Public Property CertEffectiveDate() As String
		Get
			Return mCertEffectiveDate
		End Get
		Set(ByVal Value As String)
			mCertEffectiveDate = Value
		End Set
	End Property

	Public Property CertEndDate() As String
		Get
			Return mCertEndDate
		End Get
		Set(ByVal Value As String)
			mCertEndDate = Value
		End Set
	End Property

	''' <summary>
	''' EducationContactsCount, IncomeAmount and HouseholdSize are numbers held as text, so a caller
	''' must parse them before doing any arithmetic.
	''' </summary>
	Public Property EducationContactsCount() As String
		Get
			Return mEducationContactsCount
		End Get
		Set(ByVal Value As String)
			mEducationContactsCount = Value
		End Set
	End Property

	Public Property IncomeAmount() As String
		Get
			Return mIncomeAmount
		End Get
		Set(ByVal Value As String)
			mIncomeAmount = Value
		End Set
	End Property

	Public Property HouseholdSize() As String
		Get
			Return mHouseholdSize
		End Get
		Set(ByVal Value As String)
			mHouseholdSize = Value
		End Set
	End Property

	Public Property Hemoglobin() As String
		Get
			Return mHemoglobin
		End Get
		Set(ByVal Value As String)
			mHemoglobin = Value
		End Set
	End Property

	Public Property Hematocrit() As String
		Get
			Return mHematocrit
		End Get
		Set(ByVal Value As String)
			mHematocrit = Value
		End Set
	End Property

	Public Property Lead() As String
		Get
			Return mLead
		End Get
		Set(ByVal Value As String)
			mLead = Value
		End Set
	End Property

	Public Property EP() As String
		Get
			Return mEP
		End Get
		Set(ByVal Value As String)
			mEP = Value
		End Set
	End Property

	''' <summary>
	''' The whole and fractional parts are set separately, and nothing checks that eighths stays
	''' below 8 or ounces below 16.
	''' </summary>
	Public Property LengthInches() As String
		Get
			Return mLengthInches
		End Get
		Set(ByVal Value As String)
			mLengthInches = Value
		End Set
	End Property

	Public Property LengthEighths() As String
		Get
			Return mLengthEighths
		End Get
		Set(ByVal Value As String)
			mLengthEighths = Value
		End Set
	End Property

	Public Property WeightPounds() As String
		Get
			Return mWeightPounds
		End Get
		Set(ByVal Value As String)
			mWeightPounds = Value
		End Set
	End Property

	Public Property WeightOunces() As String
		Get
			Return mWeightOunces
		End Get
		Set(ByVal Value As String)
			mWeightOunces = Value
           End Set
       End Property

       ''' <summary>
       ''' Migrant and Homeless are cleared by InitObject, so they read as empty strings until set.
       ''' </summary>
       Public Property Migrant() As String
           Get
               Return mMigrant
           End Get
           Set(ByVal Value As String)
               mMigrant = Value
           End Set
       End Property

       Public Property Homeless() As String
           Get
               Return mHomeless
           End Get
           Set(ByVal Value As String)
               mHomeless = Value
           End Set
       End Property

#End Region

End Class
