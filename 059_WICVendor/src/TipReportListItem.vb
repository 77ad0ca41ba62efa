' Holds one vendor's report row: flags, counts, dates, money totals and codes, on top of the
' vendor and address columns inherited from VendorAddressReportListItem. The constructor runs the
' base constructor first. InitObject then assigns FieldMappings from TipReportListItemMapping,
' passes that mapping to FieldValues.Load, blanks six inherited vendor and address columns, and
' resets the fields it lists to type defaults or String.Empty. Callers then fill the row through
' the properties. Each property reads or writes one private field and changes no other. Four
' String setters trim their input, and the rest store values exactly as given.
Imports WIC.Vendor.Mapping

''' <summary>
''' One vendor's row in the annual TIP report. The vendor and address columns come from
''' VendorAddressReportListItem.
''' </summary>
Public Class TipReportListItem
   Inherits VendorAddressReportListItem

   ''' <summary>
   ''' An Integer kept apart from the String mVendorType. InitObject resets it to 0, and no range is
   ''' enforced, so any Integer, including a negative one, is kept.
   ''' </summary>
   Private mVendorStoreType As Integer
   ''' <summary>
   ''' Not derived from mNumberOfMonitoringVisits. A row may hold 3 visits with this flag False, or
   ''' the flag True with a count of 0.
   ''' </summary>
   Private mHasPerformedMonitoringVisit As Boolean
   ''' <summary>
   ''' Stored on its own. Nothing in this class derives it from TotalRedemption and
   ''' CountOfRedemptionMonths.
   ''' </summary>
   Private mAverageMonthlyRedemption As Decimal
   ''' <summary>
   ''' Independent of the vendor agreement terminated and expired flags. Nothing in this class sets
   ''' one from another.
   ''' </summary>
   Private mContractNotRenewed As Boolean
   Private mContractDate As Date
   Private mHasTrafficked As Boolean
   Private mHasPerformedAudit As Boolean
   Private mHasPerformedTraining As Boolean

   ''' <summary>
   ''' SanctionIssued and HasStateSanction are separate Booleans as well. A row can carry
   ''' HasStateSanction True while SanctionIssued stays False.
   ''' </summary>
   Private mSanctionIssued As Boolean
   ''' <summary>
   ''' Free text with no length limit or format check in this class. InitObject starts it as
   ''' String.Empty.
   ''' </summary>
   Private mDisqualificationReason As String
   Private mReferredToFSP As Boolean
   Private mHasPerformedComplianceBuy As Boolean
   Private mIsHighRisk As Boolean

   Private mHasOvercharged As Boolean

   ''' <summary>
   ''' Held as a String, so any leading zeros in the supplied value survive. The setter removes only
   ''' outer whitespace, so " 0012 " becomes "0012".
   ''' </summary>
   Private mFSStampAuthorizationNumber As String
   ''' <summary>
   ''' Reads as Date.MinValue after InitObject. Comparing with Date.MinValue, or with Nothing in VB,
   ''' shows an unset value, though an explicit Date.MinValue looks the same.
   ''' </summary>
   Private mAuthorizationDate As Date
   Private mHasSubstitutedFood As Boolean
   Private mHasSubstitutedNonFood As Boolean
   Private mHasOtherViolations As Boolean
   Private mHasStateSanction As Boolean

   Private mContactInitDate As Date  

   ' Added for TIP Report.
   Private mStateCode As String
   ''' <summary>
   ''' Starts as String.Empty. Because the setter trims, values set through the property never carry
   ''' leading or trailing spaces.
   ''' </summary>
   Private mAgencyCode As String

   Private mHasPerformedInteractiveTraining As Boolean

   ''' <summary>
   ''' Not trimmed, and the setter accepts Nothing. After InitObject it reads String.Empty, but a
   ''' later assignment of Nothing makes the getter return Nothing.
   ''' </summary>
   Private mVendorType As String
   Private mTotalRedemption As Decimal
   ''' <summary>
   ''' An Integer with no range check, so 0 or negative month counts are stored as given.
   ''' </summary>
   Private mCountOfRedemptionMonths As Integer
   ''' <summary>
   ''' An Integer, unlike the Short compliance, inventory and review counts. A value such as 40000
   ''' fits here but would overflow those.
   ''' </summary>
   Private mNumberOfMonitoringVisits As Integer
   Private mHasChargedForFoodsNotReceived As Boolean
   ''' <summary>
   ''' The five HasSanction fields below are plain Booleans. No combined "any sanction" value is
   ''' computed in this class, so a reader must check each field itself.
   ''' </summary>
   Private mHasSanctionDisqualification As Boolean
   Private mHasSanctionCivilMoneyPenalty As Boolean
   Private mHasSanctionFine As Boolean
   Private mHasSanctionWarningLetter As Boolean
   Private mHasSanctionOther As Boolean
   Private mHasVendorAgreementTerminated As Boolean
   Private mHasVendorAgreementExpired As Boolean
   Private mDateReferredToFoodStamps As Date

   ''' <summary>
   ''' The lettered high-risk flags are independent Booleans. Neither they nor IsHighRisk set each
   ''' other.
   ''' </summary>
   Private mHasHighRisk_A As Boolean
   Private mHasHighRisk_B As Boolean
   Private mHasHighRisk_C As Boolean
   Private mHasHighRisk_D As Boolean
   Private mHasHighRisk_E As Boolean
   Private mHasHighRisk_F As Boolean
   Private mHasHighRisk_G As Boolean
   Private mHasHighRisk_H As Boolean
   Private mHasHighRisk_I As Boolean
   Private mHasHighRisk_J As Boolean
   Private mHasHighRisk_K As Boolean
   Private mHasHighRisk_L As Boolean
   Private mHasHighRisk_M As Boolean
   Private mHasHighRisk_N As Boolean
   Private mHasHighRisk_O As Boolean
   Private mHasHighRisk_P As Boolean
   Private mHasHighRisk_Q As Boolean
   Private mHasHighRisk_R As Boolean
   Private mHasHighRisk_S As Boolean
   Private mHasHighRisk_T As Boolean
   Private mHasHighRisk_U As Boolean
   Private mHasHighRisk_V As Boolean
   Private mHasHighRisk_W As Boolean
   Private mHasHighRisk_X As Boolean
   ''' <summary>
   ''' Set through a trimming setter. InitObject assigns "" directly, which is the same value as
   ''' String.Empty.
   ''' </summary>
   Private mComplianceInvestigation As String
   ''' <summary>
   ''' These counts are Short. Converting an Integer above 32767 into one raises OverflowException
   ''' before the setter runs.
   ''' </summary>
   Private mNumComplianceBuys As Short
   Private mNumInventoryAudits As Short
   Private mNumAdministrativeReviews As Short

   ''' <summary>
   ''' The ReasonForSanction flags are separate from SanctionIssued and the HasSanction flags, and
   ''' none updates another.
   ''' </summary>
   Private mReasonForSanctionT As Boolean
   Private mReasonForSanctionA As Boolean
   Private mReasonForSanctionI As Boolean
   Private mReasonForSanctionO As Boolean
   Private mReasonForSanctionR As Boolean
   Private mReasonForSanctionF As Boolean
   Private mReasonForSanctionC As Boolean
   ''' <summary>
   ''' Unrelated in this class to mReferredToFSP and mDateReferredToFoodStamps. Each of the three is
   ''' set on its own.
   ''' </summary>
   Private mReasonForSanctionFSP As Boolean
   Private mReasonForSanctionU As Boolean
   Private mReasonForSanctionV As Boolean
   Private mAdministrativeReviews As String
   Private mFromOutsideOfSystem As String

   Public Property HasPerformedInteractiveTraining() As Boolean
      Get
         ' Assigning to the property name sets the getter's return value, the same as a Return
         ' statement. Each getter in this class uses this form.
         HasPerformedInteractiveTraining = mHasPerformedInteractiveTraining
      End Get
      Set(ByVal Value As Boolean)
         mHasPerformedInteractiveTraining = Value
      End Set
   End Property

   Public Property VendorType() As String
      Get
         VendorType = mVendorType
      End Get
      Set(ByVal Value As String)
         ' Stores the value untrimmed, so "Store " keeps its trailing space. Comparisons against
         ' this value must allow for that.
         mVendorType = Value
      End Set
   End Property

   ''' <summary>
   ''' Agency Code pulled from state agency table
   ''' </summary>
   Public Property AgencyCode() As String
      Get
         ' Returns the trimmed text last set, or String.Empty if the setter has not run since
         ' InitObject.
         AgencyCode = mAgencyCode
      End Get
      Set(ByVal Value As String)
         ' Trims the value, so " 01 " is stored as "01". A Nothing value raises
         ' NullReferenceException on Trim, so pass String.Empty for no code.
         mAgencyCode = Value.Trim
      End Set
   End Property

   ''' <summary>
   ''' Total Redemption within a Fiscal Year.
   ''' </summary>
   Public Property TotalRedemption() As Decimal
      Get
         ' Decimal keeps cents exact. The InitObject default of 0 cannot be told apart from a real
         ' zero total.
         TotalRedemption = mTotalRedemption
      End Get
      Set(ByVal Value As Decimal)
         ' No rounding or sign check is done, so a value such as 1234.567 keeps three decimal
         ' places and negative totals are accepted.
         mTotalRedemption = Value
      End Set
   End Property

   ''' <summary>
   ''' Count of Redemption Months within a Fiscal Year.
   ''' </summary>
   Public Property CountOfRedemptionMonths() As Integer
      Get
         ' Dividing TotalRedemption by this gives a per-month figure, e.g. 1,200.00 over 4 months
         ' is 300.00. At the default 0, Decimal division raises DivideByZeroException.
         CountOfRedemptionMonths = mCountOfRedemptionMonths
      End Get
      Set(ByVal Value As Integer)
         ' Any Integer is stored, including 0 and negatives. Code that divides by this count must
         ' check it first.
         mCountOfRedemptionMonths = Value
      End Set
   End Property

   ''' <summary>
   ''' Number of Monitoring Visits.
   ''' </summary>
   Public Property NumberOfMonitoringVisits() As Integer
      Get
         NumberOfMonitoringVisits = mNumberOfMonitoringVisits
      End Get
      Set(ByVal Value As Integer)
         ' Stored as an Integer with no range check. Setting it does not update
         ' HasPerformedMonitoringVisit.
         mNumberOfMonitoringVisits = Value
      End Set
   End Property

   Public Property HasChargedForFoodsNotReceived() As Boolean
      Get
         HasChargedForFoodsNotReceived = mHasChargedForFoodsNotReceived
      End Get
      Set(ByVal Value As Boolean)
         mHasChargedForFoodsNotReceived = Value
      End Set
   End Property

   ''' <summary>
   ''' The sanction kinds are separate flags, so one row may carry several at once.
   ''' </summary>
   Public Property HasSanctionDisqualification() As Boolean
      Get
         HasSanctionDisqualification = mHasSanctionDisqualification
      End Get
      Set(ByVal Value As Boolean)
         ' Setting this leaves SanctionIssued and DisqualificationReason as they were, so those
         ' must be filled separately.
         mHasSanctionDisqualification = Value
      End Set
   End Property

   Public Property HasSanctionCivilMoneyPenalty() As Boolean
      Get
         HasSanctionCivilMoneyPenalty = mHasSanctionCivilMoneyPenalty
      End Get
      Set(ByVal Value As Boolean)
         ' Independent of HasSanctionFine. Nothing here treats a civil money penalty and a fine as
         ' the same case.
         mHasSanctionCivilMoneyPenalty = Value
      End Set
   End Property

   Public Property HasSanctionFine() As Boolean
      Get
         HasSanctionFine = mHasSanctionFine
      End Get
      Set(ByVal Value As Boolean)
         mHasSanctionFine = Value
      End Set
   End Property

   Public Property HasSanctionWarningLetter() As Boolean
      Get
         HasSanctionWarningLetter = mHasSanctionWarningLetter
      End Get
      Set(ByVal Value As Boolean)
         ' Writes only its own field. A warning letter and a disqualification can both be True on
         ' the same row.
         mHasSanctionWarningLetter = Value
      End Set
   End Property

   Public Property HasSanctionOther() As Boolean
      Get
         HasSanctionOther = mHasSanctionOther
      End Get
      Set(ByVal Value As Boolean)
         mHasSanctionOther = Value
      End Set
   End Property

   ''' <summary>
   ''' Terminated and expired are independent flags, and both may be True.
   ''' </summary>
   Public Property HasVendorAgreementTerminated() As Boolean
      Get
         HasVendorAgreementTerminated = mHasVendorAgreementTerminated
      End Get
      Set(ByVal Value As Boolean)
         ' Setting True does not clear HasVendorAgreementExpired, and it does not touch
         ' ContractNotRenewed or ContractDate.
         mHasVendorAgreementTerminated = Value
      End Set
   End Property

   Public Property HasVendorAgreementExpired() As Boolean
      Get
         HasVendorAgreementExpired = mHasVendorAgreementExpired
      End Get
      Set(ByVal Value As Boolean)
         mHasVendorAgreementExpired = Value
      End Set
   End Property

   ''' <summary>
   ''' Date.MinValue when unset. ReferredToFSP is a separate flag and is not kept in step with this
   ''' date.
   ''' </summary>
   Public Property DateReferredToFoodStamps() As Date
      Get
         DateReferredToFoodStamps = mDateReferredToFoodStamps
      End Get
      Set(ByVal Value As Date)
         ' Any Date is accepted. No ordering between this and ContractDate, AuthorizationDate or
         ' ContactInitDate is checked.
         mDateReferredToFoodStamps = Value
      End Set
   End Property

   ''' <summary>
   ''' VendorStoreType is an Integer and VendorType is a String. They are stored separately.
   ''' </summary>
   Public Property VendorStoreType() As Integer
     Get
       VendorStoreType = mVendorStoreType
     End Get
     Set(ByVal Value As Integer)
       mVendorStoreType = Value
     End Set
   End Property
 
   Public Property HasPerformedMonitoringVisit() As Boolean
     Get
       HasPerformedMonitoringVisit = mHasPerformedMonitoringVisit
     End Get
     Set(ByVal Value As Boolean)
       mHasPerformedMonitoringVisit = Value
     End Set
   End Property

   Public Property AverageMonthlyRedemption() As Decimal
     Get
       ' Returns only what was last set. After TotalRedemption = 1,200 and CountOfRedemptionMonths
       ' = 4, this still reads 0 until a caller stores 300 here.
       AverageMonthlyRedemption = mAverageMonthlyRedemption
     End Get
     Set(ByVal Value As Decimal)
       mAverageMonthlyRedemption = Value
     End Set
   End Property

   Public Property ContractNotRenewed() As Boolean
     Get
       ContractNotRenewed = mContractNotRenewed
     End Get
     Set(ByVal Value As Boolean)
       mContractNotRenewed = Value
     End Set
   End Property

   ''' <summary>
   ''' Date.MinValue means no contract date was set.
   ''' </summary>
   Public Property ContractDate() As Date
     Get
       ContractDate = mContractDate
     End Get
     Set(ByVal Value As Date)
       ' Stores any time-of-day part the caller passes. Nothing here truncates the value to a bare
       ' date, so equality tests against a date-only value can fail.
       mContractDate = Value
     End Set
   End Property

   Public Property HasTrafficked() As Boolean
     Get
       HasTrafficked = mHasTrafficked
     End Get
     Set(ByVal Value As Boolean)
       mHasTrafficked = Value
     End Set
   End Property


   Public Property HasPerformedAudit() As Boolean
      Get
         HasPerformedAudit = mHasPerformedAudit
      End Get
      Set(ByVal Value As Boolean)
         ' Nothing in this class sets this from NumInventoryAudits or NumAdministrativeReviews, so
         ' the flag and the counts can disagree.
         mHasPerformedAudit = Value
      End Set
   End Property


   Public Property HasPerformedTraining() As Boolean
      Get
         HasPerformedTraining = mHasPerformedTraining
      End Get
      Set(ByVal Value As Boolean)
         ' HasPerformedTraining and HasPerformedInteractiveTraining are separate flags, and either
         ' may be True without the other.
         mHasPerformedTraining = Value
      End Set
   End Property

   Public Property SanctionIssued() As Boolean
      Get
         SanctionIssued = mSanctionIssued
      End Get
      Set(ByVal Value As Boolean)
         ' Also independent of HasStateSanction. Setting one never changes the other.
         mSanctionIssued = Value
      End Set
   End Property

   ''' <summary>
   ''' Stored as given, with no trim. Nothing is accepted, unlike the trimming setters of this
   ''' class.
   ''' </summary>
   Public Property DisqualificationReason() As String
      Get
         DisqualificationReason = mDisqualificationReason
      End Get
      Set(ByVal Value As String)
         ' Once Nothing is assigned, the getter returns Nothing rather than the String.Empty that
         ' InitObject set, so readers should handle both.
         mDisqualificationReason = Value
      End Set
   End Property

   Public Property ReferredToFSP() As Boolean
      Get
         ReferredToFSP = mReferredToFSP
      End Get
      Set(ByVal Value As Boolean)
         mReferredToFSP = Value
      End Set
   End Property

   Public Property HasPerformedComplianceBuy() As Boolean
      Get
         HasPerformedComplianceBuy = mHasPerformedComplianceBuy
      End Get
      Set(ByVal Value As Boolean)
         ' Independent of NumComplianceBuys. Two buys with this flag False is a storable state.
         mHasPerformedComplianceBuy = Value
      End Set
   End Property

   ''' <summary>
   ''' Stored as given. It is not computed from the lettered high-risk flags.
   ''' </summary>
   Public Property IsHighRisk() As Boolean
      Get
         IsHighRisk = mIsHighRisk
      End Get
      Set(ByVal Value As Boolean)
         mIsHighRisk = Value
      End Set
   End Property

   Public Property HasOvercharged() As Boolean
      Get
         HasOvercharged = mHasOvercharged
      End Get
      Set(ByVal Value As Boolean)
         mHasOvercharged = Value
      End Set
   End Property

   Public Property FSStampAuthorizationNumber() As String
      Get
         FSStampAuthorizationNumber = mFSStampAuthorizationNumber
      End Get
      Set(ByVal Value As String)
         ' Trims the value. A Nothing value raises NullReferenceException.
         mFSStampAuthorizationNumber = Value.Trim
      End Set
   End Property

   Public Property AuthorizationDate() As Date
      Get
         AuthorizationDate = mAuthorizationDate
      End Get
      Set(ByVal Value As Date)
         ' Reads Date.MinValue until set. Nothing links it to FSStampAuthorizationNumber, so
         ' either may be set without the other.
         mAuthorizationDate = Value
      End Set
   End Property

   Public Property ContactInitDate() As Date
     Get
       ContactInitDate = mContactInitDate
     End Get
     Set(ByVal Value As Date)
       ' Like the other Date properties, it stores the value unchanged and treats Date.MinValue as
       ' the unset marker.
       mContactInitDate = Value
     End Set
   End Property

   Public Property StateCode() As String
      Get
         StateCode = mStateCode
      End Get
      Set(ByVal Value As String)
         ' Trims the value. A Nothing value raises NullReferenceException, so pass String.Empty
         ' instead.
         mStateCode = Value.Trim
      End Set
   End Property

  Public Property HasSubstitutedFood() As Boolean
     Get
       HasSubstitutedFood = mHasSubstitutedFood
     End Get
     Set(ByVal Value As Boolean)
       mHasSubstitutedFood = Value
     End Set
   End Property

   Public Property HasSubstitutedNonFood() As Boolean
      Get
         HasSubstitutedNonFood = mHasSubstitutedNonFood
      End Get
      Set(ByVal Value As Boolean)
         mHasSubstitutedNonFood = Value
      End Set
   End Property

   Public Property HasOtherViolations() As Boolean
      Get
         HasOtherViolations = mHasOtherViolations
      End Get
      Set(ByVal Value As Boolean)
         mHasOtherViolations = Value
      End Set
   End Property

   Public Property HasStateSanction() As Boolean
      Get
         HasStateSanction = mHasStateSanction
      End Get
      Set(ByVal Value As Boolean)
         mHasStateSanction = Value
      End Set
   End Property

   Public Property HasHighRisk_A() As Boolean
      Get
         HasHighRisk_A = mHasHighRisk_A
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_A = Value
      End Set
   End Property

   Public Property HasHighRisk_B() As Boolean
      Get
         HasHighRisk_B = mHasHighRisk_B
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_B = Value
      End Set
   End Property

   Public Property HasHighRisk_C() As Boolean
      Get
         HasHighRisk_C = mHasHighRisk_C
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_C = Value
      End Set
   End Property

   Public Property HasHighRisk_D() As Boolean
      Get
         HasHighRisk_D = mHasHighRisk_D
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_D = Value
      End Set
   End Property

   ''' <summary>
   ''' Donating Money for Other Noneligible Foods;.
   ''' </summary>
   Public Property HasHighRisk_E() As Boolean
      Get
         HasHighRisk_E = mHasHighRisk_E
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_E = Value
      End Set
   End Property

   Public Property HasHighRisk_F() As Boolean
      Get
         HasHighRisk_F = mHasHighRisk_F
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_F = Value
      End Set
   End Property
   Public Property HasHighRisk_G() As Boolean
      Get
         HasHighRisk_G = mHasHighRisk_G
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_G = Value
      End Set
   End Property
   Public Property HasHighRisk_H() As Boolean
      Get
         HasHighRisk_H = mHasHighRisk_H
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_H = Value
      End Set
   End Property
   Public Property HasHighRisk_I() As Boolean
      Get
         HasHighRisk_I = mHasHighRisk_I
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_I = Value
      End Set
   End Property
   Public Property HasHighRisk_J() As Boolean
      Get
         HasHighRisk_J = mHasHighRisk_J
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_J = Value
      End Set
   End Property
   Public Property HasHighRisk_K() As Boolean
      Get
         HasHighRisk_K = mHasHighRisk_K
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_K = Value
      End Set
   End Property
   Public Property HasHighRisk_L() As Boolean
      Get
         HasHighRisk_L = mHasHighRisk_L
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_L = Value
      End Set
   End Property
   Public Property HasHighRisk_M() As Boolean
      Get
         HasHighRisk_M = mHasHighRisk_M
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_M = Value
      End Set
   End Property
   Public Property HasHighRisk_N() As Boolean
      Get
         HasHighRisk_N = mHasHighRisk_N
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_N = Value
      End Set
   End Property
   Public Property HasHighRisk_O() As Boolean
      Get
         HasHighRisk_O = mHasHighRisk_O
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_O = Value
      End Set
   End Property

   Public Property HasHighRisk_P() As Boolean
      Get
         HasHighRisk_P = mHasHighRisk_P
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_P = Value
      End Set
   End Property

   Public Property HasHighRisk_Q() As Boolean
      Get
         HasHighRisk_Q = mHasHighRisk_Q
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_Q = Value
      End Set
   End Property

   Public Property HasHighRisk_R() As Boolean
      Get
         HasHighRisk_R = mHasHighRisk_R
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_R = Value
      End Set
   End Property

   Public Property HasHighRisk_S() As Boolean
      Get
         HasHighRisk_S = mHasHighRisk_S
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_S = Value
      End Set
   End Property

   Public Property HasHighRisk_T() As Boolean
      Get
         HasHighRisk_T = mHasHighRisk_T
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_T = Value
      End Set
   End Property

   Public Property HasHighRisk_U() As Boolean
      Get
         HasHighRisk_U = mHasHighRisk_U
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_U = Value
      End Set
   End Property

   Public Property HasHighRisk_V() As Boolean
      Get
         HasHighRisk_V = mHasHighRisk_V
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_V = Value
      End Set
   End Property

   Public Property HasHighRisk_W() As Boolean
      Get
         HasHighRisk_W = mHasHighRisk_W
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_W = Value
      End Set
   End Property

   Public Property HasHighRisk_X() As Boolean
      Get
         HasHighRisk_X = mHasHighRisk_X
      End Get
      Set(ByVal Value As Boolean)
         mHasHighRisk_X = Value
      End Set
   End Property

   Public Property ComplianceInvestigation() As String
      Get
         ' Returns "" after InitObject. Otherwise it returns the trimmed text from the last set.
         ComplianceInvestigation = mComplianceInvestigation
      End Get
      Set(ByVal Value As String)
         ' Trims the value. A Nothing value raises NullReferenceException.
         mComplianceInvestigation = Value.Trim
      End Set
   End Property

   Public Property NumComplianceBuys() As Short
      Get
         NumComplianceBuys = mNumComplianceBuys
      End Get
      Set(ByVal Value As Short)
         ' Accepts any Short, including negatives, because nothing here requires a count of zero
         ' or more.
         mNumComplianceBuys = Value
      End Set
   End Property

   Public Property NumInventoryAudits() As Short
      Get
         NumInventoryAudits = mNumInventoryAudits
      End Get
      Set(ByVal Value As Short)
         mNumInventoryAudits = Value
      End Set
   End Property

   Public Property NumAdministrativeReviews() As Short
      Get
         NumAdministrativeReviews = mNumAdministrativeReviews
      End Get
      Set(ByVal Value As Short)
         ' Independent of the AdministrativeReviews text. Setting the count leaves that String
         ' unchanged.
         mNumAdministrativeReviews = Value
      End Set
   End Property

   Public Property ReasonForSanctionT() As Boolean
      Get
         ReasonForSanctionT = mReasonForSanctionT
      End Get
      Set(ByVal Value As Boolean)
         ' Writes only its own field, so several ReasonForSanction flags may be True on one row at
         ' once.
         mReasonForSanctionT = Value
      End Set
   End Property

   Public Property ReasonForSanctionA() As Boolean
      Get
         ReasonForSanctionA = mReasonForSanctionA
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionA = Value
      End Set
   End Property

   Public Property ReasonForSanctionI() As Boolean
      Get
         ReasonForSanctionI = mReasonForSanctionI
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionI = Value
      End Set
   End Property

   Public Property ReasonForSanctionO() As Boolean
      Get
         ReasonForSanctionO = mReasonForSanctionO
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionO = Value
      End Set
   End Property

   Public Property ReasonForSanctionR() As Boolean
      Get
         ReasonForSanctionR = mReasonForSanctionR
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionR = Value
      End Set
   End Property

   Public Property ReasonForSanctionF() As Boolean
      Get
         ReasonForSanctionF = mReasonForSanctionF
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionF = Value
      End Set
   End Property

   Public Property ReasonForSanctionC() As Boolean
      Get
         ReasonForSanctionC = mReasonForSanctionC
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionC = Value
      End Set
   End Property

   Public Property ReasonForSanctionU() As Boolean
      Get
         ReasonForSanctionU = mReasonForSanctionU
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionU = Value
      End Set
   End Property
   Public Property ReasonForSanctionV() As Boolean
      Get
         ReasonForSanctionV = mReasonForSanctionV
      End Get
      Set(ByVal Value As Boolean)
         mReasonForSanctionV = Value
      End Set
   End Property
   Public Property ReasonForSanctionFSP() As Boolean
      Get
         ReasonForSanctionFSP = mReasonForSanctionFSP
      End Get
      Set(ByVal Value As Boolean)
         ' Writes only this field. ReferredToFSP and DateReferredToFoodStamps keep their values.
         mReasonForSanctionFSP = Value
      End Set
   End Property
   ''' <summary>
   ''' Free text stored as given. It is independent of the NumAdministrativeReviews count.
   ''' </summary>
   Public Property AdministrativeReviews() As String
      Get
         AdministrativeReviews = mAdministrativeReviews
      End Get
      Set(ByVal Value As String)
         mAdministrativeReviews = Value
      End Set
   End Property

   ''' <summary>
   ''' A String, not a Boolean. It is stored as given, without trimming.
   ''' </summary>
   Public Property FromOutsideOfSystem() As String
      Get
         FromOutsideOfSystem = mFromOutsideOfSystem
      End Get
      Set(ByVal Value As String)
         mFromOutsideOfSystem = Value
      End Set
   End Property

   ''' <summary>
   ''' InitObject runs after the base constructor, so its mapping and defaults replace whatever the
   ''' base set.
   ''' </summary>
   Public Sub New()
     MyBase.New()
     InitObject()
   End Sub

   ''' <summary>
   ''' Does not call MyBase.InitObject, so the inherited vendor and address columns are cleared here
   ''' instead.
   ''' </summary>
   Protected Overrides Sub InitObject()
     ' The mapping must be assigned before FieldValues.Load, which takes it as its argument.
     FieldMappings = TipReportListItemMapping.GetMappings
     FieldValues.Load(FieldMappings)
      ' These inherited columns are set through their properties, so any logic in the base setters
      ' runs here. String.Empty keeps them from holding Nothing.
      Me.PhysicalAddress1 = String.Empty
      Me.PhysicalAddress2 = String.Empty
      Me.PhysicalCity = String.Empty
      Me.PhysicalZipCode = String.Empty
      Me.VendorId = String.Empty
      Me.VendorName = String.Empty
      ' Nothing on a value type yields its default: 0, False, 0D, and Date.MinValue for dates. An
      ' unset date therefore reads as Date.MinValue.
      mVendorStoreType = Nothing
      mHasPerformedMonitoringVisit = Nothing
      mAverageMonthlyRedemption = Nothing
      mContractNotRenewed = Nothing
      mContractDate = Nothing
      mHasTrafficked = Nothing
      mHasPerformedAudit = Nothing
      mHasPerformedTraining = Nothing
      mSanctionIssued = Nothing
      ' Strings start as String.Empty, so code reading this row never gets Nothing from them.
      mDisqualificationReason = String.Empty
      mReferredToFSP = Nothing
      mHasPerformedComplianceBuy = Nothing
      mIsHighRisk = Nothing
      mHasOvercharged = Nothing
      ' Set directly to String.Empty rather than through the trimming setter. Going through the
      ' setter would give the same result, since trimming String.Empty returns String.Empty.
      mFSStampAuthorizationNumber = String.Empty
      mAuthorizationDate = Nothing
      mHasSubstitutedFood = Nothing
      mHasSubstitutedNonFood = Nothing
      mHasOtherViolations = Nothing
      mContactInitDate = Nothing
      mStateCode = String.Empty
      mAgencyCode = String.Empty 
      mHasPerformedInteractiveTraining = Nothing
      mVendorType = String.Empty
      mTotalRedemption = Nothing
      mCountOfRedemptionMonths = Nothing
      mNumberOfMonitoringVisits = Nothing
      mHasChargedForFoodsNotReceived = Nothing
      mHasSanctionDisqualification = Nothing
      mHasSanctionCivilMoneyPenalty = Nothing
      mHasSanctionFine = Nothing
      mHasSanctionWarningLetter = Nothing
      mHasSanctionOther = Nothing
      mHasVendorAgreementTerminated = Nothing
      mHasVendorAgreementExpired = Nothing
      mDateReferredToFoodStamps = Nothing

      ' All twenty-four lettered high-risk flags, A through X, are reset here along with
      ' IsHighRisk, so every one of them starts False.
      mHasHighRisk_A = Nothing
      mHasHighRisk_B = Nothing
      mHasHighRisk_C = Nothing

      mHasHighRisk_D = Nothing
      mHasHighRisk_E = Nothing
      mHasHighRisk_F = Nothing

      mHasHighRisk_G = Nothing
      mHasHighRisk_H = Nothing
      mHasHighRisk_I = Nothing

      mHasHighRisk_J = Nothing
      mHasHighRisk_K = Nothing
      mHasHighRisk_L = Nothing

      mHasHighRisk_M = Nothing
      mHasHighRisk_N = Nothing
      mHasHighRisk_O = Nothing
      mHasHighRisk_P = Nothing
      mHasHighRisk_Q = Nothing
      mHasHighRisk_R = Nothing

      mHasHighRisk_S = Nothing
      mHasHighRisk_T = Nothing
      mHasHighRisk_U = Nothing

      mHasHighRisk_V = Nothing
      mHasHighRisk_W = Nothing
     mHasHighRisk_X = Nothing
     ' Assigned directly, which bypasses the trimming setter.
     mComplianceInvestigation = ""

      ' The Short counts are reset with 0 instead of Nothing. For a value type both give the same
      ' value.
      mNumComplianceBuys = 0
      mNumInventoryAudits = 0
      mNumAdministrativeReviews = 0

     ' HasStateSanction and the ReasonForSanction flags are not listed here. They keep the Boolean
     ' default False from construction.
     mAdministrativeReviews = String.Empty
     mFromOutsideOfSystem = String.Empty
 End Sub

   ''' <summary>
   ''' Verify performs no checks, so any combination of values is accepted.
   ''' </summary>
   Public Overrides Sub Verify()
   End Sub

End Class
