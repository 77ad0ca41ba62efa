' Holds one retailer letter's merge values as a flat set of String properties, each backed by its
' own private field and read or written with no conversion. A caller fills whichever properties a
' letter needs in any order, because no getter or setter reads a field other than its own. The
' only computed member is MeetingTimeFormatted, which returns String.Empty for a missing or blank
' time and otherwise passes the stored time to the shared time converter on each read. Nothing in
' the class reads the template or output file names; they are stored alongside the merge text.
' Both base overrides are empty, so neither setup nor validation changes any value.
Imports DRALENIA.BPDS
Imports WIC.Common

''' <summary>
''' Holds the merge values for one retailer letter. Every field is a String and is stored
''' exactly as given, with no trimming, parsing, date or number checks, so the caller must
''' format values before assigning them.
''' </summary>
Public Class VendorLetterItem
    Inherits BusinessObject

#Region "Member Variables"
    ''' <summary>
    ''' No field is initialized and InitObject leaves them alone, so every value is Nothing
    ''' until set. Consumers must treat Nothing and empty text alike wherever a merge field may
    ''' be blank.
    ''' </summary>
    Private mSalutation As String
    ''' <summary>
    ''' Each name part has its own field and property, so assigning FirstName never touches
    ''' LastName, and a letter with only one part filled is a state this class allows.
    ''' </summary>
    Private mLastName As String
    Private mFirstName As String
    Private mAddressLine1 As String
    Private mAddressLine2 As String
    ''' <summary>
    ''' The letter date is text, not a Date, so the letter shows whatever format the caller
    ''' supplies.
    ''' </summary>
    Private mLetterDate As String
    ''' <summary>
    ''' Filled only through the User property; nothing in this class takes it from the running
    ''' session, so it is Nothing unless the caller assigns it.
    ''' </summary>
    Private mUser As String
    ''' <summary>
    ''' City, mST and ZipCode go with the unprefixed address lines; the V-prefixed set further down
    ''' has its own city and zip values.
    ''' </summary>
    Private mCity As String
    ''' <summary>
    ''' Accepts text of any length or case; nothing trims or upper-cases it, so "ca" and "CA" are
    ''' stored as two different values.
    ''' </summary>
    Private mST As String
    ''' <summary>
    ''' Kept as text so leading zeros survive: "02134" stays five characters, whereas a numeric
    ''' field would turn it into 2134.
    ''' </summary>
    Private mZipCode As String
    ''' <summary>
    ''' Title is its own field, unrelated to Salutation; setting one does not fill or clear the
    ''' other.
    ''' </summary>
    Private mTitle As String
    ''' <summary>
    ''' OutputFileName is not derived from TemplateFileName; each holds only what the caller
    ''' assigns, and an empty or Nothing name is accepted.
    ''' </summary>
    Private mOutputFileName As String
    Private mTemplateFileName As String
    ''' <summary>
    ''' This is a text value, not the Vendor_App object held by VendorInfo.
    ''' </summary>
    Private mVendor As String
    ''' <summary>
    ''' Denied reasons fill five fixed slots. A sixth reason has nowhere to go, and unused slots
    ''' stay Nothing.
    ''' </summary>
    Private mDeniedReason1 As String
    ''' <summary>
    ''' Slots 2 to 5 follow slot 1: each has a single field and property, and there is no count
    ''' field saying how many slots are in use.
    ''' </summary>
    Private mDeniedReason2 As String
    Private mDeniedReason3 As String
    Private mDeniedReason4 As String
    Private mDeniedReason5 As String
    ''' <summary>
    ''' Fields with a V prefix sit beside the unprefixed address fields. The two sets are kept
    ''' apart, and nothing copies one into the other.
    ''' </summary>
    Private mVAddressLine1 As String
    ''' <summary>
    ''' VAddressLine2 may stay Nothing while VAddressLine1 is set; the V-prefixed group has no
    ''' second-line rule of its own.
    ''' </summary>
    Private mVAddressLine2 As String
    Private mVCity As String
    ''' <summary>
    ''' VTelephone has no unprefixed counterpart, and its text is stored as typed, so a number
    ''' written with parentheses and the same digits written bare are kept as two different strings.
    ''' </summary>
    Private mVTelephone As String
    ''' <summary>
    ''' VZipCode, like ZipCode, is text, so a leading zero is kept.
    ''' </summary>
    Private mVZipCode As String
    ''' <summary>
    ''' Returned checks and PrintedFDTU values each have five fixed slots numbered 1 to 5, and
    ''' nothing in this class links the two sets by index.
    ''' </summary>
    Private mReturnedCheck1 As String
    ''' <summary>
    ''' Returned-check slots 2 to 5 are filled one by one; no count of returned checks is derived
    ''' from how many slots are not Nothing.
    ''' </summary>
    Private mReturnedCheck2 As String
    Private mReturnedCheck3 As String
    Private mReturnedCheck4 As String
    Private mReturnedCheck5 As String
    ''' <summary>
    ''' PrintedFDTU1 to PrintedFDTU5 are independent texts; none of them is compared with or copied
    ''' from FirstDateOfUse.
    ''' </summary>
    Private mPrintedFDTU1 As String
    Private mPrintedFDTU2 As String
    Private mPrintedFDTU3 As String
    Private mPrintedFDTU4 As String
    Private mPrintedFDTU5 As String
    ''' <summary>
    ''' FirstDateOfUse is a single value beside the five PrintedFDTU slots; setting it changes none
    ''' of them.
    ''' </summary>
    Private mFirstDateOfUse As String
    ''' <summary>
    ''' Counts and amounts are kept as text, so nothing here does arithmetic or totals, and "3"
    ''' and "03" are stored as different values.
    ''' </summary>
    Private mNumberOfChecksWithViolations As String
    ''' <summary>
    ''' AmountOfChecks carries whatever money text the caller builds: "$12.50" and "12.5" are both
    ''' stored unchanged, and no currency symbol is added or removed.
    ''' </summary>
    Private mAmountOfChecks As String
    ''' <summary>
    ''' There are ten compliance-buy check slots. The Violation fields below run their Check
    ''' suffix over the same 1 to 10 range.
    ''' </summary>
    Private mComplianceBuyCheckNumber1 As String
    ''' <summary>
    ''' Check slots 2 to 10 each hold one check number; an unused slot stays Nothing and is neither
    ''' skipped nor compacted by this class.
    ''' </summary>
    Private mComplianceBuyCheckNumber2 As String
    Private mComplianceBuyCheckNumber3 As String
    Private mComplianceBuyCheckNumber4 As String
    Private mComplianceBuyCheckNumber5 As String
    Private mComplianceBuyCheckNumber6 As String
    Private mComplianceBuyCheckNumber7 As String
    Private mComplianceBuyCheckNumber8 As String
    Private mComplianceBuyCheckNumber9 As String
    Private mComplianceBuyCheckNumber10 As String
    ''' <summary>
    ''' The Violation fields form a grid of 5 violation slots by 10 check slots, named
    ''' ViolationNCheckM. For example, Violation2Check7 is the second violation slot of check
    ''' slot 7. That makes 50 fields, declared here grouped by check.
    ''' </summary>
    Private mViolation1Check1 As String
    ''' <summary>
    ''' Filling one cell does not require the cells before it, so Violation3Check1 can hold text
    ''' while Violation1Check1 and Violation2Check1 are still Nothing.
    ''' </summary>
    Private mViolation2Check1 As String
    Private mViolation3Check1 As String
    Private mViolation4Check1 As String
    Private mViolation5Check1 As String
    Private mViolation1Check2 As String
    Private mViolation2Check2 As String
    Private mViolation3Check2 As String
    Private mViolation4Check2 As String
    Private mViolation5Check2 As String
    Private mViolation1Check3 As String
    Private mViolation2Check3 As String
    Private mViolation3Check3 As String
    Private mViolation4Check3 As String
    Private mViolation5Check3 As String
    Private mViolation1Check4 As String
    Private mViolation2Check4 As String
    Private mViolation3Check4 As String
    Private mViolation4Check4 As String
    Private mViolation5Check4 As String
    Private mViolation1Check5 As String
    Private mViolation2Check5 As String
    Private mViolation3Check5 As String
    Private mViolation4Check5 As String
    Private mViolation5Check5 As String
    Private mViolation1Check6 As String
    Private mViolation2Check6 As String
    Private mViolation3Check6 As String
    Private mViolation4Check6 As String
    Private mViolation5Check6 As String
    Private mViolation1Check7 As String
    Private mViolation2Check7 As String
    Private mViolation3Check7 As String
    Private mViolation4Check7 As String
    Private mViolation5Check7 As String
    Private mViolation1Check8 As String
    Private mViolation2Check8 As String
    Private mViolation3Check8 As String
    Private mViolation4Check8 As String
    Private mViolation5Check8 As String
    Private mViolation1Check9 As String
    Private mViolation2Check9 As String
    Private mViolation3Check9 As String
    Private mViolation4Check9 As String
    Private mViolation5Check9 As String
    ''' <summary>
    ''' Check slot 10 is the last column; an eleventh compliance-buy check has neither a number
    ''' field nor violation fields.
    ''' </summary>
    Private mViolation1Check10 As String
    Private mViolation2Check10 As String
    Private mViolation3Check10 As String
    Private mViolation4Check10 As String
    Private mViolation5Check10 As String
    ''' <summary>
    ''' The meeting time is stored raw; MeetingTimeFormatted gives the converted form.
    ''' </summary>
    Private mMeetingDate As String
    ''' <summary>
    ''' This is the only field with a derived reading, through MeetingTimeFormatted; that conversion
    ''' never rewrites the stored text.
    ''' </summary>
    Private mMeetingTime As String
    ''' <summary>
    ''' DateOfTermination and BankEffectiveDateOfTermination are separate texts; neither is copied
    ''' from the other, so they may hold different dates.
    ''' </summary>
    Private mDateOfTermination As String
    Private mBankEffectiveDateOfTermination As String
    ''' <summary>
    ''' The Plus5 and CurrentDatePlus21 values are not computed here. This class holds whatever
    ''' text the caller works out, so they can disagree with their base date if the two are set
    ''' separately.
    ''' </summary>
    Private mBankEffectiveDateOfTerminationPlus5 As String
    ''' <summary>
    ''' ContractStartDate and ContractEndDate are never compared here; as text, an ordinal
    ''' comparison would even put "10/01" before "9/01", so any ordering check must parse them
    ''' first.
    ''' </summary>
    Private mContractStartDate As String
    Private mContractEndDate As String
    Private mMonitoringVisitDate As String
    ''' <summary>
    ''' MonitoringVisitDate and VisitingStaffMember are plain texts with no link to the sanction
    ''' fields that follow.
    ''' </summary>
    Private mVisitingStaffMember As String
    ''' <summary>
    ''' Points and totals are separate texts. TotalSanctionPoints is not summed from
    ''' PointsAssessedforVisit or SanctionList.
    ''' </summary>
    Private mPointsAssessedforVisit As String
    ''' <summary>
    ''' SanctionList is one string, not a collection; any separator between entries is whatever the
    ''' caller puts in the text.
    ''' </summary>
    Private mSanctionList As String
    Private mTotalSanctionPoints As String
    ''' <summary>
    ''' StampEffectiveDate is kept apart from StampID; nothing ties a date to a particular stamp.
    ''' </summary>
    Private mStampEffectiveDate As String
    ''' <summary>
    ''' StampID and PreviousStampID are independent; nothing here links them or checks that they
    ''' differ.
    ''' </summary>
    Private mStampID As String
    Private mPreviousStampID As String
    ''' <summary>
    ''' NumberofReplacements is text, so it is not checked against StampID or PreviousStampID, and
    ''' "2" and "two" are both accepted.
    ''' </summary>
    Private mNumberofReplacements As String
    Private mCurrentDatePlus21 As String
    ''' <summary>
    ''' SystemTrainingFY, ScheduledDate and SpecialTrainingType are stored independently; none is
    ''' derived from another.
    ''' </summary>
    Private mSystemTrainingFY As String
    Private mScheduledDate As String
    Private mSpecialTrainingType As String
    Private mVStateCode As String
    Private mPerson As String
    ''' <summary>
    ''' WicContactEmail and FaxNumber are a separate pair from the V-prefixed contact values;
    ''' neither VTelephone nor the fax number is filled from the other.
    ''' </summary>
    Private mWicContactEmail As String
    Private mFaxNumber As String
    ''' <summary>
    ''' VendorId is a separate text from mVendor; setting one does not look up or fill the other.
    ''' </summary>
    Private mVendorId As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' Every property in this region pairs a Get that returns its field with a Set that replaces
    ''' it; no setter raises an event or marks the object changed.
    ''' </summary>
    Public Property SpecialTrainingType() As String
        Get
            ' Strings are immutable, so handing back the field lets no caller alter the stored
            ' text in place; only the setter can replace it.
            Return mSpecialTrainingType
        End Get
        Set(ByVal Value As String)
            ' Assigning Nothing here puts the field back in its starting state; there is no
            ' separate reset method.
            mSpecialTrainingType = Value
        End Set
    End Property
    ''' <summary>
    ''' ScheduledDate is not checked against any other date, such as LetterDate or MeetingDate.
    ''' </summary>
    Public Property ScheduledDate() As String
        Get
            Return mScheduledDate
        End Get
        Set(ByVal Value As String)
            mScheduledDate = Value
        End Set
    End Property
    ''' <summary>
    ''' SystemTrainingFY is free text, and no year range is enforced.
    ''' </summary>
    Public Property SystemTrainingFY() As String
        Get
            Return mSystemTrainingFY
        End Get
        Set(ByVal Value As String)
            mSystemTrainingFY = Value
        End Set
    End Property
    ''' <summary>
    ''' Returned as stored; no 21 days are added on read.
    ''' </summary>
    Public Property CurrentDatePlus21() As String
        Get
            Return mCurrentDatePlus21
        End Get
        Set(ByVal Value As String)
            mCurrentDatePlus21 = Value
        End Set
    End Property
    ''' <summary>
    ''' The stored text is returned as is, so a blank value and "0" are different results to a
    ''' caller.
    ''' </summary>
    Public Property NumberofReplacements() As String
        Get
            Return mNumberofReplacements
        End Get
        Set(ByVal Value As String)
            mNumberofReplacements = Value
        End Set
    End Property
    ''' <summary>
    ''' A caller that wants the old stamp here must read StampID before assigning the new one,
    ''' because StampID's setter overwrites its field without keeping the previous value.
    ''' </summary>
    Public Property PreviousStampID() As String
        Get
            Return mPreviousStampID
        End Get
        Set(ByVal Value As String)
            mPreviousStampID = Value
        End Set
    End Property
    Public Property StampID() As String
        Get
            Return mStampID
        End Get
        Set(ByVal Value As String)
            mStampID = Value
        End Set
    End Property
    ''' <summary>
    ''' StampEffectiveDate, like the other dates, is not parsed on set, so an impossible date such
    ''' as "02/30" is accepted and returned.
    ''' </summary>
    Public Property StampEffectiveDate() As String
        Get
            Return mStampEffectiveDate
        End Get
        Set(ByVal Value As String)
            mStampEffectiveDate = Value
        End Set
    End Property
    ''' <summary>
    ''' With PointsAssessedforVisit at "5" and TotalSanctionPoints at "3", both come back as set;
    ''' nothing stops a total smaller than one visit's points.
    ''' </summary>
    Public Property TotalSanctionPoints() As String
        Get
            Return mTotalSanctionPoints
        End Get
        Set(ByVal Value As String)
            mTotalSanctionPoints = Value
        End Set
    End Property
    Public Property PointsAssessedforVisit() As String
        Get
            Return mPointsAssessedforVisit
        End Get
        Set(ByVal Value As String)
            mPointsAssessedforVisit = Value
        End Set
    End Property
    ''' <summary>
    ''' SanctionList returns the whole text in one piece; splitting it into entries is left to the
    ''' caller.
    ''' </summary>
    Public Property SanctionList() As String
        Get
            Return mSanctionList
        End Get
        Set(ByVal Value As String)
            mSanctionList = Value
        End Set
    End Property
    Public Property VisitingStaffMember() As String
        Get
            Return mVisitingStaffMember
        End Get
        Set(ByVal Value As String)
            mVisitingStaffMember = Value
        End Set
    End Property
    Public Property MonitoringVisitDate() As String
        Get
            Return mMonitoringVisitDate
        End Get
        Set(ByVal Value As String)
            mMonitoringVisitDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns ContractStartDate exactly as set; an empty string and Nothing come back as they went
    ''' in, so consumers must handle both.
    ''' </summary>
    Public Property ContractStartDate() As String
        Get
            Return mContractStartDate
        End Get
        Set(ByVal Value As String)
            mContractStartDate = Value
        End Set
    End Property
    ''' <summary>
    ''' An end date earlier than ContractStartDate is stored and returned without complaint.
    ''' </summary>
    Public Property ContractEndDate() As String
        Get
            Return mContractEndDate
        End Get
        Set(ByVal Value As String)
            mContractEndDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Returned as stored; no 5 days are added on read, and changing
    ''' BankEffectiveDateOfTermination does not update it.
    ''' </summary>
    Public Property BankEffectiveDateOfTerminationPlus5() As String
        Get
            Return mBankEffectiveDateOfTerminationPlus5
        End Get
        Set(ByVal Value As String)
            mBankEffectiveDateOfTerminationPlus5 = Value
        End Set
    End Property
    ''' <summary>
    ''' Set this and BankEffectiveDateOfTerminationPlus5 together; either order works, since neither
    ''' setter reads the other's field.
    ''' </summary>
    Public Property BankEffectiveDateOfTermination() As String
        Get
            Return mBankEffectiveDateOfTermination
        End Get
        Set(ByVal Value As String)
            mBankEffectiveDateOfTermination = Value
        End Set
    End Property
    ''' <summary>
    ''' DateOfTermination is read and written without touching either bank-effective value.
    ''' </summary>
    Public Property DateOfTermination() As String
        Get
            Return mDateOfTermination
        End Get
        Set(ByVal Value As String)
            mDateOfTermination = Value
        End Set
    End Property
    ''' <summary>
    ''' Salutation, first name and last name are separate; nothing here joins them into a full
    ''' name.
    ''' </summary>
    Public Property Salutation() As String
        Get
            Return mSalutation
        End Get
        Set(ByVal Value As String)
            mSalutation = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter does not trim, so a name with a leading space is stored and returned with that
    ''' space.
    ''' </summary>
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored whole; text holding both names stays in FirstName and is not split into
    ''' LastName.
    ''' </summary>
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property
    ''' <summary>
    ''' VAddressLine1 is a separate value and is not returned in place of this one when it is
    ''' Nothing.
    ''' </summary>
    Public Property AddressLine1() As String
        Get
            Return mAddressLine1
        End Get
        Set(ByVal Value As String)
            mAddressLine1 = Value
        End Set
    End Property
    Public Property AddressLine2() As String
        Get
            Return mAddressLine2
        End Get
        Set(ByVal Value As String)
            mAddressLine2 = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal Value As String)
            mTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' File names are kept as plain text, and no path is checked, combined or tested for
    ''' existence here.
    ''' </summary>
    Public Property OutputFileName() As String
        Get
            Return mOutputFileName
        End Get
        Set(ByVal Value As String)
            mOutputFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Reading TemplateFileName returns only the text; it does not open or load the template.
    ''' </summary>
    Public Property TemplateFileName() As String
        Get
            Return mTemplateFileName
        End Get
        Set(ByVal Value As String)
            mTemplateFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Vendor and VendorId are set separately; assigning one leaves the other at its previous
    ''' value, or Nothing if it was never set.
    ''' </summary>
    Public Property Vendor() As String
        Get
            Return mVendor
        End Get
        Set(ByVal Value As String)
            mVendor = Value
        End Set
    End Property

    ''' <summary>
    ''' No current date is filled in when LetterDate is Nothing; the getter returns Nothing.
    ''' </summary>
    Public Property LetterDate() As String
        Get
            Return mLetterDate
        End Get
        Set(ByVal Value As String)
            mLetterDate = Value
        End Set
    End Property
    ''' <summary>
    ''' City is the unprefixed value; VCity is not used in its place when this is Nothing.
    ''' </summary>
    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property
    ''' <summary>
    ''' ST is a separate field from VStateCode; setting one leaves the other unchanged.
    ''' </summary>
    Public Property ST() As String
        Get
            Return mST
        End Get
        Set(ByVal Value As String)
            mST = Value
        End Set
    End Property
    ''' <summary>
    ''' ZipCode gets no format check, so both a five-digit form and a nine-digit form with a hyphen
    ''' are accepted.
    ''' </summary>
    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property
    ''' <summary>
    ''' User has no default; reading it before it is set returns Nothing.
    ''' </summary>
    Public Property User() As String
        Get
            Return mUser
        End Get
        Set(ByVal Value As String)
            mUser = Value
        End Set
    End Property
    ''' <summary>
    ''' Slots are independent. Setting DeniedReason3 while 1 and 2 are Nothing is allowed, so
    ''' consumers cannot assume the filled slots are contiguous.
    ''' </summary>
    Public Property DeniedReason1() As String
        Get
            Return mDeniedReason1
        End Get
        Set(ByVal Value As String)
            mDeniedReason1 = Value
        End Set
    End Property
    Public Property DeniedReason2() As String
        Get
            Return mDeniedReason2
        End Get
        Set(ByVal Value As String)
            mDeniedReason2 = Value
        End Set
    End Property
    Public Property DeniedReason3() As String
        Get
            Return mDeniedReason3
        End Get
        Set(ByVal Value As String)
            mDeniedReason3 = Value
        End Set
    End Property
    Public Property DeniedReason4() As String
        Get
            Return mDeniedReason4
        End Get
        Set(ByVal Value As String)
            mDeniedReason4 = Value
        End Set
    End Property
    ''' <summary>
    ''' DeniedReason5 is the last slot; assigning a new value here replaces the old one rather than
    ''' spilling into another field.
    ''' </summary>
    Public Property DeniedReason5() As String
        Get
            Return mDeniedReason5
        End Get
        Set(ByVal Value As String)
            mDeniedReason5 = Value
        End Set
    End Property
    ''' <summary>
    ''' VAddressLine1 through VZipCode, together with VStateCode further down, make up the
    ''' V-prefixed group; each of these properties reads and writes only its own field.
    ''' </summary>
    Public Property VAddressLine1() As String
        Get
            Return mVAddressLine1
        End Get
        Set(ByVal Value As String)
            mVAddressLine1 = Value
        End Set
    End Property
    Public Property VAddressLine2() As String
        Get
            Return mVAddressLine2
        End Get
        Set(ByVal Value As String)
            mVAddressLine2 = Value
        End Set
    End Property
    Public Property VCity() As String
        Get
            Return mVCity
        End Get
        Set(ByVal Value As String)
            mVCity = Value
        End Set
    End Property
    Public Property VTelephone() As String
        Get
            Return mVTelephone
        End Get
        Set(ByVal Value As String)
            mVTelephone = Value
        End Set
    End Property
    Public Property VZipCode() As String
        Get
            Return mVZipCode
        End Get
        Set(ByVal Value As String)
            mVZipCode = Value
        End Set
    End Property
    ''' <summary>
    ''' The five returned-check slots are never reordered, so a value set in slot 4 stays in slot 4.
    ''' </summary>
    Public Property ReturnedCheck1() As String
        Get
            Return mReturnedCheck1
        End Get
        Set(ByVal Value As String)
            mReturnedCheck1 = Value
        End Set
    End Property
    Public Property ReturnedCheck2() As String
        Get
            Return mReturnedCheck2
        End Get
        Set(ByVal Value As String)
            mReturnedCheck2 = Value
        End Set
    End Property
    Public Property ReturnedCheck3() As String
        Get
            Return mReturnedCheck3
        End Get
        Set(ByVal Value As String)
            mReturnedCheck3 = Value
        End Set
    End Property
    Public Property ReturnedCheck4() As String
        Get
            Return mReturnedCheck4
        End Get
        Set(ByVal Value As String)
            mReturnedCheck4 = Value
        End Set
    End Property
    Public Property ReturnedCheck5() As String
        Get
            Return mReturnedCheck5
        End Get
        Set(ByVal Value As String)
            mReturnedCheck5 = Value
        End Set
    End Property
    ''' <summary>
    ''' PrintedFDTU1 returns its own slot only; reading it never falls back to FirstDateOfUse when
    ''' it is Nothing.
    ''' </summary>
    Public Property PrintedFDTU1() As String
        Get
            Return mPrintedFDTU1
        End Get
        Set(ByVal Value As String)
            mPrintedFDTU1 = Value
        End Set
    End Property
    Public Property PrintedFDTU2() As String
        Get
            Return mPrintedFDTU2
        End Get
        Set(ByVal Value As String)
            mPrintedFDTU2 = Value
        End Set
    End Property
    Public Property PrintedFDTU3() As String
        Get
            Return mPrintedFDTU3
        End Get
        Set(ByVal Value As String)
            mPrintedFDTU3 = Value
        End Set
    End Property
    Public Property PrintedFDTU4() As String
        Get
            Return mPrintedFDTU4
        End Get
        Set(ByVal Value As String)
            mPrintedFDTU4 = Value
        End Set
    End Property
    Public Property PrintedFDTU5() As String
        Get
            Return mPrintedFDTU5
        End Get
        Set(ByVal Value As String)
            mPrintedFDTU5 = Value
        End Set
    End Property
    Public Property FirstDateOfUse() As String
        Get
            Return mFirstDateOfUse
        End Get
        Set(ByVal Value As String)
            mFirstDateOfUse = Value
        End Set
    End Property
    ''' <summary>
    ''' NumberOfChecksWithViolations is not counted from the Violation grid, so it may differ from
    ''' how many check columns actually hold violation text.
    ''' </summary>
    Public Property NumberOfChecksWithViolations() As String
        Get
            Return mNumberOfChecksWithViolations
        End Get
        Set(ByVal Value As String)
            mNumberOfChecksWithViolations = Value
        End Set
    End Property
    ''' <summary>
    ''' The amount is returned as set, with no rounding; "12.505" comes back with all three
    ''' decimals.
    ''' </summary>
    Public Property AmountOfChecks() As String
        Get
            Return mAmountOfChecks
        End Get
        Set(ByVal Value As String)
            mAmountOfChecks = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot numbers are fixed; clearing a slot does not shift later check numbers down.
    ''' </summary>
    Public Property ComplianceBuyCheckNumber1() As String
        Get
            Return mComplianceBuyCheckNumber1
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber1 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber2() As String
        Get
            Return mComplianceBuyCheckNumber2
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber2 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber3() As String
        Get
            Return mComplianceBuyCheckNumber3
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber3 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber4() As String
        Get
            Return mComplianceBuyCheckNumber4
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber4 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber5() As String
        Get
            Return mComplianceBuyCheckNumber5
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber5 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber6() As String
        Get
            Return mComplianceBuyCheckNumber6
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber6 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber7() As String
        Get
            Return mComplianceBuyCheckNumber7
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber7 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber8() As String
        Get
            Return mComplianceBuyCheckNumber8
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber8 = Value
        End Set
    End Property
    Public Property ComplianceBuyCheckNumber9() As String
        Get
            Return mComplianceBuyCheckNumber9
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber9 = Value
        End Set
    End Property
    ''' <summary>
    ''' ComplianceBuyCheckNumber10 is the last slot and shares its number with Violation1Check10 to
    ''' Violation5Check10.
    ''' </summary>
    Public Property ComplianceBuyCheckNumber10() As String
        Get
            Return mComplianceBuyCheckNumber10
        End Get
        Set(ByVal Value As String)
            mComplianceBuyCheckNumber10 = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes touch only this one cell of the 5 by 10 grid; no row or column is
    ''' cleared with it.
    ''' </summary>
    Public Property Violation1Check1() As String
        Get
            Return mViolation1Check1
        End Get
        Set(ByVal Value As String)
            mViolation1Check1 = Value
        End Set
    End Property
    ''' <summary>
    ''' The property name gives the cell directly: Violation2Check1 is violation slot 2 of check
    ''' slot 1, and it has no link to Violation1Check2 even though the same two numbers appear in
    ''' both names.
    ''' </summary>
    Public Property Violation2Check1() As String
        Get
            Return mViolation2Check1
        End Get
        Set(ByVal Value As String)
            mViolation2Check1 = Value
        End Set
    End Property
    Public Property Violation3Check1() As String
        Get
            Return mViolation3Check1
        End Get
        Set(ByVal Value As String)
            mViolation3Check1 = Value
        End Set
    End Property
    Public Property Violation4Check1() As String
        Get
            Return mViolation4Check1
        End Get
        Set(ByVal Value As String)
            mViolation4Check1 = Value
        End Set
    End Property
    Public Property Violation5Check1() As String
        Get
            Return mViolation5Check1
        End Get
        Set(ByVal Value As String)
            mViolation5Check1 = Value
        End Set
    End Property
    ''' <summary>
    ''' Check column 2 starts here; its five violation cells relate to ComplianceBuyCheckNumber2
    ''' only through the shared number in their names.
    ''' </summary>
    Public Property Violation1Check2() As String
        Get
            Return mViolation1Check2
        End Get
        Set(ByVal Value As String)
            mViolation1Check2 = Value
        End Set
    End Property
    Public Property Violation2Check2() As String
        Get
            Return mViolation2Check2
        End Get
        Set(ByVal Value As String)
            mViolation2Check2 = Value
        End Set
    End Property
    Public Property Violation3Check2() As String
        Get
            Return mViolation3Check2
        End Get
        Set(ByVal Value As String)
            mViolation3Check2 = Value
        End Set
    End Property
    Public Property Violation4Check2() As String
        Get
            Return mViolation4Check2
        End Get
        Set(ByVal Value As String)
            mViolation4Check2 = Value
        End Set
    End Property
    Public Property Violation5Check2() As String
        Get
            Return mViolation5Check2
        End Get
        Set(ByVal Value As String)
            mViolation5Check2 = Value
        End Set
    End Property
    Public Property Violation1Check3() As String
        Get
            Return mViolation1Check3
        End Get
        Set(ByVal Value As String)
            mViolation1Check3 = Value
        End Set
    End Property
    Public Property Violation2Check3() As String
        Get
            Return mViolation2Check3
        End Get
        Set(ByVal Value As String)
            mViolation2Check3 = Value
        End Set
    End Property
    Public Property Violation3Check3() As String
        Get
            Return mViolation3Check3
        End Get
        Set(ByVal Value As String)
            mViolation3Check3 = Value
        End Set
    End Property
    Public Property Violation4Check3() As String
        Get
            Return mViolation4Check3
        End Get
        Set(ByVal Value As String)
            mViolation4Check3 = Value
        End Set
    End Property
    Public Property Violation5Check3() As String
        Get
            Return mViolation5Check3
        End Get
        Set(ByVal Value As String)
            mViolation5Check3 = Value
        End Set
    End Property
    Public Property Violation1Check4() As String
        Get
            Return mViolation1Check4
        End Get
        Set(ByVal Value As String)
            mViolation1Check4 = Value
        End Set
    End Property
    Public Property Violation2Check4() As String
        Get
            Return mViolation2Check4
        End Get
        Set(ByVal Value As String)
            mViolation2Check4 = Value
        End Set
    End Property
    Public Property Violation3Check4() As String
        Get
            Return mViolation3Check4
        End Get
        Set(ByVal Value As String)
            mViolation3Check4 = Value
        End Set
    End Property
    Public Property Violation4Check4() As String
        Get
            Return mViolation4Check4
        End Get
        Set(ByVal Value As String)
            mViolation4Check4 = Value
        End Set
    End Property
    Public Property Violation5Check4() As String
        Get
            Return mViolation5Check4
        End Get
        Set(ByVal Value As String)
            mViolation5Check4 = Value
        End Set
    End Property
    Public Property Violation1Check5() As String
        Get
            Return mViolation1Check5
        End Get
        Set(ByVal Value As String)
            mViolation1Check5 = Value
        End Set
    End Property
    Public Property Violation2Check5() As String
        Get
            Return mViolation2Check5
        End Get
        Set(ByVal Value As String)
            mViolation2Check5 = Value
        End Set
    End Property
    Public Property Violation3Check5() As String
        Get
            Return mViolation3Check5
        End Get
        Set(ByVal Value As String)
            mViolation3Check5 = Value
        End Set
    End Property
    Public Property Violation4Check5() As String
        Get
            Return mViolation4Check5
        End Get
        Set(ByVal Value As String)
            mViolation4Check5 = Value
        End Set
    End Property
    Public Property Violation5Check5() As String
        Get
            Return mViolation5Check5
        End Get
        Set(ByVal Value As String)
            mViolation5Check5 = Value
        End Set
    End Property
    Public Property Violation1Check6() As String
        Get
            Return mViolation1Check6
        End Get
        Set(ByVal Value As String)
            mViolation1Check6 = Value
        End Set
    End Property
    Public Property Violation2Check6() As String
        Get
            Return mViolation2Check6
        End Get
        Set(ByVal Value As String)
            mViolation2Check6 = Value
        End Set
    End Property
    Public Property Violation3Check6() As String
        Get
            Return mViolation3Check6
        End Get
        Set(ByVal Value As String)
            mViolation3Check6 = Value
        End Set
    End Property
    Public Property Violation4Check6() As String
        Get
            Return mViolation4Check6
        End Get
        Set(ByVal Value As String)
            mViolation4Check6 = Value
        End Set
    End Property
    Public Property Violation5Check6() As String
        Get
            Return mViolation5Check6
        End Get
        Set(ByVal Value As String)
            mViolation5Check6 = Value
        End Set
    End Property
    Public Property Violation1Check7() As String
        Get
            Return mViolation1Check7
        End Get
        Set(ByVal Value As String)
            mViolation1Check7 = Value
        End Set
    End Property
    Public Property Violation2Check7() As String
        Get
            Return mViolation2Check7
        End Get
        Set(ByVal Value As String)
            mViolation2Check7 = Value
        End Set
    End Property
    Public Property Violation3Check7() As String
        Get
            Return mViolation3Check7
        End Get
        Set(ByVal Value As String)
            mViolation3Check7 = Value
        End Set
    End Property
    Public Property Violation4Check7() As String
        Get
            Return mViolation4Check7
        End Get
        Set(ByVal Value As String)
            mViolation4Check7 = Value
        End Set
    End Property
    Public Property Violation5Check7() As String
        Get
            Return mViolation5Check7
        End Get
        Set(ByVal Value As String)
            mViolation5Check7 = Value
        End Set
    End Property
    ''' <summary>
    ''' Check column 8 follows the earlier columns: five cells, each set on its own.
    ''' </summary>
    Public Property Violation1Check8() As String
        Get
            Return mViolation1Check8
        End Get
        Set(ByVal Value As String)
            mViolation1Check8 = Value
        End Set
    End Property
    Public Property Violation2Check8() As String
        Get
            Return mViolation2Check8
        End Get
        Set(ByVal Value As String)
            mViolation2Check8 = Value
        End Set
    End Property
    Public Property Violation3Check8() As String
        Get
            Return mViolation3Check8
        End Get
        Set(ByVal Value As String)
            mViolation3Check8 = Value
        End Set
    End Property
    Public Property Violation4Check8() As String
        Get
            Return mViolation4Check8
        End Get
        Set(ByVal Value As String)
            mViolation4Check8 = Value
        End Set
    End Property
    Public Property Violation5Check8() As String
        Get
            Return mViolation5Check8
        End Get
        Set(ByVal Value As String)
            mViolation5Check8 = Value
        End Set
    End Property
    Public Property Violation1Check9() As String
        Get
            Return mViolation1Check9
        End Get
        Set(ByVal Value As String)
            mViolation1Check9 = Value
        End Set
    End Property
    Public Property Violation2Check9() As String
        Get
            Return mViolation2Check9
        End Get
        Set(ByVal Value As String)
            mViolation2Check9 = Value
        End Set
    End Property
    Public Property Violation3Check9() As String
        Get
            Return mViolation3Check9
        End Get
        Set(ByVal Value As String)
            mViolation3Check9 = Value
        End Set
    End Property
    Public Property Violation4Check9() As String
        Get
            Return mViolation4Check9
        End Get
        Set(ByVal Value As String)
            mViolation4Check9 = Value
        End Set
    End Property
    Public Property Violation5Check9() As String
        Get
            Return mViolation5Check9
        End Get
        Set(ByVal Value As String)
            mViolation5Check9 = Value
        End Set
    End Property
    ''' <summary>
    ''' Column 10 is the last of the grid; its five cells complete the 50 violation properties.
    ''' </summary>
    Public Property Violation1Check10() As String
        Get
            Return mViolation1Check10
        End Get
        Set(ByVal Value As String)
            mViolation1Check10 = Value
        End Set
    End Property
    Public Property Violation2Check10() As String
        Get
            Return mViolation2Check10
        End Get
        Set(ByVal Value As String)
            mViolation2Check10 = Value
        End Set
    End Property
    Public Property Violation3Check10() As String
        Get
            Return mViolation3Check10
        End Get
        Set(ByVal Value As String)
            mViolation3Check10 = Value
        End Set
    End Property
    Public Property Violation4Check10() As String
        Get
            Return mViolation4Check10
        End Get
        Set(ByVal Value As String)
            mViolation4Check10 = Value
        End Set
    End Property
    ''' <summary>
    ''' Violation5Check10 is the final cell, violation slot 5 of check slot 10.
    ''' </summary>
    Public Property Violation5Check10() As String
        Get
            Return mViolation5Check10
        End Get
        Set(ByVal Value As String)
            mViolation5Check10 = Value
        End Set
    End Property
    ''' <summary>
    ''' MeetingDate has no formatted counterpart; only the time is converted.
    ''' </summary>
    Public Property MeetingDate() As String
        Get
            Return mMeetingDate
        End Get
        Set(ByVal Value As String)
            mMeetingDate = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts any text. Conversion happens only when MeetingTimeFormatted is read,
    ''' and it runs again on each read.
    ''' </summary>
    Public Property MeetingTime() As String
        Get
            Return mMeetingTime
        End Get
        Set(ByVal Value As String)
            ' Because raw text is stored, an unusable time is met only when MeetingTimeFormatted
            ' is read, not when it is assigned.
            mMeetingTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing and whitespace-only times both give String.Empty, so ConvertStringToTime is only
    ''' reached with some non-blank text.
    ''' </summary>
    Public ReadOnly Property MeetingTimeFormatted() As String
        Get
            ' Nothing must be tested first, because calling Trim on Nothing would throw
            ' NullReferenceException.
            If mMeetingTime Is Nothing Then
                ' A time that was never set gives String.Empty rather than Nothing, so callers of
                ' this branch get a usable String without a null check.
                Return String.Empty
            ElseIf mMeetingTime.Trim.Length = 0 Then
                ' Whitespace-only text such as three spaces lands here: Trim gives "", its length
                ' is 0, and String.Empty is returned without calling the converter.
                Return String.Empty
            Else
                ' The untrimmed value is passed on. Only the blank test uses Trim, so
                ' surrounding spaces reach the converter.
                Return Common.Utilities.ConvertStringToTime(mMeetingTime)
            End If
        End Get
    End Property

    ''' <summary>
    ''' VStateCode is returned as set; an empty mST is not used as a fallback, nor is this value
    ''' used in place of mST.
    ''' </summary>
    Public Property VStateCode() As String
        Get
            Return mVStateCode
        End Get
        Set(ByVal Value As String)
            mVStateCode = Value
        End Set
    End Property
    ''' <summary>
    ''' Person is separate from FirstName and LastName; none of them is derived from the others.
    ''' </summary>
    Public Property Person() As String
        Get
            Return mPerson
        End Get
        Set(ByVal Value As String)
            mPerson = Value
        End Set
    End Property
    ''' <summary>
    ''' Email and fax are plain text with no format check.
    ''' </summary>
    Public Property WicContactEmail() As String
        Get
            Return mWicContactEmail
        End Get
        Set(ByVal Value As String)
            mWicContactEmail = Value
        End Set
    End Property
    Public Property FaxNumber() As String
        Get
            ' FaxNumber keeps any punctuation it is given, so callers comparing two fax numbers
            ' must bring them to one form first.
            Return mFaxNumber
        End Get
        Set(ByVal Value As String)
            mFaxNumber = Value
        End Set
    End Property
    ''' <summary>
    ''' VendorId is text, so values like "0012" and "12" stay distinct.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

#End Region

#Region "Base Overrides"
    ''' <summary>
    ''' Left empty. Unlike VendorLetterType, no field mappings are loaded and no field is reset,
    ''' so new items start with every value Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()

    End Sub

    ''' <summary>
    ''' No checks are made; any mix of filled and empty fields is accepted.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region

End Class
