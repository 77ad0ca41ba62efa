' Holds one person's record as a business object: names, mother and representative names,
' hardship, insurance and follow-up codes, certification and notice flags, dates and audit
' columns, each kept in a private field behind a plain property. InitObject loads the column
' mappings and gives every field an empty, zero or False default, and Verify relies on those
' defaults when it trims strings and treats an unset date as missing. Verify rebuilds BrokenRules
' from required-field, gender-versus-category, age-versus-category and SSN-length rules, calling
' IsValidWicStatus for the age check. DetermineWicStatus derives a category letter from age and
' gender alone. Insert writes the core columns through a stored procedure and keeps the returned
' scalar as StateWicId.
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


''' <summary>
''' Derives from the framework BusinessObject, whose FieldMappings, FieldValues and BrokenRules
''' members are used here; InitObject is the override that seeds defaults and Verify is the override
''' that runs the rules.
''' </summary>
Public Class Member
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Class Data Members"
    ''' <summary>
    ''' Empty until Insert stores here the value returned for the insert procedure, replacing
    ''' anything a caller set before.
    ''' </summary>
    Private mStateWicId As String

#Region "Key Columns"
    ''' <summary>
    ''' MedicalHomeId is an integer starting at 0; the household, agency and clinic ids are strings
    ''' that Insert sends as VarChar parameters declared at 8, 3 and 3 characters.
    ''' </summary>
    Private mMedicalHomeId As Integer
    Private mHouseholdId As String
    Private mAgencyId As String
    Private mClinicId As String
    ''' <summary>
    ''' Insert sends this as a short date string, so any time of day stored here is not written.
    ''' </summary>
    Private mApplicationDate As DateTime
#End Region
    ' Begin CAR Personal Identification Information
    Private mLastName As String
    Private mFirstName As String
    Private mMiddleInitial As String
    ''' <summary>
    ''' Nothing here means DateTime.MinValue; Verify treats that value as a missing birth date, and
    ''' the age-versus-category check runs only once a real date is set.
    ''' </summary>
    Private mDateOfBirth As DateTime
    ''' <summary>
    ''' Only "M" and "F" are compared in this class: "M" blocks the three pregnancy-related
    ''' categories in Verify, and "F" is required before DetermineWicStatus can return "W".
    ''' </summary>
    Private mGenderCode As String
    Private mRaceEthnicityCode As String
    ' End CAR Personal Identification Information

    ' Begin CAR Mother Information
    Private mMotherFirstName As String
    Private mMotherMiddleInitial As String
    Private mMotherLastName As String
    Private mResidencyProofCode As String
    Private mIdentificationProofCode As String
    ' End CAR Mother Information

    ' Begin CAR Participants with Special Health Requirements Information

    Private mDisabilityCode As String
    ''' <summary>
    ''' Six separate hardship code slots, each starting as an empty string in InitObject.
    ''' </summary>
    Private mHardship1Code As String
    Private mHardship2Code As String
    Private mHardship3Code As String
    Private mHardship4Code As String
    Private mHardship5Code As String
    Private mHardship6Code As String
    ' End CAR Participant with Special Health Requirements Information

    ' Begin CAR Insurance/Medical Home Information

    Private mInsuranceTypeCode As String
    Private mMedicalHomeTypeCode As String

    ' End CAR Insurance/Medical Home Information

    ' Begin CAR Issuance Schedule/Follow-Up Information
    Private mIssuanceFrequencyCode As String
    Private mFollowupFrequencyCode As String
    Private mFollowupMethodCode As String
    ''' <summary>
    ''' Unlike the other follow-up codes this one is an integer, so the Nothing assigned in
    ''' InitObject leaves it at 0.
    ''' </summary>
    Private mFollowupTopicCode As Integer
    Private mFollowupTypeCode As String
    Private mIsHighRisk As Boolean
    Private mIsTerminated As Boolean
	Private mTerminatedDate As Date
    ''' <summary>
    ''' Single-character category code; Verify, IsValidWicStatus and the gender check compare it
    ''' with the Enums.WicStatusCode values, and Insert sends it as Char(1).
    ''' </summary>
    Private mWicStatusCode As String
    ' End CAR Issuance Schedule/Follow-Up Information

    Private mOnMedicaid As Boolean

    ' Begin CAR Employment, Income, and Other Information
    Private mSocialSecurityNumber As String

    ' End CAR Employment, Income, and Other Information
    Private mCategoricalIneligibilityDate As DateTime
    Private mOnPremisesDate As DateTime

    Private mWaitListBeginDate As DateTime
    Private mWaitListEndDate As DateTime
    Private mWaitListNoticeIsQueued As Boolean

    Private mReinstateNoticeQueued As Boolean

    Private mTransferIsPending As Boolean

    ' Begin CAR Health and Education
    Private mEducationLevelCode As String
    Private mMaritalStatusCode As String
    ' End CAR Health and Education

    ' Begin CAR Medical Authorized Representative Information
    Private mAuthRepLastName As String
    Private mAuthRepFirstName As String
    Private mAuthRepMiddleInitial As String
    ' End CAR Medical Authorized Representative Information

    '  Begin Alternate Authorized Representative information
    Private mAltAuthRepLastName As String
    Private mAltAuthRepFirstName As String
    Private mAltAuthRepMiddleInitial As String
    '  End Alternate Authorized Representative information

    ' Begin CAR Proxy Information
    Private mProxyLastName As String
    Private mProxyFirstName As String
    Private mProxyMiddleInitial As String
    ' End CAR Proxy Information

    Private mHasVocDocument As Boolean

    Private mHasValidCertification As Boolean
    Private mCertStartDate As DateTime
    Private mCertDueDate As DateTime
    Private mNonParticipationNoticePrinted As Boolean

    ' Begin CAR State Farmer's Market Information
    Private mIsStateFmEligible As Boolean
    Private mIneligibilityNoticeQueuedDate As DateTime
    ' End CAR State Farmer's Market Information

#Region "Audit Columns"
    ''' <summary>
    ''' Among the audit fields only CreateUserId is sent by Insert; the others keep their InitObject
    ''' defaults unless a caller sets them.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mUpdateRecordCode As String
