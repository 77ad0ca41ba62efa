' Holds one WIC certification record: ids, the start, effective, end, termination and ineligible
' dates, status and priority codes, audit fields, and presence and proof values. InitObject loads
' the field mappings and sets the defaults, with MinValue standing for any date not entered.
' FirstDay and LastDay reduce the dates to an inclusive window of whole days, and IsActiveOn and
' IsActive test a date against that window. IsValid and IsPending apply their own tests to the
' stored dates against Today. Importing System.DateTime lets MinValue, MaxValue and Today refer to
' DateTime's shared members without qualification.
Imports System.DateTime
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Mapping
Imports Wic.Participant.Mapping


Public Class Certification
    Inherits BusinessObject

#Region " Member variables and properties "

    ' A private data member for each database field read or written to in the 
    ' database, along with a corresponding public property. 

    ' field name: VOC cout
    ' used to hold the count of number of VOC documents collected for this Certification
    Private mVOCCount As Int32
    ''' <summary>
    ''' InitObject does not set this field, so a new object holds the Int32 default of 0.
    ''' </summary>
    Public Property VOCCount() As Int32
        Get
            Return mVOCCount
        End Get
        Set(ByVal Value As Int32)
            mVOCCount = Value
        End Set
    End Property

    ' field name: Certification ID
    Private mCertificationId As Int32
    Public Property CertificationId() As Int32
        Get
            Return (mCertificationId)
        End Get
        Set(ByVal Value As Int32)
            mCertificationId = Value
        End Set
    End Property

    ' field name: Pregnancy ID
    Private mPregnancyId As Int32
    Public Property PregnancyId() As Int32
        Get
            Return (mPregnancyId)
        End Get
        Set(ByVal Value As Int32)
            mPregnancyId = Value
        End Set
    End Property

    'Field Name: Postpartum ID
    Private mPostpartumId As Int32
    ''' <summary>
    ''' Like VOCCount, InitObject leaves this field alone, so it starts at 0.
    ''' </summary>
    Public Property PostpartumId() As Int32
        Get
            Return (mPostpartumId)
        End Get
        Set(ByVal Value As Int32)
            mPostpartumId = Value
        End Set
    End Property

    ' field name: Wic Client ID
    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return (mStateWicId)
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ' field name: Certification Start Date
    Private mStartDate As Date
    Public Property StartDate() As Date
        Get
            ' CDate on a value already typed Date returns it unchanged. The stored value, time of
            ' day included, is what the date methods below compare.
            Return (CDate(mStartDate))
        End Get
        Set(ByVal Value As Date)
            mStartDate = Value
        End Set
    End Property

    ' field name: Effective Date
    Private mEffectiveDate As Date
    Public Property EffectiveDate() As Date
        Get
            Return (CDate(mEffectiveDate))
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property

    ' field name: Certification End Date
    Private mEndDate As Date
    Public Property EndDate() As Date
        Get
            Return (CDate(mEndDate))
        End Get
        Set(ByVal Value As Date)
            mEndDate = Value
        End Set
    End Property

    ' field name: Termination Date
    Private mTerminationDate As Date
    Public Property TerminationDate() As Date
        Get
            Return (CDate(mTerminationDate))
        End Get
        Set(ByVal Value As Date)
            mTerminationDate = Value
        End Set
    End Property

    ' field name: Termination Reason 
    Private mTerminationReasonCode As String
    Public Property TerminationReasonCode() As String
        Get
            Return (mTerminationReasonCode)
        End Get
        Set(ByVal Value As String)
            mTerminationReasonCode = Value
        End Set
    End Property

    ' field name: HasVocDocument
    Private mHasVocDocument As Boolean
    Public Property HasVocDocument() As Boolean
        Get
            Return (mHasVocDocument)
        End Get
        Set(ByVal Value As Boolean)
            mHasVocDocument = Value
        End Set
    End Property

    ' field name: Ineligible Date
    Private mIneligibleDate As Date
    Public Property IneligibleDate() As Date
        Get
            Return (CDate(mIneligibleDate))
        End Get
        Set(ByVal Value As Date)
            mIneligibleDate = Value
        End Set
    End Property

    ' field name: Ineligible Reason 
    Private mIneligibleReasonCode As String
    Public Property IneligibleReasonCode() As String
        Get
            Return (mIneligibleReasonCode)
        End Get
        Set(ByVal Value As String)
            mIneligibleReasonCode = Value
        End Set
    End Property

    ' field name: Assigned Priority 
    Private mAssignedPriorityCode As String
    Public Property AssignedPriorityCode() As String
        Get
            Return (mAssignedPriorityCode)
        End Get
        Set(ByVal Value As String)
            mAssignedPriorityCode = Value
        End Set
    End Property

    ' field name: Agency Id 
    Private mAgencyId As String
    Public Property AgencyId() As String
        Get
            Return (mAgencyId)
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ' field name: Is Manual Certification  
    Private mIsManualCertification As Boolean
    Public Property IsManualCertification() As Boolean
        Get
            Return (mIsManualCertification)
        End Get
        Set(ByVal Value As Boolean)
            mIsManualCertification = Value
        End Set
    End Property

    ' field name: Manual Certification Reason
    Private mManualCertificationReasonCode As String
    Public Property ManualCertificationReasonCode() As String
        Get
            Return (mManualCertificationReasonCode)
        End Get
        Set(ByVal Value As String)
            mManualCertificationReasonCode = Value
        End Set
    End Property

    ' field name: Wic Status
    Private mWicStatusCode As String
    Public Property WicStatusCode() As String
        Get
            Return (mWicStatusCode)
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    'Field name: AddSet ID
    Private mAddSetId As Integer
    Public Property AddSetId() As Integer
        Get
            Return (mAddSetId)
        End Get
        Set(ByVal Value As Integer)
            mAddSetId = Value
        End Set
    End Property

    'Category "Common" fields 

    ' field name: Create User Id
    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return (mCreateUserId)
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    ' field name: Create Date
    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return (CDate(mCreateDate))
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    ' field name: Modify User Id
    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return (mModifyUserId)
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    ' field name: Modify Date
    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return (CDate(mModifyDate))
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ' field name: Change Indicator
    Private mUpdateRecordCode As String
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    ' field name: Assigned Subpriority Code
    Private mAssignedSubpriorityCode As String
    Public Property AssignedSubpriorityCode() As String
        Get
            Return mAssignedSubpriorityCode
        End Get
        Set(ByVal value As String)
            mAssignedSubpriorityCode = value
        End Set
    End Property

    ' field name: ClinicID
    Private mClinicId As String
    Public Property ClinicId() As String
        Get
            Return (mClinicId)
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Private mManualChecksWereIssued As Boolean
    Public Property ManualChecksWereIssued() As Boolean
        Get
            Return mManualChecksWereIssued
        End Get
        Set(ByVal Value As Boolean)
            mManualChecksWereIssued = Value
        End Set
    End Property

    Private mIsPhysicallyPresent As Boolean
    Public Property IsPhysicallyPresent() As Boolean
        Get
            Return mIsPhysicallyPresent
        End Get
        Set(ByVal Value As Boolean)
            mIsPhysicallyPresent = Value
        End Set
    End Property

    Private mCdcReportedDate As Date
    Public Property CdcReportedDate() As Date
        Get
            Return (CDate(mCdcReportedDate))
        End Get
        Set(ByVal Value As Date)
            mCdcReportedDate = Value
        End Set
    End Property

    Private mReasonNotPresentCode As String
    Public Property ReasonNotPresentCode() As String
        Get
            Return mReasonNotPresentCode
        End Get
        Set(ByVal Value As String)
            mReasonNotPresentCode = Value
        End Set
    End Property


    Private mSignatureId As Int32
    Public Property SignatureId() As Int32
        Get
            Return (mSignatureId)
        End Get
        Set(ByVal Value As Int32)
            mSignatureId = Value
        End Set
    End Property

    Private mCreateTerminationNotice As Boolean
    Public Property CreateTerminationNotice() As Boolean
        Get
            Return (mCreateTerminationNotice)
        End Get
        Set(ByVal Value As Boolean)
            mCreateTerminationNotice = Value
        End Set
    End Property

