' Holds one participant's data for benefit issuance: identity, WIC status, certification dates,
' breastfeeding and proof flags, and child collections of food prescriptions, education contacts,
' certifications, a benefits issuance set and postpartum infants. The constructor sets a few
' fields and then calls InitObject, which loads the field mappings and resets most other fields to
' empty strings, the default Date, False and new empty collections. LoadFromDataReader then copies
' the scalar columns of one database row into those fields, mapping nulls to the same defaults.
' The remaining functions derive values from that state, such as the earliest effective date of
' the current certification, the previous certification's end date and whether an infant turns
' into a child within an issuance period.
Imports WIC.Common
Imports WIC.Common.Utilities
Imports System.Text
Imports DRALENIA.BPDS

Public Class MemberIssuance
    Inherits BusinessObject

#Region "Private Variables"
    ''' <summary>
    ''' Holds the text of the DELAYEDBLOODWORK column, empty when that column is null; the separate
    ''' mDelayedBloodworkDate field is set by neither InitObject nor LoadFromDataReader.
    ''' </summary>
    Private mDelayedBloodWork As String
    Private mStateWicId As String
    Private mHouseholdId As String
    Private mFirstName As String
    Private mAgencyId As String
    Private mClinicId As String
    Private mIssuanceFrequency As String
    Private mLastName As String
    Private mMIddleInitial As String
    Private mWicStatusCode As String
    ''' <summary>
    ''' Date fields set to Nothing hold Date.MinValue, so the class and its callers detect a missing
    ''' date by comparing with Nothing rather than by a null check.
    ''' </summary>
    Private mCertificationDueDate As Date
    Private mHasValidCertification As Boolean
    Private mIsTerminated As Boolean
    Private mIsHighRisk As Boolean
    Private mWaitListBeginDate As Date
    Private mWaitListEndDate As Date
    Private mLastcheckLDTU As Date
    Private mLastcheckFDTU As Date
    Private mLastSetIssuedDate As Date
    Private mDateOfbirth As Date
    Private mCategoricalineligibilityDate As Date
    Private mCertificationId As Integer
    Private mCertStartDate As Date
    Private mCertEndDate As Date
    Private mCertTermDate As Date
    Private mCertEffectiveDate As Date
    Private mReasonRemovedCode As String
    Private mAmountBreastfeedingCode As String
    Private mAgeInMonths As Integer
    Private mCanAvailBenefits As Boolean
    Private mIsCurrentlyBreastfed As Boolean
    Private mIsExclusivelyBreastfed As Boolean
    ''' <summary>
    ''' InitObject replaces these four collections with new empty instances, so after construction
    ''' they are not Nothing unless a caller assigns Nothing through a setter; LoadFromDataReader
    ''' does not fill them.
    ''' </summary>
    Private mFoodPrescriptions As WIC.FoodInstruments.FoodPrescriptions
    Private mEducationContacts As WIC.FoodInstruments.EducationContacts
    Private mCertifications As WIC.FoodInstruments.Certifications
    Private mBenifitsIssuanceSet As WIC.FoodInstruments.BenefitsIssuanceSet
    Private mBFVerifiedDate As Date
    Private mPregnancyId As Integer
    Private mTermReason As String
    Private mWicStatusDescription As String
    Private mIssuanceFrequencyDescription As String
    Private mSortOrder As Integer
    Private mIdentificationProof As String
    Private mResidencyProof As String
    Private mPendingProof As Boolean
    Private mHomeless As Boolean
    Private mFP3VerifiedDate As Date
    Private mIsMotherOfMultiples As Boolean
    Private mOriginalFDTUChanged As Boolean
    Private mHasVocDocument As Boolean
    Private mActualDeliveryDate As Date
    Private mHomelessVerifiedDate As Date
    Private mFirstSetHadWarning As Boolean
    Private mDisplayAsError As Boolean
    Private mErrorText As String
    Private mPendingProofBenefitIssued As Boolean
    ''' <summary>
    ''' This field and mGreaterThanMaxDOB get the default Date only in the constructor, before
    ''' InitObject runs; neither InitObject nor LoadFromDataReader touches them.
    ''' </summary>
    Private mFirstFdtuForCertification As Date
    Private mGreaterThanMaxDOB As Date
    Private mPregnantBFVerfiedDate As Date
    ''' <summary>
    ''' Created once in the constructor rather than in InitObject, so a later InitObject call keeps
    ''' the same instance and its contents.
    ''' </summary>
    Private mPostPartumInfants As PostPartumInfants
    Private mIsMultiGestationRF335Assigned As Boolean
    Private mBFAmtDuringPreg As String
    Private mIsExpectingMultipleBirths As Boolean
    Private mDelayedBloodworkDate As Date
    ''' <summary>
    ''' Like mPostPartumInfants, created in the constructor only and left alone by InitObject.
    ''' </summary>
    Private mOriginaltempFiSetListItems As FoodInstrumentSetListItems

    ''' <summary>
    ''' Public field with no property wrapper; nothing in this class assigns it, so it stays 0 until
    ''' a caller sets it.
    ''' </summary>
    Public NumberOfPossibleChecks As Integer
    ''' <summary>
    ''' Not reset by InitObject and not read by LoadFromDataReader, so it is False until the
    ''' IsCurrentlyBatch setter changes it.
    ''' </summary>
    Private mIsCurrentlyBatch As Boolean

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Exposes mFirstSetHadWarning under a different name; InitObject resets it to False and the
    ''' loader never sets it.
    ''' </summary>
    Public Property FirstBenefitHadWarning() As Boolean
        Get
            Return mFirstSetHadWarning
        End Get
        Set(value As Boolean)
            mFirstSetHadWarning = value
        End Set
    End Property

    Public Property OriginalFDTUChanged() As Boolean
        Get
            Return mOriginalFDTUChanged
        End Get
        Set(ByVal value As Boolean)
            mOriginalFDTUChanged = value
        End Set
    End Property

    Public Property DelayedBloodWork() As String
        Get
            Return mDelayedBloodWork
        End Get
        Set(ByVal value As String)
            mDelayedBloodWork = value
        End Set
    End Property

    Public Property IssuanceFrequencyDescription() As String
        Get
            Return mIssuanceFrequencyDescription
        End Get
        Set(ByVal value As String)
            mIssuanceFrequencyDescription = value
        End Set
    End Property

    Public Property WicStatusDescription() As String
        Get
            Return mWicStatusDescription
        End Get
        Set(ByVal value As String)
            mWicStatusDescription = value
        End Set
    End Property

    Public Property BFVerifiedDate() As Date
        Get
            Return mBFVerifiedDate
        End Get
        Set(ByVal value As Date)
            mBFVerifiedDate = value
        End Set
    End Property

    Public Property CertTermDate() As Date
        Get
            Return mCertTermDate
        End Get
        Set(ByVal value As Date)
            mCertTermDate = value
        End Set
    End Property

    Public Property EducationContacts() As EducationContacts
        Get
            Return mEducationContacts
        End Get
        Set(ByVal value As EducationContacts)
            mEducationContacts = value
        End Set
    End Property

    Public Property BenefitsIssuanceSet() As BenefitsIssuanceSet
        Get
            Return mBenifitsIssuanceSet
        End Get
        Set(ByVal value As BenefitsIssuanceSet)
            mBenifitsIssuanceSet = value
        End Set
    End Property

    Public Property Certifications() As Certifications
        Get
            Return mCertifications
        End Get
        Set(ByVal value As Certifications)
            mCertifications = value
        End Set
    End Property

    Public Property FoodPrescriptions() As FoodPrescriptions
        Get
            Return mFoodPrescriptions
        End Get
        Set(ByVal value As FoodPrescriptions)
            mFoodPrescriptions = value
        End Set
    End Property

    Public Property IsCurrentlyBreastfed() As Boolean
        Get
            Return mIsCurrentlyBreastfed
        End Get
        Set(ByVal value As Boolean)
            mIsCurrentlyBreastfed = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by mIsExclusivelyBreastfed, which neither InitObject nor LoadFromDataReader assigns,
    ''' so it stays False until set through this property.
    ''' </summary>
    Public Property ExclusivelyBreastfed() As Boolean
        Get
            Return mIsExclusivelyBreastfed
        End Get
        Set(ByVal value As Boolean)
            mIsExclusivelyBreastfed = value
        End Set
    End Property

    ''' <summary>
    ''' Not derived from DateOfbirth anywhere in this class; the value is whatever a caller stores.
    ''' </summary>
    Public Property AgeInMonths() As Integer
        Get
            Return mAgeInMonths
        End Get
        Set(ByVal value As Integer)
            mAgeInMonths = value
        End Set
    End Property

    Public Property CanAvailBenefits() As Boolean
        Get
            Return mCanAvailBenefits
        End Get
        Set(ByVal value As Boolean)
            mCanAvailBenefits = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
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

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal value As String)
            mFirstName = value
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

    Public Property IssuanceFrequency() As String
        Get
            Return mIssuanceFrequency
        End Get
        Set(ByVal value As String)
            mIssuanceFrequency = value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal value As String)
            mLastName = value
        End Set
    End Property

    Public Property MIddleInitial() As String
        Get
            Return mMIddleInitial
        End Get
        Set(ByVal value As String)
            mMIddleInitial = value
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

    Public Property CertificationDueDate() As Date
        Get
            Return mCertificationDueDate
        End Get
        Set(ByVal value As Date)
            mCertificationDueDate = value
        End Set
    End Property

    Public Property HasValidCertification() As Boolean
        Get
            Return mHasValidCertification
        End Get
        Set(ByVal value As Boolean)
            mHasValidCertification = value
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

    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal value As Boolean)
            mIsHighRisk = value
        End Set
    End Property

    Public Property WaitListBeginDate() As Date
        Get
            Return mWaitListBeginDate
        End Get
        Set(ByVal value As Date)
            mWaitListBeginDate = value
        End Set
    End Property

    Public Property WaitListEndDate() As Date
        Get
            Return mWaitListEndDate
        End Get
        Set(ByVal value As Date)
            mWaitListEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Only this setter writes mLastcheckFDTU; LoadFromDataReader fills the LDTU counterpart but
    ''' not this one, and InitObject resets both to the default Date.
    ''' </summary>
    Public Property LastcheckFDTU() As Date
        Get
            Return mLastcheckFDTU
        End Get
        Set(ByVal value As Date)
            mLastcheckFDTU = value
        End Set
    End Property

    Public Property LastcheckLDTU() As Date
        Get
            Return mLastcheckLDTU
        End Get
        Set(ByVal value As Date)
            mLastcheckLDTU = value
        End Set
    End Property

    ''' <summary>
    ''' Neither InitObject nor LoadFromDataReader assigns mLastSetIssuedDate, so it holds
    ''' Date.MinValue until set here.
    ''' </summary>
    Public Property LastSetIssuedDate() As Date
        Get
            Return mLastSetIssuedDate
        End Get
        Set(ByVal value As Date)
            mLastSetIssuedDate = value
        End Set
    End Property

    Public Property DateOfbirth() As Date
        Get
            Return mDateOfbirth
        End Get
        Set(ByVal value As Date)
            mDateOfbirth = value
        End Set
    End Property

    Public Property CategoricalineligibilityDate() As Date
        Get
            Return mCategoricalineligibilityDate
        End Get
        Set(ByVal value As Date)
            mCategoricalineligibilityDate = value
        End Set
    End Property

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal value As Integer)
            mCertificationId = value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As Date)
            mCertStartDate = value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal value As Date)
            mCertEndDate = value
        End Set
    End Property

    Public Property CertEffectiveDate() As Date
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal value As Date)
            mCertEffectiveDate = value
        End Set
    End Property

    Public Property ReasonRemovedCode() As String
        Get
            Return mReasonRemovedCode
        End Get
        Set(ByVal value As String)
            mReasonRemovedCode = value
        End Set
    End Property

    Public Property AmountBreastfeedingCode() As String
        Get
            Return mAmountBreastfeedingCode
        End Get
        Set(ByVal value As String)
            mAmountBreastfeedingCode = value
        End Set
    End Property

    ''' <summary>
    ''' InitObject does not reset PregnancyId or TermReason, so their values survive
    ''' re-initialization; the loader maps a null to 0 and to an empty string respectively.
    ''' </summary>
    Public Property PregnancyId() As Integer
        Get
            Return mPregnancyId
        End Get
        Set(ByVal value As Integer)
            mPregnancyId = value
        End Set
    End Property

    Public Property TermReason() As String
        Get
            Return mTermReason
        End Get
        Set(ByVal value As String)
            mTermReason = value
        End Set
    End Property

    ''' <summary>
    ''' Formatting is delegated to Utilities.BuildParticipantName, unlike ParticipantDisplay and
    ''' GetFullName, which build their own text.
    ''' </summary>
    Public ReadOnly Property ParticipantName() As String
        Get
            Return WIC.Common.Utilities.BuildParticipantName(mFirstName, mMIddleInitial, mLastName)
        End Get
    End Property

    Public Property SortOrder() As Integer
        Get
            Return mSortOrder
        End Get
        Set(ByVal value As Integer)
            mSortOrder = value
        End Set
    End Property

    Public Property ResidencyProof() As String
        Get
            Return mResidencyProof
        End Get
        Set(ByVal value As String)
            mResidencyProof = value
        End Set
    End Property

    Public Property IdentificationProof() As String
        Get
            Return mIdentificationProof
        End Get
        Set(ByVal value As String)
            mIdentificationProof = value
        End Set
    End Property

    Public Property Homeless() As Boolean
        Get
            Return mHomeless
        End Get
        Set(ByVal value As Boolean)
            mHomeless = value
        End Set
    End Property

    Public Property PendingProof() As Boolean
        Get
            Return mPendingProof
        End Get
        Set(ByVal value As Boolean)
            mPendingProof = value
        End Set
    End Property

    Public Property FoodPackage3VerifiedDate() As Date
        Get
            Return mFP3VerifiedDate
        End Get
        Set(ByVal value As Date)
            mFP3VerifiedDate = value
        End Set
    End Property

    Public Property IsMotherOfMultiples() As Boolean
        Get
            Return mIsMotherOfMultiples
        End Get
        Set(ByVal value As Boolean)
            mIsMotherOfMultiples = value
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

    Public Property ActualDeliveryDate() As Date
        Get
            Return mActualDeliveryDate
        End Get
        Set(ByVal value As Date)
            mActualDeliveryDate = value
        End Set
    End Property

    Public Property HomelessVerifiedDate() As Date
        Get
            Return mHomelessVerifiedDate
        End Get
        Set(ByVal value As Date)
            mHomelessVerifiedDate = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a list label: the state WIC id left-padded with zeros to eight characters, then
    ''' "Last, First", then the middle initial with a period when it has non-blank text. For id
    ''' "1234" the label starts "00001234 "; an id of eight or more characters is used unchanged.
    ''' ToString is called on mStateWicId, which InitObject and LoadFromDataReader both leave as a
    ''' non-null string.
    ''' </summary>
    Public ReadOnly Property ParticipantDisplay() As String
        Get
            Dim displayText As New StringBuilder
            displayText.Append(mStateWicId.ToString.PadLeft(8, "0"c))
            displayText.Append(" " & mLastName & ", " & mFirstName)
            ' Trim keeps a middle initial made only of spaces from adding a stray " ." suffix.
            If Len(Trim(mMIddleInitial)) > 0 Then
                displayText.Append(" " & mMIddleInitial & ".")
            End If

            Return displayText.ToString

        End Get
    End Property

    ''' <summary>
    ''' DisplayAsError and ErrorText are reset by InitObject and never loaded from the data reader;
    ''' only callers set them.
    ''' </summary>
    Public Property DisplayAsError() As Boolean
        Get
            Return mDisplayAsError
        End Get
        Set(ByVal value As Boolean)
            mDisplayAsError = value
        End Set
    End Property

    Public Property ErrorText() As String
        Get
            Return mErrorText
        End Get
        Set(ByVal value As String)
            mErrorText = value
        End Set
    End Property

    Public Property PendingProofBenefitIssued() As Boolean
        Get
            Return mPendingProofBenefitIssued
        End Get
        Set(ByVal value As Boolean)
            mPendingProofBenefitIssued = value
        End Set
    End Property

    Public Property FirstFdtuForCertification() As Date
        Get
            Return mFirstFdtuForCertification
        End Get
        Set(ByVal value As Date)
            mFirstFdtuForCertification = value
        End Set
    End Property

    Public Property GreaterThanMaxDOB() As Date
        Get
            Return mGreaterThanMaxDOB
        End Get
        Set(ByVal value As Date)
            mGreaterThanMaxDOB = value
        End Set
    End Property

    Public Property PregnantBFVerfiedDate() As Date
        Get
            Return mPregnantBFVerfiedDate
        End Get
        Set(ByVal value As Date)
            mPregnantBFVerfiedDate = value
        End Set
    End Property

    Public Property PostPartumInfants() As PostPartumInfants
        Get
            Return mPostPartumInfants
        End Get
        Set(ByVal value As PostPartumInfants)
            mPostPartumInfants = value
        End Set
    End Property

    ''' <summary>
    ''' This property and the three after it are neither reset by InitObject nor loaded by
    ''' LoadFromDataReader, so they hold only what callers assign.
    ''' </summary>
    Public Property IsMultiGestationRF335Assigned() As Boolean
        Get
            Return mIsMultiGestationRF335Assigned
        End Get
        Set(ByVal value As Boolean)
            mIsMultiGestationRF335Assigned = value
        End Set
    End Property

    Public Property BFAmtDuringPreg() As String
        Get
            Return mBFAmtDuringPreg
        End Get
        Set(ByVal value As String)
            mBFAmtDuringPreg = value
        End Set
    End Property

    Public Property IsExpectingMultipleBirths() As Boolean
        Get
            Return mIsExpectingMultipleBirths
        End Get
        Set(ByVal value As Boolean)
            mIsExpectingMultipleBirths = value
        End Set
    End Property

    Public Property DelayedBloodworkDate As Date
        Get
            Return mDelayedBloodworkDate
        End Get
        Set(ByVal value As Date)
            mDelayedBloodworkDate = value
        End Set
    End Property

    Public Property OriginaltempFiSetListItems As FoodInstrumentSetListItems
        Get
            Return mOriginaltempFiSetListItems
        End Get
        Set(value As FoodInstrumentSetListItems)
            mOriginaltempFiSetListItems = value
        End Set
    End Property

    Public Property IsCurrentlyBatch As Boolean
        Get
            Return mIsCurrentlyBatch
        End Get
        Set(ByVal value As Boolean)
            mIsCurrentlyBatch = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Sets the default Date on two fields and creates the postpartum infants and set list
    ''' collections before calling InitObject; InitObject leaves these four alone, so this is the
    ''' only place they get their starting values.
    ''' </summary>
    Public Sub New()
        mFirstFdtuForCertification = Nothing
        mGreaterThanMaxDOB = Nothing
        mPostPartumInfants = New PostPartumInfants
        mOriginaltempFiSetListItems = New FoodInstrumentSetListItems
        InitObject()
    End Sub

    ''' <summary>
    ''' Loads this class's field mappings into the inherited FieldValues, then resets the listed
    ''' fields to empty strings, the default Date, False or 0 and replaces the four collections with
    ''' new empty ones. Fields it omits, such as PregnancyId, TermReason, SortOrder and the two
    ''' description fields, keep their current values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which takes them as its argument.
        Me.FieldMappings = Mapping.MemberIssuanceMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        mDelayedBloodWork = ""
        mStateWicId = ""
        mHouseholdId = ""
        mOriginalFDTUChanged = False
        mFirstName = ""
        mAgencyId = ""
        mClinicId = ""
        mIssuanceFrequency = ""
        mLastName = ""
        mMIddleInitial = ""
        mWicStatusCode = ""
        mCertificationDueDate = Nothing
        mHasValidCertification = False
        mIsTerminated = False
        mIsHighRisk = False
        mWaitListBeginDate = Nothing
        mWaitListEndDate = Nothing
        mLastcheckFDTU = Nothing
        mLastcheckLDTU = Nothing
        mDateOfbirth = Nothing
        mCategoricalineligibilityDate = Nothing
        mCertificationId = 0
        mCertStartDate = Nothing
        mCertEndDate = Nothing
        mCertEffectiveDate = Nothing
        mReasonRemovedCode = ""
        mAmountBreastfeedingCode = ""
        ' The collections are replaced, not cleared, so references a caller obtained earlier point
        ' to the old instances and no longer reflect this object.
        mBenifitsIssuanceSet = New BenefitsIssuanceSet
        mFoodPrescriptions = New FoodPrescriptions
        mEducationContacts = New EducationContacts
        mCertifications = New Certifications
        mIdentificationProof = ""
        mResidencyProof = ""
        mPendingProof = False
        mHomeless = False
        mFP3VerifiedDate = Nothing
        mIsMotherOfMultiples = False
        mHasVocDocument = False
        mActualDeliveryDate = Nothing
        mHomelessVerifiedDate = Nothing
        mFirstSetHadWarning = False
        mDisplayAsError = False
        mErrorText = ""
        mPendingProofBenefitIssued = False

    End Sub

    ''' <summary>
    ''' Empty override: calling Verify runs no validation for this object.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Returns the earliest effective date among certifications whose StartDate equals
    ''' CertStartDate, capped at today. It starts from Date.Today and only ever lowers the result,
    ''' so a matching certification effective in the future is ignored, and with no match the result
    ''' is today. For example, matches effective 10 and 20 days ago give the one from 20 days ago.
    ''' </summary>
    Public Function GetTrueCertEffectiveDate() As Date

        Try
            Dim trueCertEffDate As Date

            trueCertEffDate = Date.Today
            For i = 0 To Certifications.Count - 1
                If Me.CertStartDate = Certifications(i).StartDate Then
                    If Certifications(i).EffectiveDate < trueCertEffDate Then
                        trueCertEffDate = Certifications(i).EffectiveDate
                    End If

                End If
            Next

            ' A result equal to the default Date means a matching certification carried
            ' Date.MinValue as its effective date; the break only pauses an attached debugger and
            ' does nothing otherwise.
            If trueCertEffDate = Nothing AndAlso System.Diagnostics.Debugger.IsAttached Then
                System.Diagnostics.Debugger.Break()
            End If

            Return trueCertEffDate
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Returns the end date of the certification with the second-highest CertificationId, or the
    ''' default Date when fewer than two certifications exist. The SortedDictionary orders entries
    ''' by id ascending, so ElementAt(Count - 2) picks the next-to-last: ids 7, 3 and 9 sort to 3,
    ''' 7, 9 and the result is the end date of id 7. Two certifications sharing an id make Add throw
    ''' an ArgumentException, which the Catch rethrows.
    ''' </summary>
    Public Function GetPreviousCertEndDate() As Date

        Try
            Dim prevEndDate As Date
            Dim keysAndValues As SortedDictionary(Of Integer, Date)

            prevEndDate = Nothing

            If Certifications.Count >= 2 Then
                keysAndValues = New SortedDictionary(Of Integer, Date)

                For i = 0 To Certifications.Count - 1
                    keysAndValues.Add(Certifications(i).CertificationId, Certifications(i).EndDate)
                Next

                ' The choice depends only on id order; the certifications' own start or end dates
                ' are never compared.
                prevEndDate = keysAndValues.ElementAt(keysAndValues.Count - 2).Value

            End If

            Return prevEndDate

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Joins first name, middle initial and last name with single spaces and no trimming, so an
    ''' empty middle initial leaves two spaces between the first and last names.
    ''' </summary>
    Public Function GetFullName() As String
        Dim fullName As New StringBuilder
        fullName.Append(Me.FirstName)
        fullName.Append(" ")
        fullName.Append(Me.MIddleInitial)
        fullName.Append(" ")
        fullName.Append(Me.LastName)
        Return fullName.ToString()

    End Function

    ''' <summary>
    ''' True only for an infant whose AmountBreastfeedingCode is "1" when FDTU falls strictly before
    ''' the date six months after birth; any other status or code returns False. A birth on the 15th
    ''' gives a six-month mark on the 15th; FDTU on the 14th yields a day difference of -1 and True,
    ''' while FDTU on the mark itself yields 0 and False.
    ''' </summary>
    Public Function IsInfantFBFSixMonthOld(FDTU As Date) As Boolean

        If Me.WicStatusCode = Enums.WicStatusCode.Infant Then
            If Me.AmountBreastfeedingCode = "1" Then
                Dim infantBDay6monthsOld As Date
                ' When the birth day does not exist six months later, DateAdd moves to the last
                ' day of that month, so a birth on the 31st maps to the 30th of a 30-day month.
                infantBDay6monthsOld = DateAdd(DateInterval.Month, 6, Me.DateOfbirth)

                If DateDiff(DateInterval.Day, infantBDay6monthsOld, FDTU) < 0 Then
                    Return True
                Else
                    Return False
                End If

            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True when the participant is an infant at FDTU but a child at LDTU, meaning the issuance
    ''' period crosses the 365-day boundary applied by GetWicStatusAsOfDate. An infant 360 days old
    ''' at FDTU with LDTU 30 days later is 390 days old there, so the result is True. Other statuses
    ''' pass through unchanged, so only an infant can return True.
    ''' </summary>
    Public Function InfantNeedsChildPKG(FDTU As Date, LDTU As Date) As Boolean
        Dim wicStatusAsOfFDTU As String = String.Empty
        Dim wicStatusAsOfLDTU As String = String.Empty

        wicStatusAsOfFDTU = GetWicStatusAsOfDate(Me.WicStatusCode, Me.DateOfbirth, FDTU)
        wicStatusAsOfLDTU = GetWicStatusAsOfDate(Me.WicStatusCode, Me.DateOfbirth, LDTU)

        If wicStatusAsOfFDTU = Enums.WicStatusCode.Infant AndAlso wicStatusAsOfLDTU = Enums.WicStatusCode.Child Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Projects a status to a given date: an infant more than 365 days old on prescriptionDate
    ''' becomes a child, and any other status is returned as passed. The cut-off counts days, so day
    ''' 365 is still infant and day 366 is child, with no allowance for leap years. It reads only
    ''' its arguments, not instance fields.
    ''' </summary>
    Public Function GetWicStatusAsOfDate(ByVal wicStatus As String, ByVal dateOfBirth As Date,
                                         ByVal prescriptionDate As Date) As String
        Dim ageInDays As Integer

        Select Case wicStatus
            Case Enums.WicStatusCode.Infant
                ' DateDiff returns a Long that CInt narrows; a prescriptionDate before dateOfBirth
                ' gives a negative age, which stays Infant.
                ageInDays = CInt(DateDiff(DateInterval.Day, dateOfBirth, prescriptionDate))
                If ageInDays > 365 Then
                    Return Enums.WicStatusCode.Child
                Else
                    Return Enums.WicStatusCode.Infant
                End If
            Case Else
                Return wicStatus
        End Select

    End Function


    ''' <summary>
    ''' Copies the current row of a reader into the scalar fields; the caller must already have
    ''' positioned it with Read. A column name absent from the result set makes the indexer throw.
    ''' Null strings become empty, null dates the default Date and null ids 0, matching InitObject's
    ''' defaults. Collections and fields not read here keep their existing values, so reusing one
    ''' instance for several rows carries those values over.
    ''' </summary>
    Public Sub LoadFromDataReader(ByVal dr As SqlClient.SqlDataReader)

        ' Each column comes back as Object and is converted to the field's type at run time.
        mDelayedBloodWork = If(IsDBNull(dr("DELAYEDBLOODWORK")), "", dr("DELAYEDBLOODWORK"))
        mStateWicId = If(IsDBNull(dr("stateWICID")), "", dr("stateWICID"))
        mHouseholdId = If(IsDBNull(dr("HouseholdId")), "", dr("HouseholdId"))
        mFirstName = If(IsDBNull(dr("FirstName")), "", dr("FirstName"))
        mAgencyId = If(IsDBNull(dr("AGENCYID")), "", dr("AGENCYID"))
        mClinicId = If(IsDBNull(dr("ClinicId")), "", dr("ClinicId"))
        mIssuanceFrequency = If(IsDBNull(dr("ISSUANCEFREQUENCY")), "", dr("ISSUANCEFREQUENCY"))
        mLastName = If(IsDBNull(dr("LastName")), "", dr("LastName"))
        mMIddleInitial = If(IsDBNull(dr("MiddleInitial")), "", dr("MiddleInitial"))
        mWicStatusCode = If(IsDBNull(dr("WicStatus")), "", dr("WicStatus"))
        mCertificationDueDate = If(IsDBNull(dr("CertificationDueDate")), Nothing, dr("CertificationDueDate"))
        ' Flag columns are compared directly with "Y": only that value sets True, and any other
        ' value such as "N" gives False.
        mHasValidCertification = If(dr("ValidCertification") = "Y", True, False)
        mIsTerminated = If(dr("Terminated") = "Y", True, False)
        mIsHighRisk = If(dr("HighRisk") = "Y", True, False)
        mWaitListBeginDate = If(IsDBNull(dr("WaitListBeginDate")), Nothing, dr("WaitListBeginDate"))
        mWaitListEndDate = If(IsDBNull(dr("WaitListEndDate")), Nothing, dr("WaitListEndDate"))
        mLastcheckLDTU = If(IsDBNull(dr("LastCheckLDTU")), Nothing, dr("LastCheckLDTU"))
        mDateOfbirth = If(IsDBNull(dr("DateOfBirth")), Nothing, dr("DateOfBirth"))
        mCategoricalineligibilityDate = If(IsDBNull(dr("CategoricalIneligibilityDate")), Nothing, dr("CategoricalIneligibilityDate"))
        ' CertificationId and PregnancyId fall back to 0 on null, so a 0 afterward cannot be told
        ' apart from a stored 0.
        mCertificationId = If(IsDBNull(dr("CertificationId")), 0, dr("CertificationId"))
        mCertStartDate = If(IsDBNull(dr("CertStartDate")), Nothing, dr("CertStartDate"))
        mCertEndDate = If(IsDBNull(dr("CertEndDate")), Nothing, dr("CertEndDate"))
        mCertEffectiveDate = If(IsDBNull(dr("CertEffectiveDate")), Nothing, dr("CertEffectiveDate"))
        mReasonRemovedCode = If(IsDBNull(dr("Reasonremoved")), "", dr("Reasonremoved"))
        mAmountBreastfeedingCode = If(IsDBNull(dr("AmountBreastFeeding")), "", dr("AmountBreastFeeding"))
        mPregnancyId = If(IsDBNull(dr("PregnancyId")), 0, dr("PregnancyId"))
        mTermReason = If(IsDBNull(dr("TermReason")), "", dr("TermReason"))
        mIsCurrentlyBreastfed = If(dr("CurrentlyBreastfed") = "Y", True, False)
        mBFVerifiedDate = If(IsDBNull(dr("BFVERIFIEDDATE")), Nothing, dr("BFVERIFIEDDATE"))
        mIdentificationProof = If(IsDBNull(dr("IdentificationProof")), "", dr("IdentificationProof"))
        mResidencyProof = If(IsDBNull(dr("ResidencyProof")), "", dr("ResidencyProof"))
        mActualDeliveryDate = If(IsDBNull(dr("ACTDELIVDATE")), Nothing, dr("ACTDELIVDATE"))
        mHomelessVerifiedDate = If(IsDBNull(dr("HOMELESSVERIFIEDDATE")), Nothing, dr("HOMELESSVERIFIEDDATE"))
        mPendingProofBenefitIssued = If(dr("PendingProofBenefitIssued") = "Y", True, False)
        mPendingProof = If(dr("PendingProof") = "Y", True, False)
        mHomeless = If(dr("Homeless") = "Y", True, False)
        mFP3VerifiedDate = If(IsDBNull(dr("FoodPackageIIIVerifiedDate")), Nothing, dr("FoodPackageIIIVerifiedDate"))
        ' The last flag read; ExclusivelyBreastfed, AgeInMonths and CanAvailBenefits have no
        ' column here and keep their prior values.
        mHasVocDocument = If(dr("VOCDOCUMENT") = "Y", True, False)


    End Sub

End Class