#End Region
    Private mLastDateToUseOnFmChecks As DateTime
    Private mLastDateToUseOnWicChecks As DateTime

    Private mIneligibilityNoticeIsQueued As Boolean
    Private mPrintedVoterForm As Boolean

    ''' <summary>
    ''' All three ids start at 0 in InitObject.
    ''' </summary>
    Private mCertificationId As Int32
    Private mPendingCertificationId As Int32
    Private mFixedLocationId As Int32

    Private mTribeCode As String

	Private mUserProfileId As String

    Private mRegisterToVote As String

    Private mPreScreeningComments As String
    ''' <summary>
    ''' Set to True in InitObject; Verify tests it before doing any work at all.
    ''' </summary>
    Private mVerifyEnabled As Boolean

    Private mInvokedByCGS As Boolean

    ''' <summary>
    ''' The only field with an initializer at its declaration; InitObject does not touch it, and
    ''' every assignment to InvokedByCGS overwrites it.
    ''' </summary>
    Private mCGSIsOpened As Boolean = False

    Private mExternalID As String

    Private mFoodPackage3VerifiedDate As Date
    Private mResidencyVerifiedDate As Date
    Private mResidencyProofIsSelected As Boolean
    Private mOtherMemberResidencyProofCode As String
    Private mOtherMemberResidencyVerifiedDate As Date
    Private mMedicaidID As String
    ''' <summary>
    ''' When True, Verify skips the age-versus-category and SSN-length rules but still runs the
    ''' required-field and gender checks.
    ''' </summary>
    Private mDeletingIncompleteCert As Boolean

    Private mMedicalClinicID As Integer
    Private mMedicalProviderID As Integer

    Private mPendingProofBenefitIssued As Boolean
    Private mHasFosterParents As Boolean
    Private mIsBatchIssuance As Boolean

#End Region

#Region "Public Properties"
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    '------------------------------------------------

#Region "Key Columns"
    Public Property MedicalHomeId() As Integer
        Get
            Return mMedicalHomeId
        End Get
        Set(ByVal value As Integer)
            mMedicalHomeId = value
        End Set
    End Property
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property
    Public Property ApplicationDate() As DateTime
        Get
            Return mApplicationDate
        End Get
        Set(ByVal value As DateTime)
            mApplicationDate = value
        End Set
    End Property