#End Region

    Private mIsHighRisk As Boolean
    Public Property IsHighRisk() As Boolean
        Get
            Return (mIsHighRisk)
        End Get
        Set(Value As Boolean)
            mIsHighRisk = Value
        End Set
    End Property

#Region " Old Residency and Identification Proof "

    Private mOldResidencyProof As String
    Public Property OldResidencyProof() As String
        Get
            Return (mOldResidencyProof)
        End Get
        Set(ByVal Value As String)
            mOldResidencyProof = Value
        End Set
    End Property

    Private mOldResidencyVerifiedDate As Date
    Public Property OldResidencyVerifiedDate() As Date
        Get
            Return (CDate(mOldResidencyVerifiedDate))
        End Get
        Set(ByVal Value As Date)
            mOldResidencyVerifiedDate = Value
        End Set
    End Property

    Private mOldIdentificationProof As String
    Public Property OldIdentificationProof() As String
        Get
            Return (mOldIdentificationProof)
        End Get
        Set(ByVal Value As String)
            mOldIdentificationProof = Value
        End Set
    End Property

#End Region

    Private mResolveHighRisk As String
    Public Property ResolveHighRisk() As String
        Get
            Return mResolveHighRisk
        End Get
        Set(ByVal Value As String)
            mResolveHighRisk = Value
        End Set
    End Property