#End Region

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal value As String)
            mLastName = value
        End Set
    End Property
    ' Begin CAR Personal Identification Information
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal value As String)
            mFirstName = value
        End Set
    End Property
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal value As String)
            mMiddleInitial = value
        End Set
    End Property
    Public Property DateOfBirth() As DateTime
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal value As DateTime)
            mDateOfBirth = value
        End Set
    End Property

    Public Property GenderCode() As String
        Get
            Return mGenderCode
        End Get
        Set(ByVal value As String)
            mGenderCode = value
        End Set
    End Property
    Public Property RaceEthnicityCode() As String
        Get
            Return mRaceEthnicityCode
        End Get
        Set(ByVal value As String)
            mRaceEthnicityCode = value
        End Set
    End Property

    ' End CAR Personal Identification Information
    ' Begin CAR Mother Information
    Public Property MotherFirstName() As String
        Get
            Return mMotherFirstName
        End Get
        Set(ByVal value As String)
            mMotherFirstName = value
        End Set
    End Property
    Public Property MotherMiddleInitial() As String
        Get
            Return mMotherMiddleInitial
        End Get
        Set(ByVal value As String)
            mMotherMiddleInitial = value
        End Set
    End Property
    Public Property MotherLastName() As String
        Get
            Return mMotherLastName
        End Get
        Set(ByVal value As String)
            mMotherLastName = value
        End Set
    End Property


    Public Property ResidencyProofCode() As String
        Get
            Return mResidencyProofCode
        End Get
        Set(ByVal value As String)
            mResidencyProofCode = value
        End Set
    End Property

    Public Property IdentificationProofCode() As String
        Get
            Return mIdentificationProofCode
        End Get
        Set(ByVal value As String)
            mIdentificationProofCode = value
        End Set
    End Property

    ' End CAR Mother Information
    ' Begin CAR Participants with Special Health Requirements Information
    Public Property DisabilityCode() As String
        Get
            Return mDisabilityCode
        End Get
        Set(ByVal value As String)
            mDisabilityCode = value
        End Set
    End Property
    Public Property Hardship1Code() As String
        Get
            Return mHardship1Code
        End Get
        Set(ByVal value As String)
            mHardship1Code = value
        End Set
    End Property
    Public Property Hardship2Code() As String
        Get
            Return mHardship2Code
        End Get
        Set(ByVal value As String)
            mHardship2Code = value
        End Set
    End Property
    Public Property Hardship3Code() As String
        Get
            Return mHardship3Code
        End Get
        Set(ByVal value As String)
            mHardship3Code = value
        End Set
    End Property
    Public Property Hardship4Code() As String
        Get
            Return mHardship4Code
        End Get
        Set(ByVal value As String)
            mHardship4Code = value
        End Set
    End Property
    Public Property Hardship5Code() As String
        Get
            Return mHardship5Code
        End Get
        Set(ByVal value As String)
            mHardship5Code = value
        End Set
    End Property
    Public Property Hardship6Code() As String
        Get
            Return mHardship6Code
        End Get
        Set(ByVal value As String)
            mHardship6Code = value
        End Set
    End Property
    ' End CAR Participant with Special Health Requirements Information
    ' Begin CAR Insurance/Medical Home Information
    Public Property InsuranceTypeCode() As String
        Get
            Return mInsuranceTypeCode
        End Get
        Set(ByVal value As String)
            mInsuranceTypeCode = value
        End Set
    End Property
    Public Property MedicalHomeTypeCode() As String
        Get
            Return mMedicalHomeTypeCode
        End Get
        Set(ByVal value As String)
            mMedicalHomeTypeCode = value
        End Set
    End Property
    ' End CAR Insurance/Medical Home Information

    ' Begin CAR Issuance Schedule/Follow-Up Information
    Public Property IssuanceFrequencyCode() As String
        Get
            Return mIssuanceFrequencyCode
        End Get
        Set(ByVal value As String)
            mIssuanceFrequencyCode = value
        End Set
    End Property
    Public Property FollowupFrequencyCode() As String
        Get
            Return mFollowupFrequencyCode
        End Get
        Set(ByVal value As String)
            mFollowupFrequencyCode = value
        End Set
    End Property
    Public Property FollowupMethodCode() As String
        Get
            Return mFollowupMethodCode
        End Get
        Set(ByVal value As String)
            mFollowupMethodCode = value
        End Set
    End Property
    Public Property FollowupTopicCode() As Integer
        Get
            Return mFollowupTopicCode
        End Get
        Set(ByVal value As Integer)
            mFollowupTopicCode = value
        End Set
    End Property
    Public Property FollowupTypeCode() As String
        Get
            Return mFollowupTypeCode
        End Get
        Set(ByVal value As String)
            mFollowupTypeCode = value
        End Set
    End Property
    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal value As Boolean)
            mIsHighRisk = value
        End Set
    End Property
    Public Property IsTerminated() As Boolean
        Get
            Return mIsTerminated
        End Get
        Set(ByVal value As Boolean)
            mIsTerminated = value
        End Set
    End Property

	''' <summary>
	''' Declared as DateTime over a Date field; in Visual Basic the two names denote the same type,
	''' so no conversion happens.
	''' </summary>
	Public Property TerminatedDate() As DateTime
		Get
			Return mTerminatedDate
		End Get
		Set(ByVal value As DateTime)
			mTerminatedDate = value
		End Set
	End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal value As String)
            mWicStatusCode = value
        End Set
    End Property
    Public Property OnMedicaid() As Boolean
        Get
            Return mOnMedicaid
        End Get
        Set(ByVal value As Boolean)
            mOnMedicaid = value
        End Set
    End Property


    ' End CAR Issuance SChedule/Follow-Up Information

    ' Begin CAR Employment, Income, and Other Information
    Public Property SocialSecurityNumber() As String
        Get
            Return mSocialSecurityNumber
        End Get
        Set(ByVal value As String)
            mSocialSecurityNumber = value
        End Set
    End Property

    Public Property CategoricalIneligibilityDate() As DateTime
        Get
            Return mCategoricalIneligibilityDate
        End Get
        Set(ByVal value As DateTime)
            mCategoricalIneligibilityDate = value
        End Set
    End Property
    Public Property OnPremisesDate() As DateTime
        Get
            Return mOnPremisesDate
        End Get
        Set(ByVal value As DateTime)
            mOnPremisesDate = value
        End Set
    End Property

    ' End CAR Employment, Income, and Other Information
    Public Property WaitListBeginDate() As DateTime
        Get
            Return mWaitListBeginDate
        End Get
        Set(ByVal value As DateTime)
            mWaitListBeginDate = value
        End Set
    End Property
    Public Property WaitListEndDate() As DateTime
        Get
            Return mWaitListEndDate
        End Get
        Set(ByVal value As DateTime)
            mWaitListEndDate = value
        End Set
    End Property

    Public Property WaitListNoticeIsQueued() As Boolean
        Get
            Return mWaitListNoticeIsQueued
        End Get
        Set(ByVal value As Boolean)
            mWaitListNoticeIsQueued = value
        End Set
    End Property
    Public Property ReinstateNoticeQueued() As Boolean
        Get
            Return mReinstateNoticeQueued
        End Get
        Set(ByVal value As Boolean)
            mReinstateNoticeQueued = value
        End Set
    End Property
    Public Property TransferIsPending() As Boolean
        Get
            Return mTransferIsPending
        End Get
        Set(ByVal value As Boolean)
            mTransferIsPending = value
        End Set
    End Property

    Public Property HasVocDocument() As Boolean
        Get
            Return mHasVocDocument
        End Get
        Set(ByVal value As Boolean)
            mHasVocDocument = value
        End Set
    End Property

    '3/28/2008 UC-05-001 v1.05
    Public Property HasValidCertification() As Boolean
        Get
            Return mHasValidCertification
        End Get
        Set(ByVal value As Boolean)
            mHasValidCertification = value
        End Set
    End Property
    Public Property CertStartDate() As DateTime
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As DateTime)
            mCertStartDate = value
        End Set
    End Property
    Public Property CertDueDate() As DateTime
        Get
            Return mCertDueDate
        End Get
        Set(ByVal value As DateTime)
            mCertDueDate = value
        End Set
    End Property

    Public Property NonParticipationNoticePrinted() As Boolean
        Get
            Return mNonParticipationNoticePrinted
        End Get
        Set(ByVal value As Boolean)
            mNonParticipationNoticePrinted = value
        End Set
    End Property
    '-------------------------------------
    ' Begin CAR User Specified Data
    Public Property IsStateFmEligible() As Boolean
        Get
            Return mIsStateFmEligible
        End Get
        Set(ByVal value As Boolean)
            mIsStateFmEligible = value
        End Set
    End Property
    Public Property IneligibilityNoticeQueuedDate() As DateTime
        Get
            Return mIneligibilityNoticeQueuedDate
        End Get
        Set(ByVal value As DateTime)
            mIneligibilityNoticeQueuedDate = value
        End Set
    End Property
    ' end CAR User Specified Data