#Region " BPDSBusinessObject Methods "

    ' Default constructor
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldValues is loaded from FieldMappings, so the mapping assignment has to come first.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Initialize column mappings
        FieldMappings = CertificationMapping.GetMappings()

        ' Load field value collection from FieldMappings for change logging
        FieldValues.Load(FieldMappings)

        mAddSetId = 0
        mCertificationId = 0
        mPregnancyId = 0
        mStateWicId = ""
        ' MinValue marks a date as not entered; FirstDay, LastDay, IsValid and IsPending all test
        ' for it.
        mStartDate = MinValue
        mEffectiveDate = MinValue
        mEndDate = MinValue
        mTerminationDate = MinValue
        mTerminationReasonCode = ""
        mHasVocDocument = False
        mIneligibleDate = MinValue
        mIneligibleReasonCode = ""
        mAssignedPriorityCode = ""
        mAgencyId = ""
        mIsManualCertification = False
        mManualCertificationReasonCode = ""
        mWicStatusCode = ""
        mCreateUserId = ""
        mCreateDate = MinValue
        mModifyUserId = ""
        mModifyDate = MinValue
        mUpdateRecordCode = ""
        mAssignedSubpriorityCode = ""
        mClinicId = ""
        mManualChecksWereIssued = False
        mIsPhysicallyPresent = False
        mCdcReportedDate = MinValue
        mReasonNotPresentCode = ""
        mSignatureId = 0
        mCreateTerminationNotice = False
        mIsHighRisk = False
        mOldResidencyProof = ""
        mOldResidencyVerifiedDate = MinValue
        mOldIdentificationProof = ""
        ' ResolveHighRisk starts as "1", the only string field set here to a non-empty value.
        mResolveHighRisk = "1"

    End Sub

#End Region

#Region " Validation Rules Implementation "

    ' Verify object fields for consistency and integrity before persistence
    Public Overrides Sub Verify()

    End Sub

#End Region

    'don't really want to return the time of first date, just return midnight
    Public Function FirstDay() As DateTime
        ' take the later of the start date and effective date
        Dim startDateX, neededDateX As DateTime

        ' Subtracting TimeOfDay moves the value back to midnight, so a start on day 3 at 14:30
        ' becomes day 3 at 00:00.
        If (StartDate <> MinValue) Then
            startDateX = StartDate.Subtract(StartDate.TimeOfDay)
        Else
            startDateX = MinValue
        End If

        If (EffectiveDate <> MinValue) Then
            neededDateX = EffectiveDate.Subtract(EffectiveDate.TimeOfDay)
        Else
            neededDateX = MinValue
        End If

        ' The later date wins: a start on day 3 and an effective date on day 5 give day 5. With
        ' neither entered, both are MinValue and MinValue is returned, so every date falls on or
        ' after it.
        If startDateX >= neededDateX Then
            Return (startDateX)
        Else
            Return (neededDateX)
        End If
    End Function

    ''' <summary>
    ''' Returns the earliest of the end, ineligible and termination dates at midnight, which is the
    ''' last day the certification covers.
    ''' </summary>
    Public Function LastDay() As DateTime
        Dim endDateX, terminationDateX As DateTime
        ' MaxValue stands in for any date not entered, so an unset date can never be the minimum
        ' chosen below.
        Dim maxDate As DateTime = MaxValue

        If EndDate = MinValue Then
            endDateX = maxDate
        Else
            endDateX = EndDate.Subtract(EndDate.TimeOfDay)
        End If

        Dim ineligibleX As DateTime
        If IneligibleDate = MinValue Then
            ineligibleX = maxDate
        Else
            ineligibleX = IneligibleDate.Subtract(IneligibleDate.TimeOfDay)
        End If

        If TerminationDate = MinValue Then
            terminationDateX = maxDate
        Else
            terminationDateX = TerminationDate.Subtract(TerminationDate.TimeOfDay)
        End If

        ' compute the smallest date of all of the dates
        Dim lastDateX As DateTime = maxDate

        ' Example: end on day 90, termination on day 40 at 10:00 and no ineligible date give day
        ' 40 at 00:00. With none of the three entered, the result stays MaxValue and the window is
        ' open-ended.
        lastDateX = If(endDateX < lastDateX, endDateX, lastDateX)
        lastDateX = If(ineligibleX < lastDateX, ineligibleX, lastDateX)
        lastDateX = If(terminationDateX < lastDateX, terminationDateX, lastDateX)

        Return lastDateX
    End Function
    ' check if the contact date is between the start/end dates
    Public Function IsActiveOn(ByVal ContactDate As Date) As Boolean
        ' The date is cut to midnight to match FirstDay and LastDay, so both ends are inclusive.
        ' With LastDay on day 40, day 40 at 23:00 counts as active and day 41 does not.
        ContactDate = ContactDate.Subtract(ContactDate.TimeOfDay)
        Return (ContactDate >= FirstDay() AndAlso ContactDate <= LastDay())
    End Function

    ' check if today is between the start/end dates
    Public Function IsActive() As Boolean
        ' Date.Today is already midnight, so this is the window check for the current day.
        Return (IsActiveOn(Date.Today))
    End Function

    ' Certification is valid if:
    '   - Termination date is NOT entered, or is after as of today.
    '   - Ineligible date is not entered
    '   - EndDate is >= Today
    '	- StartDate is <= Today
    '   - StartDate is <= EffectiveDate
    ' Note:  Also see function named IsActive()
    Public Function IsValid() As Boolean
        Dim cond0 As Integer '1 = true
        ' A termination dated today already counts as invalid, because the test is <= Today. A
        ' MinValue termination counts as not entered.
        If TerminationDate <> MinValue AndAlso TerminationDate <= Today Then
            cond0 = 0
        Else
            cond0 = 1
        End If

        ' cond0 is 1 or 0, and each Boolean widens to -1 or 0 in the bitwise And. The chain
        ' therefore stays 1 only when every test holds, and 1 converts to True on return; for
        ' example, 1 And -1 And -1 And 0 gives 0, which is False. An unset EndDate is MinValue and
        ' fails EndDate >= Today. Because Today is midnight, a StartDate later today fails
        ' StartDate <= Today.
        Return ((cond0 And _
                (IneligibleDate = MinValue) And _
                (EndDate >= Today) And _
                (StartDate <= Today) And _
                (StartDate <= EffectiveDate)))
    End Function

    ' a certification is pending if it has started, has no end date and has not been terminated or ineligible
    Public Function IsPending() As Boolean
        ' And on Booleans evaluates every test. IsPending needs EndDate to be MinValue, which
        ' IsValid rejects, so the two never both return True for the same unchanged object. As in
        ' IsValid, a start later today fails because Today is midnight.
        Return ((TerminationDate = MinValue) And _
                (IneligibleDate = MinValue) And _
                (EndDate = MinValue) And _
                (StartDate <= Today))
    End Function
End Class