#Region "Audit Columns"
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal value As String)
            mUpdateRecordCode = value
        End Set
    End Property
#End Region

    Public Property LastDateToUseOnFmChecks() As DateTime
        Get
            Return mLastDateToUseOnFmChecks
        End Get
        Set(ByVal value As DateTime)
            mLastDateToUseOnFmChecks = value
        End Set
    End Property
    Public Property LastDateToUseOnWicChecks() As DateTime
        Get
            Return mLastDateToUseOnWicChecks
        End Get
        Set(ByVal value As DateTime)
            mLastDateToUseOnWicChecks = value
        End Set
    End Property
    Public Property IneligibilityNoticeIsQueued() As Boolean
        Get
            Return mIneligibilityNoticeIsQueued
        End Get
        Set(ByVal value As Boolean)
            mIneligibilityNoticeIsQueued = value
        End Set
    End Property
    Public Property PrintedVoterForm() As Boolean
        Get
            Return mPrintedVoterForm
        End Get
        Set(ByVal value As Boolean)
            mPrintedVoterForm = value
        End Set
    End Property
    Public Property CertificationId() As Int32
        Get
            Return Me.mCertificationId
        End Get
        Set(ByVal value As Int32)
            mCertificationId = value
        End Set
    End Property
    Public Property PendingCertificationId() As Int32
        Get
            Return Me.mPendingCertificationId
        End Get
        Set(ByVal value As Int32)
            mPendingCertificationId = value
        End Set
    End Property
    Public Property FixedLocationId() As Int32
        Get
            Return mFixedLocationId
        End Get
        Set(ByVal value As Int32)
            mFixedLocationId = value
        End Set
    End Property
    ' Begin CAR Medical Authorized Representative Information
    'CR-BO-11351
    Public Property TribeCode() As String
        Get
            Return Me.mTribeCode
        End Get
        Set(ByVal value As String)
            mTribeCode = value
        End Set
    End Property
    'End CR-BO-11351
    ' End CAR Medical Authorized Representative Information
    '9/7/2007
    Public Property UserProfileId() As String
        Get
            Return Me.mUserProfileId
        End Get
        Set(ByVal value As String)
            mUserProfileId = value
        End Set
    End Property

    Public Property PreScreeningComments() As String
        Get
            Return mPreScreeningComments
        End Get
        Set(ByVal value As String)
            mPreScreeningComments = value
        End Set
    End Property

    Public Property VerifyEnabled() As Boolean
        Get
            Return mVerifyEnabled
        End Get
        Set(ByVal value As Boolean)
            mVerifyEnabled = value
        End Set
    End Property


    '6/24/2008
    Public Property InvokedByCGS() As Boolean
        Get
            Return mInvokedByCGS
        End Get
        Set(ByVal value As Boolean)
            mInvokedByCGS = value
            ' Copies the new value into CGSIsOpened, so each assignment to InvokedByCGS resets the
            ' open flag to match; CGSIsOpened can still be set on its own afterwards.
            If mInvokedByCGS = True Then
                CGSIsOpened = True
            Else
                CGSIsOpened = False
            End If
        End Set
    End Property

    Public Property CGSIsOpened() As Boolean
        Get
            Return mCGSIsOpened
        End Get
        Set(ByVal value As Boolean)
            mCGSIsOpened = value
        End Set
    End Property

    Public Property ExternalID() As String
        Get
            Return Me.mExternalID
        End Get
        Set(ByVal value As String)
            mExternalID = value
        End Set
    End Property

    '5/21/2008
    Public Property FoodPackage3VerifiedDate() As Date
        Get
            Return mFoodPackage3VerifiedDate
        End Get
        Set(ByVal value As Date)
            mFoodPackage3VerifiedDate = value
        End Set
    End Property

    '5/21/2008
    Public Property ResidencyVerifiedDate() As Date
        Get
            Return mResidencyVerifiedDate
        End Get
        Set(ByVal value As Date)
            mResidencyVerifiedDate = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by mResidencyProofIsSelected, a field whose name lacks the OtherMember prefix used by
    ''' the property.
    ''' </summary>
    Public Property OtherMemberResidencyProofIsSelected() As Boolean
        Get
            Return mResidencyProofIsSelected
        End Get
        Set(ByVal value As Boolean)
            mResidencyProofIsSelected = value
        End Set
    End Property

    '5/21/2008
    Public Property OtherMemberResidencyProofCode() As String
        Get
            Return mOtherMemberResidencyProofCode
        End Get
        Set(ByVal value As String)
            mOtherMemberResidencyProofCode = value
        End Set
    End Property

    '5/21/2008
    Public Property OtherMemberResidencyVerifiedDate() As Date
        Get
            Return mOtherMemberResidencyVerifiedDate
        End Get
        Set(ByVal value As Date)
            mOtherMemberResidencyVerifiedDate = value
        End Set
    End Property

    '5/25/2008: Medicaid ID is stored in DEMOGRAPHIC_FULL table in the database.
    'In the Winline/WAVE system instead of the Oracle database, there is the APPLICANT_STATE_DATA.STATE_CLIENT_REF_ID column in a participant's demographic table.
    Public Property MedicaidID() As String
        Get
            Return Me.mMedicaidID
        End Get
        Set(ByVal value As String)
            mMedicaidID = value
        End Set
    End Property

    Public Property MedicalClinicID() As Integer
        Get
            Return Me.mMedicalClinicID
        End Get
        Set(ByVal value As Integer)
            mMedicalClinicID = value
        End Set
    End Property

    Public Property MedicalProviderID() As Integer
        Get
            Return Me.mMedicalProviderID
        End Get
        Set(ByVal value As Integer)
            mMedicalProviderID = value
        End Set
    End Property

	Public ReadOnly Property FirstName_MiddleInit_LastName() As String
		Get
			' Joins the three parts with single spaces and no trimming; with MiddleInitial empty,
			' "First" and "Last" give "First  Last" with two spaces, and a part that is Nothing is
			' treated as an empty string by the & operator.
			Return mFirstName & " " & mMiddleInitial & " " & mLastName
		End Get

	End Property


	' UC037,  support participant delete when it is a incomplete certification, no need to apply validation rule.
	Public Property DeletingIncompleteCert() As Boolean
		Get
			Return mDeletingIncompleteCert
		End Get
		Set(ByVal value As Boolean)
			mDeletingIncompleteCert = value
		End Set
	End Property


    '4/14/2009
    Public Property PendingProofBenefitIssued() As Boolean
        Get
            Return mPendingProofBenefitIssued
        End Get
        Set(ByVal value As Boolean)
            mPendingProofBenefitIssued = value
        End Set
    End Property

    Public Property HasFosterParents() As Boolean
        Get
            Return mHasFosterParents
        End Get
        Set(ByVal value As Boolean)
            mHasFosterParents = value
        End Set
    End Property

    Public Property IsBatchIssuance() As Boolean
        Get
            Return mIsBatchIssuance
        End Get
        Set(ByVal value As Boolean)
            mIsBatchIssuance = value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Does no work itself; the field defaults are set in the InitObject override.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Sets default values for each data member
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()

        ' initialize these members to enable them to be written for an insert
        ' when their property AllowNulls = False
        Me.FieldMappings = Mapping.MemberMapping.GetMappings
        ' FieldMappings must be assigned before this call, because Load reads the mappings passed
        ' to it.
        Me.FieldValues.Load(Me.FieldMappings)

        ' Strings start as empty strings so the Trim calls in Verify do not meet Nothing; if a
        ' caller later sets a required name to Nothing, Trim throws and the inner Catch in Verify
        ' turns that into a broken rule holding the exception message.
        mStateWicId = ""

        mMedicalHomeId = 0
        mHouseholdId = ""
        mAgencyId = ""
        mClinicId = ""
        ' Assigning Nothing to a DateTime stores DateTime.MinValue, the value that Verify and the
        ' age code treat as no date.
        mApplicationDate = Nothing

        mLastName = ""
        mFirstName = ""
        mMiddleInitial = ""
        mDateOfBirth = Nothing

        mGenderCode = ""
        mRaceEthnicityCode = ""
        mMotherFirstName = ""
        mMotherMiddleInitial = ""
        mMotherLastName = ""
        mResidencyProofCode = ""
        mIdentificationProofCode = ""
        mDisabilityCode = ""
        mHardship1Code = ""
        mHardship2Code = ""
        mHardship3Code = ""
        mHardship4Code = ""
        mHardship5Code = ""
        mHardship6Code = ""

        mInsuranceTypeCode = ""
        mMedicalHomeTypeCode = ""
        mIssuanceFrequencyCode = ""
        mFollowupFrequencyCode = ""
        mFollowupMethodCode = ""
        mFollowupTopicCode = Nothing
        mFollowupTypeCode = ""
        ' Nothing assigned to a Boolean is False, so each of these flags starts cleared.
        mIsHighRisk = Nothing
        mIsTerminated = Nothing
		mTerminatedDate = Nothing
        mWicStatusCode = ""
        mOnMedicaid = Nothing

        mSocialSecurityNumber = ""

        mCategoricalIneligibilityDate = Nothing
        mOnPremisesDate = Nothing
        mWaitListBeginDate = Nothing
        mWaitListEndDate = Nothing
        mWaitListNoticeIsQueued = Nothing
        mReinstateNoticeQueued = Nothing
        mTransferIsPending = Nothing

        'UC-05-003 v0.34
        '4/1/2008 a new dialog modified to satisfy CR-05-022
        mEducationLevelCode = ""
        mMaritalStatusCode = ""

        mAuthRepLastName = ""
        mAuthRepFirstName = ""
        mAuthRepMiddleInitial = ""

        mAltAuthRepLastName = ""
        mAltAuthRepFirstName = ""
        mAltAuthRepMiddleInitial = ""


        mProxyLastName = ""
        mProxyFirstName = ""
        mProxyMiddleInitial = ""
        mHasVocDocument = Nothing
        mHasValidCertification = Nothing
        mCertStartDate = Nothing
        mCertDueDate = Nothing
        '3/28/2008 UC-05-001 v1.05
        '-------------------------------------
        mNonParticipationNoticePrinted = Nothing
        mIsStateFmEligible = Nothing
        mIneligibilityNoticeQueuedDate = Nothing

        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mUpdateRecordCode = ""

        mLastDateToUseOnFmChecks = Nothing
        mLastDateToUseOnWicChecks = Nothing
        mIneligibilityNoticeIsQueued = Nothing
        mPrintedVoterForm = Nothing
        mCertificationId = 0
        mPendingCertificationId = 0
        mFixedLocationId = 0

        mTribeCode = ""

        mUserProfileId = ""
        mRegisterToVote = ""
        mPreScreeningComments = ""
        ' Starting True means Verify runs its rules unless a caller turns them off.
        mVerifyEnabled = True
        mExternalID = ""

        mFoodPackage3VerifiedDate = Nothing
        mResidencyVerifiedDate = Nothing

        mMedicaidID = String.Empty
        mMedicalClinicID = 0
        mMedicalProviderID = 0
        mPendingProofBenefitIssued = Nothing
        mHasFosterParents = Nothing

    End Sub
    ''' <summary>
    ''' When enabled, clears BrokenRules and adds one Exception-level rule per failed check, each
    ''' with a message from ResourceManager whose placeholder is replaced by a label. Checks do not
    ''' stop at the first failure, so several rules can be added in one call. An exception inside
    ''' the rules ends the remaining checks, and its message becomes the last rule instead of
    ''' reaching the caller.
    ''' </summary>
    Public Overloads Overrides Sub Verify()
	  ' When this is False nothing runs, not even the Clear below, so BrokenRules keeps whatever
	  ' an earlier call left in it.
	  If mVerifyEnabled Then  'This condition added to ease testing
        ' Clearing first means a run that passes every check leaves an empty list rather than
        ' rules left from a previous call.
        Me.BrokenRules.Clear()

        ' Supplies every message text by number; it is created before the Try and released in the
        ' Finally.
        Dim objResourceManager As New ResourceManager

        Try

#Region "Rules"

            ' Any exception in this block, such as Trim on a Nothing string or a failure in the
            ' reference-data lookup, skips the checks after it and is caught below.
            Try
                ' -----------------------------------------------------------------------------------
                '  LastName
                ' -----------------------------------------------------------------------------------

                If Me.LastName.Trim = "" Then
                    ' The message text has its {Control Label} placeholder replaced with the field
                    ' label; the last argument is the key the rule is filed under, here the
                    ' property name.
                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10032).Replace("{Control Label}", "Last Name"), "", "LastName")
                End If

                ' -----------------------------------------------------------------------------------
                '  FirstName
                ' -----------------------------------------------------------------------------------
                If Me.FirstName.Trim = "" Then
                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10032).Replace("{Control Label}", "First Name"), "", "FirstName")
                End If

                ' -----------------------------------------------------------------------------------
                '  DateOfBirth
                ' -----------------------------------------------------------------------------------
                If Me.DateOfBirth = Nothing Then
                    ' Comparing with Nothing compares with DateTime.MinValue, so a birth date that
                    ' was never set fails this rule.
                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10032).Replace("{Control Label}", "Birth Date"), "", "DateOfBirth")
                End If

                ' -----------------------------------------------------------------------------------
                '  GenderCode
                ' -----------------------------------------------------------------------------------
                If Me.GenderCode.Trim = "" Then
                    ' This rule and the two after it use message 10041 and file their rules under
                    ' labels such as Gender, Clinic and Staff Member rather than under property
                    ' names.
                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10041).Replace("{Control Label}", "Gender"), "", "Gender")
                    ' 10041 Required control or field must be clicked on.
                End If

                ' -----------------------------------------------------------------------------------
                '  ClinicId
                ' -----------------------------------------------------------------------------------
                If Me.ClinicId.Trim = "" Then
                    ' ClinicId is the only key column Verify requires; HouseholdId and AgencyId
                    ' are not checked here even though Insert sends them.
                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10041).Replace("{Control Label}", "Clinic Assigned"), "", "Clinic")
                    ' 10041 Required control or field must be clicked on.

                End If

                '9/7/2007
                ' -----------------------------------------------------------------------------------
                '  User Profile Id
                ' -----------------------------------------------------------------------------------
                If Me.UserProfileId.Trim = "" Then
                    ' UserProfileId starts as an empty string in InitObject, so a new object fails
                    ' this rule until a staff member id is set.
                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10041).Replace("{Control Label}", "Staff Member"), "", "Staff Member")
                    ' 10041 Required control or field must be clicked on.
                End If

                ' Verify Gender and WICStatus are compatible
                If (Me.WicStatusCode = Enums.WicStatusCode.Pregnant _
                    Or Me.WicStatusCode = Enums.WicStatusCode.BreastFeeding _
                    Or Me.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding) And Me.GenderCode = "M" Then

                    ' Reached only for gender "M" combined with one of the three pregnancy-related
                    ' categories; the category row is looked up only so that its Description can
                    ' go into the message.
                    Dim objWicStatuses As New WicStatuses
                    Dim objLocalData As New LocalReferenceData

                    Dim objFilters As New Filters
                    ' The filter limits the locally cached WicStatuses table to the current
                    ' category code.
                    objFilters.Add(New Filter("WICSTATUS", OperatorType.Equal, Me.WicStatusCode), ComparerType.And)
                    objLocalData.GetData(LocalReferenceData.TableEnum.WicStatuses, Common.Mapping.WicStatusMapping.GetMappings, objWicStatuses, objFilters, False)

                    ' With no matching row in the cached table, no rule is added, so an unknown
                    ' code combined with gender "M" passes this check; otherwise message 10691
                    ' gets the Description in place of {WIC Category} and the rule is filed under
                    ' Gender.
                    If objWicStatuses.Count > 0 Then
                        Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10691).Replace("{WIC Category}", objWicStatuses(0).Description), "", "Gender")
                    End If

                End If

                'UC-011/016 CR-16200
                If Me.DateOfBirth <> Nothing Then
                    ' The age-versus-category check runs only when a birth date is present and the
                    ' object is not being deleted as an incomplete certification.
                    If mDeletingIncompleteCert = False Then  'CR UC037
                        ' IsValidWicStatus decides the outcome; the lookup below only supplies the
                        ' category description, and as in the gender check no rule is added when
                        ' the code has no row in the cached table.
                        If Not IsValidWicStatus() Then
                            Dim objWicStatuses As New WicStatuses
                            Dim objLocalData As New LocalReferenceData

                            Dim objFilters As New Filters
                            objFilters.Add(New Filter("WICSTATUS", OperatorType.Equal, Me.WicStatusCode), ComparerType.And)
                            objLocalData.GetData(LocalReferenceData.TableEnum.WicStatuses, Common.Mapping.WicStatusMapping.GetMappings, objWicStatuses, objFilters, False)
                            If objWicStatuses.Count > 0 Then
                                ' Infants get message 10576 and every other category gets 10044,
                                ' both filed under DateOfBirth.
                                If Me.WicStatusCode = Enums.WicStatusCode.Infant Then
                                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10576).Replace("{WIC Category}", objWicStatuses(0).Description), "", "DateOfBirth")
                                    ' 10576 Validate that Age, Date of Birth, and WIC Category are consistent.
                                Else
                                    Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10044).Replace("{WIC Category}", objWicStatuses(0).Description), "", "DateOfBirth")
                                    ' 10044 <text control label or field> must have a value that is consistent with the <text WIC Category>.
                                End If
                            End If
                        End If

                    End If
                End If

                'UC-011/016 CR15885
                If Me.SocialSecurityNumber.ToString <> "" Then
                    ' A blank SSN is never checked, so leaving it empty passes; ToString on a
                    ' Nothing value would throw and end in the Catch below.
                    If Not mDeletingIncompleteCert Then 'UC037 
                        If Not IsValidSSN() Then
                            Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, objResourceManager.GetString(10081).Replace("{Control Label}", "SSN"), "", "SSN")
                            ' 10081 Required text or value must have a valid {Value} .
                        End If
                    End If
                End If

            Catch ex As Exception
                ' This rule has no resource text and empty field keys; it carries only the raw
                ' exception message.
                Me.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, ex.Message, "", "")
            End Try
#End Region

        Finally
            ' Releases the reference on every path out of the rules, including when an exception
            ' leaves the outer Try.
            objResourceManager = Nothing
        End Try
      End If
    End Sub


    '-----------------------------------
    ' Return False if the SSN of the member is not 9 characters long,
    ' otherwise return True.
    '------------------------------------
    Private Function IsValidSSN() As Boolean
        Try
            ' Length on a Nothing value throws; the Catch passes the exception on, and when called
            ' from Verify it is recorded by the inner Catch there.
            If Me.SocialSecurityNumber.Length <> 9 Then Return False

            Return True

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True when WicStatusCode fits the age, in years and days, from DateOfBirth to today:
    ''' Infant in year zero under the day limit, Child from age 1 up to the cached maximum child
    ''' age, or Pregnant, BreastFeeding or NonBreastFeeding between the cached minimum and maximum
    ''' woman ages, with those bounds inclusive. Any other code returns False. Gender is not
    ''' considered here; Verify checks it separately.
    ''' </summary>
    Public Function IsValidWicStatus() As Boolean
        Dim age As Common.Utilities.Age
        Dim result As Boolean

        ' Upper bound on days for an infant: 364, raised to 365 when the current calendar year is
        ' a leap year; the year tested is today's year, not the birth year.
        Dim DateLimit As Integer = 364

        ' GetAge receives the birth date and today and leaves the years and days in age for the
        ' checks below; it is called before the Try, so its exceptions reach the caller directly.
        Call Common.Utilities.GetAge(Me.DateOfBirth, Today(), age)
        '6/2/2009 WinAVE CR 17225
        If Date.IsLeapYear(DateAndTime.Year(Date.Now)) Then DateLimit += 1

        Try

            ' With an age of 0 years and 364 days, a leap current year gives 364 < 365 and passes,
            ' while a non-leap year gives 364 < 364 and fails; the Days >= 0 test rejects a
            ' negative day count.
            If Me.WicStatusCode = Enums.WicStatusCode.Infant _
                    AndAlso age.Years = 0 _
                    AndAlso age.Days >= 0 _
                    AndAlso age.Days < DateLimit Then  'UC-011/016 CR-16200
                result = True
            Else
                result = False
            End If

            ' The later checks can only set result to True, never back to False; a single code
            ' matches at most one branch, so the outcome is decided by the branch for that code.
            If Me.WicStatusCode = Enums.WicStatusCode.Child _
                AndAlso age.Years >= 1 _
                AndAlso age.Years <= LocalCache.BusinessRules.GetMaximumChildAge Then
                result = True
            End If

            If Me.WicStatusCode = Enums.WicStatusCode.Pregnant _
                OrElse Me.WicStatusCode = Enums.WicStatusCode.BreastFeeding _
                OrElse Me.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding Then

                ' The woman age bounds come from LocalCache.BusinessRules and are read again on
                ' each call.
                If age.Years >= LocalCache.BusinessRules.GetMinimumWomanAge _
                    AndAlso age.Years <= LocalCache.BusinessRules.GetMaximumWomanAge Then
                    result = True
                End If
            End If

        Catch ex As Exception
            Throw ex

        End Try

        Return result
    End Function

    '  Years    Days
    '   0      0-363     <U>  Infant
    '   1      > 1       <C>  Child
    '  16      > 15      <W>  Adult women
    '---------------------------------------
    ' This function determines the age of a person and returns the Wic Status (U, I, C, W)
    ' Purposw: For a participant, check his/her age to see if it matches his/her current
    '          Wic Status.  This is to get past the bug in Wictogs 107 system when 
    '          applying new crop data, when Wistat came back as "W" and the Person's
    '          birth dates comes back as "I  Infant".  For all the other systems (PACTS,
    '          Winpac and Winave, the Wistat came back as "C" and Birth date comes back as
    '          "I  Infant".

    Public Function DetermineWicStatus() As Char
        ' Decides on age alone for "I" and "C" and also uses gender for "W". The checks run in the
        ' order infant, child, woman, and the first match leaves through Exit Function, so a
        ' one-year-old with gender "F" gets "C", not "W". When nothing matches, the preset "U" is
        ' returned: for example gender "M" past the maximum child age, or an age of 0 years and
        ' 364 days in a non-leap year, which fails both the infant day bound and the Years >= 1
        ' child bound.
        Dim age As Common.Utilities.Age

        ' in 2000 the days would be 365, in 2004 the days would be 366
        Dim DateLimit As Integer = 364

        Common.Utilities.GetAge(Me.DateOfBirth, Today(), age)
        '6/2/2009 WinAVE CR 17225
        If Date.IsLeapYear(DateAndTime.Year(Date.Now)) Then DateLimit += 1

        Try

            ' The function name serves as the return variable, so this value is returned by Exit
            ' Function or by the normal end of the function unless a later branch assigns another
            ' letter.
            DetermineWicStatus = "U"  'set default value in case it is not validated.

            If age.Years = 0 _
            AndAlso age.Days >= 0 _
            AndAlso age.Days < DateLimit Then  'UC-011/016 CR-16200
                DetermineWicStatus = "I"
                Exit Function
            End If

            'UC-011/016 CR-16200
            If age.Years >= 1 And age.Years <= LocalCache.BusinessRules.GetMaximumChildAge Then
                DetermineWicStatus = "C"
                Exit Function
            End If

            ' The And inside the parentheses does not short-circuit, so both age bounds are read
            ' from the cache whenever the gender is "F".
            If Me.GenderCode = "F" _
            AndAlso (age.Years >= LocalCache.BusinessRules.GetMinimumWomanAge _
            And age.Years <= LocalCache.BusinessRules.GetMaximumWomanAge) Then
                DetermineWicStatus = "W"
                Exit Function
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    '5/12/2009 FPK-75
    Public Sub Insert(ByRef DbHelper As DBHelper)

        ' Sends thirteen of the fields to the dbo.uspInsertMember stored procedure and keeps the
        ' returned scalar in mStateWicId; middle initials, proof codes, flags and the other fields
        ' are not written by this call. The command runs on the helper's connection and joins its
        ' transaction when inTransaction is set.
        Try
            Using Cmd As New SqlClient.SqlCommand("dbo.uspInsertMember")
                Cmd.CommandType = CommandType.StoredProcedure

                Cmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar, 8).Value = mHouseholdId
                Cmd.Parameters.Add("@pAgencyId", SqlDbType.VarChar, 3).Value = mAgencyId
                Cmd.Parameters.Add("@pClinicId", SqlDbType.VarChar, 3).Value = mClinicId
                Cmd.Parameters.Add("@pLastName", SqlDbType.VarChar, 25).Value = mLastName
                Cmd.Parameters.Add("@pFirstName", SqlDbType.VarChar, 20).Value = mFirstName
                ' Both dates are passed as short date strings into DateTime parameters, so only
                ' the date part is sent; an unset date sends the short date of DateTime.MinValue.
                Cmd.Parameters.Add("@pDateOfBirth", SqlDbType.DateTime).Value = mDateOfBirth.ToShortDateString
                Cmd.Parameters.Add("@pGenderCode", SqlDbType.Char, 1).Value = mGenderCode
                Cmd.Parameters.Add("@pRaceEthnicityCode", SqlDbType.VarChar, 3).Value = mRaceEthnicityCode
                Cmd.Parameters.Add("@pApplicationDate", SqlDbType.DateTime).Value = mApplicationDate.ToShortDateString
                Cmd.Parameters.Add("@pWicStatusCode", SqlDbType.Char, 1).Value = mWicStatusCode
                Cmd.Parameters.Add("@pCreateUserId", SqlDbType.VarChar, 20).Value = mCreateUserId
                Cmd.Parameters.Add("@pExternalID", SqlDbType.VarChar, 30).Value = mExternalID
                Cmd.Parameters.Add("@pUserProfileId", SqlDbType.VarChar, 10).Value = mUserProfileId

                ' SqlClient refuses to run a command on a connection that has a pending local
                ' transaction unless the command's Transaction is set, so this assignment is
                ' required when the caller has begun a transaction.
                If DbHelper.inTransaction Then
                    Cmd.Transaction = CType(DbHelper.Transaction, SqlClient.SqlTransaction)
                End If

                ' The value DBUtil.ExecuteScalar returns for the command on the helper's
                ' connection becomes StateWicId.
                mStateWicId = DBUtil.ExecuteScalar(Cmd, CType(DbHelper.DatabaseConnection, SqlClient.SqlConnection))
            End Using
        Catch ex As Exception
            ' On any failure DBUtil.Rollback is applied to the helper first, and the bare Throw
            ' then rethrows the exception with its original stack trace.
            DBUtil.Rollback(DbHelper)
            Throw
        Finally
            ' DBUtil.Close is called on the helper on every path, after success as well as after
            ' the rollback.
            DBUtil.Close(DbHelper)
        End Try
    End Sub

End Class
