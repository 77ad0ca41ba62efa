Imports WIC.Participant.ParticipantUtils
Imports System.IO
Imports System.Text
Imports WIC.Common.Enums
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments

''' <summary>
''' Base class for benefit validation. Subclasses can override HandleException to surface problems
''' and GetCalcinput to supply calculator input; the base versions of both are minimal.
''' </summary>
Public Class BenefitvalidatorBase

    ''' <summary>
    ''' Result of IsValidBenefitsPeriod. In DetermineBenefits, ibrIsValidBenefit and
    ''' ibrIsValidBenefitWithWarning both lead to an issuance, ibrDuplicateBenefitDates skips just
    ''' that set, and every other value stops the member's remaining sets.
    ''' </summary>
    Public Enum InvalidBenefitReason
        ibrIsValidBenefit
        ibrMissingFoodPrescription
        ibrAllBenefitsAlreadyIssued
        ibrFBF6monthOldNotDueBenefitsYet
        ibrInfantGettingMoreThanMaxFormula
        ibrDuplicateBenefitDates
        ibrIsValidBenefitWithWarning
        ibrCannotHaveCheck
    End Enum

    ''' <summary>
    ''' Collects every message raised while processing, for all households of the batch. Nothing in
    ''' this class clears it, so one instance's list spans the whole ProcessData run and is read
    ''' afterwards by PostProcess.
    ''' </summary>
    Public ErrorList As New List(Of Output)
    ''' <summary>
    ''' Per-member results keyed by StateWicId, filled at the end of DetermineBenefits with
    ''' Dictionary.Add. Adding a key that is already present throws, so each StateWicId can be
    ''' processed only once per instance; in ProcessData that exception is caught and reported for
    ''' the household.
    ''' </summary>
    Public Checks As New Dictionary(Of String, CheckInfo)
    ''' <summary>
    ''' Checked by ProcessData right after each ProgressValue event, so a handler that sets it stops
    ''' the run before the next household is worked on. Households finished earlier keep their
    ''' results.
    ''' </summary>
    Public Cancel As Boolean = False

    Public Enum AgeTypeEnum
        atYear
        atMonth
        atDays
    End Enum

    ''' <summary>
    ''' Severity stored on each Output. PostProcess gives special treatment only to Unfixable
    ''' messages: with check number 0 and no possible checks, they hide the member's row.
    ''' </summary>
    Public Enum EnumErrorLevel
        None
        Warning
        Fixable
        Unfixable
    End Enum

    ''' <summary>
    ''' One message about one member, tagged with the check number that was current when it was
    ''' raised.
    ''' </summary>
    Public Class Output
        Public Statewicid As String
        Public ErrorMsg As String
        Public CheckNumber As Integer
        Public ErrorLevel As EnumErrorLevel

        ''' <summary>
        ''' get a calculated hash for hiding uniquie rows due to multicheck grouping
        ''' </summary>
        Public Function getHash() As String
            Dim bytes As Byte()
            Dim md5 As System.Security.Cryptography.MD5
            ' The hash key uses only the member id and the message text, not CheckNumber or
            ' ErrorLevel. The same text raised for the same member at several check numbers
            ' therefore yields one hash, and PostProcess shows it only once.
            Dim key As String = Me.Statewicid & Me.ErrorMsg
            md5 = System.Security.Cryptography.MD5.Create()
            bytes = md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(key))
            md5.Dispose()
            Dim code As String = Convert.ToBase64String(bytes)
            Return code
        End Function
    End Class

    ''' <summary>
    ''' Summary of one member's outcome. NumberOfPossibleChecks is the count of outstanding
    ''' candidate sets, and Checks holds the date ranges actually issued; PostProcess compares the
    ''' two to set the Ready flag.
    ''' </summary>
    Public Class CheckInfo
        Public StateWicId As String
        Public SuggestedCutoffDate As Date
        Public NumberOfPossibleChecks As Integer
        Public Checks As New List(Of CheckDates)
    End Class

    ''' <summary>
    ''' Date range of one issued set: printed first date to use, first date to use and last date to
    ''' use. PostProcess treats a set whose PFDTU differs from its FDTU as a separate first column.
    ''' </summary>
    Public Class CheckDates
        Public PFDTU As Date
        Public FDTU As Date
        Public LDTU As Date
        Public Sub New(ByVal PFDTU As Date, ByVal FDTU As Date, ByVal LDTU As Date)
            Me.PFDTU = PFDTU
            Me.FDTU = FDTU
            Me.LDTU = LDTU
        End Sub
    End Class

    Public Class BatchHH
        Public HouseholdID As String
        Public Members As New List(Of BatchMember)
        ''' <summary>
        ''' Linear search that returns the first member with a matching id, or Nothing when there is
        ''' none.
        ''' </summary>
        Public Function GetMember(ByVal StateWicID As String) As BatchMember
            For Each m As BatchMember In Members
                If m.StatewicID = StateWicID Then Return m
            Next
            Return Nothing
        End Function
    End Class

    Public Class BatchMember
        Public StatewicID As String
        Public CheckCount As Integer = 0
    End Class
    Protected mErrorHashList As New List(Of String)
    Protected mLocalReferenceData As WIC.LocalCache.LocalReferenceData
    ''' <summary>
    ''' Tags each AddError. ProcessData resets it to 0 per household, so qualification checks and
    ''' the first-set pass in DetermineBenefits log with 0. The follow-on pass sets it to 1 per
    ''' member and increments it for each generated set. PostProcess relies on 0 to find members who
    ''' failed before any set was built.
    ''' </summary>
    Protected mCheckNumber As Integer = 0
    ''' <summary>
    ''' mPrintedFDTU, mFDTU and mLDTU hold the period currently under test. DetermineBenefits copies
    ''' a set's dates into them before each IsValidBenefitsPeriod call, and DetermineBenefitsPeriod
    ''' passes them to the benefit-date calculator, so their values carry over between calls.
    ''' </summary>
    Protected mPrintedFDTU As Date
    Protected mFDTU As Date
    Protected mLDTU As Date
    ''' <summary>
    ''' Overwritten by HasValidAgeCategoryRelatedPrescription, IsValidBenefitsPeriod and
    ''' HasValidPrescription during validation. CheckRXEndDate and the issuance step in
    ''' DetermineBenefits use whatever prescription the most recent of those calls left here.
    ''' </summary>
    Protected mSelectedFoodPrescription As FoodPrescription
    Protected mResourceManager As New ResourceManager
    Protected mIssuanceType As IssuanceTypeEnum
    Protected mMailed As Boolean
    ''' <summary>
    ''' Set True by LoadHHIssuanceInfo when the household has an issued set with a valid LDTU after
    ''' today. In CycleAdjust this makes the target LDTU come from those issued sets, unless manual
    ''' cycle adjust is allowed.
    ''' </summary>
    Protected mHouseholdHasPendingIssuancesToAlignTo As Boolean = False
    Protected mAgeCategories As AgeCategories
    Protected mSuggestedCutoffDate As Date
    Protected mFoodInfo As New FoodInfo
    ''' <summary>
    ''' Reset to False at the start of every addItemsToHHIssuedFiSetListItems call. After
    ''' LoadHHIssuanceInfo it therefore reflects only the last member passed in, and
    ''' GetQualifiedMembers reads it with that meaning.
    ''' </summary>
    Protected mHasVoidedFoodInstruments As Boolean = False
    ''' <summary>
    ''' Copied from the benefit-date calculator after each DetermineBenefitsPeriod call. When it is
    ''' True, DetermineBenefits clears the member list and returns it empty.
    ''' </summary>
    Protected mCancelIssuance As Boolean
    Protected mFoodItemDistributor As FoodItemDistributor
    ''' <summary>
    ''' Set True by LoadHHIssuanceInfo when no issued set has an FDTU after today. It turns off the
    ''' automatic alignment target at the top of CycleAdjust.
    ''' </summary>
    Protected mCanManuallyCycleAdjust As Boolean = False

    Protected mHHIssuedFiSetListItems As New FoodInstrumentSetListItems ' collects ALL the instrument sets being issued currently and previously issued to the HH members
    Protected mPossibleFISetListItems As New FoodInstrumentSetListItems ' collects ONLY possible issued sets for this issuance
    ''' <summary>
    ''' Start and end of the window that CycleAdjust aligns to. It is a field, so its dates stay
    ''' after CycleAdjust returns and are not reset between households here.
    ''' </summary>
    Protected mCycleAdjustRange As New FoodInstrumentSetListItems.DateRange

    'DistributionRules
    Protected Const RULE1 As String = "1"
    Protected Const RULE2 As String = "2"
    Protected Const RULE3 As String = "3"
    Protected Const RULE4 As String = "4"
    Protected Const RULE5 As String = "5"
    ''' <summary>
    ''' Issuance frequency codes compared with MemberIssuance.IssuanceFrequency.
    ''' GetAdditionalSetCount maps them to 0, 1 and 2 extra sets.
    ''' </summary>
    Protected Const MONTHLY As String = "M"
    Protected Const BIMONTHLY As String = "B"
    Protected Const TRIMONTHLY As String = "T"

    ''' <summary>
    ''' Compared with MemberIssuance.ReasonRemovedCode to choose the waiting-list deletion message.
    ''' </summary>
    Protected Const REASONDELETED As String = "1"

    ''' <summary>
    ''' Raised once per household before that household is processed, with a 1-based counter and the
    ''' household count.
    ''' </summary>
    Public Event ProgressValue(ByVal Ctr As Integer, ByVal Total As Integer)

    ''' <summary>
    ''' The BR_ fields are snapshots taken once in the constructor through InitializeBusinessRules.
    ''' A few places read BusinessRules.GetBenefitsStartOnFirstDayOfMonth directly instead, so those
    ''' see the live rule value.
    ''' </summary>
    Protected BR_GetAllowFutureBenefitsWithinDays As Integer
    Protected BR_GetMinimumEducationContactsCount As Integer
    Protected BR_GetCreateInitialMonthToMonthBenefit As Boolean
    Protected BR_GetBenefitsStartOnFirstDayOfMonth As Boolean
    Protected BR_GetMaxDaysHalfPackageForInfant As Integer
    Protected BR_GetMaxDaysThreeQuarterPackageForInfant As Integer
    Protected BR_GetMaxDaysQuarterPackageForChild As Integer
    Protected BR_GetMaxDaysHalfPackageForChild As Integer
    Protected BR_GetMaxDaysThreeQuarterPackageForChild As Integer
    Protected BR_GetMaxDaysQuarterPackageForPregnant As Integer
    Protected BR_GetMaxDaysHalfPackageForPregnant As Integer
    Protected BR_GetMaxDaysThreeQuarterPackageForPregnant As Integer
    Protected BR_GetMaxDaysQuarterPackageForBreastfeeding As Integer
    Protected BR_GetMaxDaysHalfPackageForBreastfeeding As Integer
    Protected BR_GetMaxDaysThreeQuarterPackageForBreastfeeding As Integer
    Protected BR_GetMaxDaysQuarterPackageForNonBreastfeeding As Integer
    Protected BR_GetMaxDaysHalfPackageForNonBreastfeeding As Integer
    Protected BR_GetMaxDaysThreeQuarterPackageForNonBreastfeeding As Integer
    Protected BR_GetVouchersPerPeriod As Integer
    Protected BR_GetSuggestLastBenefitForChildren As Boolean
    Protected BR_GetBWIssuanceLimit As Integer
    Protected BR_RequiresBWNote As Boolean
    Protected BR_GetPendingResidencyProofValue As String

    ''' <summary>
    ''' The reference-data cache must exist before InitializeBusinessRules runs, because
    ''' GetIssuanceFrequency and the age-category lookup use it later.
    ''' </summary>
    Public Sub New()
        mLocalReferenceData = New LocalReferenceData()
        InitializeBusinessRules()
    End Sub

    ''' <summary>
    ''' Does nothing in the base class, so exceptions reported here are dropped unless a subclass
    ''' overrides it. Exceptions from ProcessData arrive with an "HHID" entry in Data naming the
    ''' household.
    ''' </summary>
    Public Overridable Sub HandleException(ByVal Ex As Exception)
    End Sub

    ''' <summary>
    ''' Message overload. The base version ignores the message; callers such as
    ''' HasValidAgeCategoryRelatedPrescription and DistributeAcrossPurchaseSizes carry on after
    ''' calling it.
    ''' </summary>
    Public Overridable Sub HandleException(ByVal Msg As String)
    End Sub

    ''' <summary>
    ''' Copies every business rule this class reads into its BR_ field, so the validation methods do
    ''' not query BusinessRules repeatedly.
    ''' </summary>
    Protected Sub InitializeBusinessRules()
        BR_GetMinimumEducationContactsCount = BusinessRules.GetMinimumEducationContactsCount()
        BR_GetAllowFutureBenefitsWithinDays = BusinessRules.GetAllowFutureBenefitsWithinDays()
        BR_GetCreateInitialMonthToMonthBenefit = BusinessRules.GetCreateInitialMonthToMonthBenefit
        BR_GetBenefitsStartOnFirstDayOfMonth = BusinessRules.GetBenefitsStartOnFirstDayOfMonth
        BR_GetMaxDaysHalfPackageForInfant = BusinessRules.GetMaxDaysHalfPackageForInfant()
        BR_GetMaxDaysThreeQuarterPackageForInfant = BusinessRules.GetMaxDaysThreeQuarterPackageForInfant()
        BR_GetMaxDaysQuarterPackageForChild = BusinessRules.GetMaxDaysQuarterPackageForChild()
        BR_GetMaxDaysHalfPackageForChild = BusinessRules.GetMaxDaysHalfPackageForChild()
        BR_GetMaxDaysThreeQuarterPackageForChild = BusinessRules.GetMaxDaysThreeQuarterPackageForChild()
        BR_GetMaxDaysQuarterPackageForPregnant = BusinessRules.GetMaxDaysQuarterPackageForPregnant()
        BR_GetMaxDaysHalfPackageForPregnant = BusinessRules.GetMaxDaysHalfPackageForPregnant()
        BR_GetMaxDaysThreeQuarterPackageForPregnant = BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant()
        BR_GetMaxDaysQuarterPackageForBreastfeeding = BusinessRules.GetMaxDaysQuarterPackageForBreastfeeding()
        BR_GetMaxDaysHalfPackageForBreastfeeding = BusinessRules.GetMaxDaysHalfPackageForBreastfeeding()
        BR_GetMaxDaysThreeQuarterPackageForBreastfeeding = BusinessRules.GetMaxDaysThreeQuarterPackageForBreastfeeding()
        BR_GetMaxDaysQuarterPackageForNonBreastfeeding = BusinessRules.GetMaxDaysQuarterPackageForNonBreastfeeding()
        BR_GetMaxDaysHalfPackageForNonBreastfeeding = BusinessRules.GetMaxDaysHalfPackageForNonBreastfeeding()
        BR_GetMaxDaysThreeQuarterPackageForNonBreastfeeding = BusinessRules.GetMaxDaysThreeQuarterPackageForNonBreastfeeding()
        BR_GetVouchersPerPeriod = BusinessRules.GetVouchersPerPeriod()
        BR_GetSuggestLastBenefitForChildren = BusinessRules.GetSuggestLastBenefitForChildren()
        BR_GetBWIssuanceLimit = BusinessRules.GetBWIssuanceLimit()
        BR_RequiresBWNote = BusinessRules.RequiresBWNote
        BR_GetPendingResidencyProofValue = BusinessRules.GetPendingResidencyProofValue
    End Sub

    ''' <summary>
    ''' Batch entry point. It splits the input into households, qualifies each household's members
    ''' and runs DetermineBenefits with no alignment date, so CycleAdjust chooses its own target.
    ''' AgencyId and ClinicId are not read here.
    ''' </summary>
    Public Sub ProcessData(ByVal MemberIssuances As MemberIssuanceList, ByVal AgencyId As String, ByVal ClinicId As String)
        Dim HHIDCtr As Integer
        ' Each household's members keep the order in which they appear in MemberIssuances.
        Dim batchHHs As New Dictionary(Of String, MemberIssuanceList)

        For Each mi As MemberIssuance In MemberIssuances
            If Not batchHHs.ContainsKey(mi.HouseholdId) Then
                batchHHs.Add(mi.HouseholdId, New MemberIssuanceList)
            End If
            batchHHs(mi.HouseholdId).Add(mi)
        Next

        HHIDCtr = 0
        For Each key As String In batchHHs.Keys
            Try
                ' Restarting the check number per household means qualification and first-set
                ' errors of this household are logged as check 0.
                mCheckNumber = 0
                HHIDCtr += 1
                RaiseEvent ProgressValue(HHIDCtr, batchHHs.Keys.Count)
                ' The progress event fires before the cancel test, so a cancel requested from the
                ' handler skips the household just reported.
                If Cancel Then Exit Sub
                Dim household = batchHHs(key)
                ' GetQualifiedMembers returns every member it is given, flagged through
                ' CanAvailBenefits, so Count is zero only when the household had no members.
                household = GetQualifiedMembers(household)
                If household.Count > 0 Then
                    DetermineBenefits(household, Nothing, True)
                End If
            Catch ex As Exception
                Dim errormsg As String = "Error for HouseholdID {0}."
                errormsg = String.Format(errormsg, key)
                ex.Data.Add("HHID", errormsg)
                HandleException(ex)
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Copies the results of ProcessData onto the batch rows: the suggested cutoff, up to four set
    ''' date ranges, a Ready flag, the de-duplicated issue messages, and removal of rows for members
    ''' who cannot be issued anything. It must run after ProcessData, since it reads Checks and
    ''' ErrorList.
    ''' </summary>
    Public Sub PostProcess(ByRef NewTable As WIC.Participant.ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchDataTable)
        Dim HIDELIST As New List(Of String)
        Dim HIDEROW As Boolean
        Dim possiblechecks As Integer
        Dim msg As Output
        Dim tracker As Integer
        Dim thiscalc As CheckInfo
        For Each row As WIC.Participant.ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchRow In NewTable.Rows
            possiblechecks = 0

            ' Members with no CheckInfo, for example because their household threw, are marked "N"
            ' further down and get no dates.
            If Checks.ContainsKey(row.StateWicId) Then
                thiscalc = Checks(row.StateWicId)
                possiblechecks = thiscalc.NumberOfPossibleChecks
                row.SuggestedCuttoffDate = Format(thiscalc.SuggestedCutoffDate, "yyyy-MM-dd")

                tracker = 0
                ' The first issued set goes into column 1 only when it looks partial, meaning its
                ' PFDTU differs from its FDTU or its LDTU is not one day short of a month after
                ' the PFDTU. Example: PFDTU and FDTU on the 1st and LDTU on the last day of that
                ' month give PFDTU plus one month minus one day equal to LDTU, so the set is not
                ' partial and goes into column 2.
                If thiscalc.Checks.Count > 0 Then
                    Dim SkipValue As Boolean = False
                    If thiscalc.Checks(0).PFDTU <> thiscalc.Checks(0).FDTU Then
                        SkipValue = True
                    Else
                        Dim nextPfdtu As Date = thiscalc.Checks(0).PFDTU.AddMonths(1)
                        If nextPfdtu.AddDays(-1) <> thiscalc.Checks(0).LDTU Then
                            SkipValue = True
                        End If
                    End If
                    If SkipValue Then
                        row.PFDTU1 = Format(thiscalc.Checks(tracker).PFDTU, "yyyy-MM-dd")
                        row.FDTU1 = Format(thiscalc.Checks(tracker).FDTU, "yyyy-MM-dd")
                        row.LDTU1 = Format(thiscalc.Checks(tracker).LDTU, "yyyy-MM-dd")
                        tracker += 1
                    End If
                End If

                ' Sets after the optional first column fill columns 2, 3 and 4 in order. Sets
                ' beyond those slots are not written to the row.
                If thiscalc.Checks.Count > tracker Then
                    row.FDTU2 = Format(thiscalc.Checks(tracker).FDTU, "yyyy-MM-dd")
                    row.LDTU2 = Format(thiscalc.Checks(tracker).LDTU, "yyyy-MM-dd")
                    tracker += 1
                End If

                If thiscalc.Checks.Count > tracker Then
                    row.FDTU3 = Format(thiscalc.Checks(tracker).FDTU, "yyyy-MM-dd")
                    row.LDTU3 = Format(thiscalc.Checks(tracker).LDTU, "yyyy-MM-dd")
                    tracker += 1
                End If

                If thiscalc.Checks.Count > tracker Then
                    row.FDTU4 = Format(thiscalc.Checks(tracker).FDTU, "yyyy-MM-dd")
                    row.LDTU4 = Format(thiscalc.Checks(tracker).LDTU, "yyyy-MM-dd")
                    tracker += 1
                End If
                ' "N" means no set was issued, "A" means every possible set was issued, and "S"
                ' means only some were.
                If thiscalc.Checks.Count = 0 Then
                    row.Ready = "N"
                ElseIf thiscalc.NumberOfPossibleChecks = thiscalc.Checks.Count Then
                    row.Ready = "A"
                Else
                    row.Ready = "S"
                End If
            Else
                row.Ready = "N"
            End If

            ' Distinct check numbers carrying Unfixable messages for this member.
            Dim unfixableChecks As New List(Of Integer)
            For Each msg In ErrorList
                If msg.Statewicid = row.StateWicId Then
                    If msg.ErrorLevel = EnumErrorLevel.Unfixable Then
                        If Not unfixableChecks.Contains(msg.CheckNumber) Then
                            unfixableChecks.Add(msg.CheckNumber)
                        End If
                    End If
                End If
            Next
            HIDEROW = False
            ' The row is hidden only when an Unfixable message was raised at check 0, which
            ' happens during qualification or first-set validation, and the member had no possible
            ' checks at all.
            If unfixableChecks.Contains(0) And possiblechecks = 0 Then HIDEROW = True
            If HIDEROW Then
                HIDELIST.Add(row.StateWicId)
                row.Issues = row.Issues & "HIDEROW"
            End If
        Next

        Dim HashedMsgs As New List(Of String)

        ' Messages are appended in ErrorList order, each prefixed with a bullet. HashedMsgs spans
        ' all rows, so a repeated member-and-text pair is shown once. Messages for ids not in the
        ' table are skipped because FindByStateWicId returns Nothing for them.
        For Each msg In ErrorList
            Dim row = NewTable.FindByStateWicId(msg.Statewicid)
            If row IsNot Nothing Then
                If Not HashedMsgs.Contains(msg.getHash) Then
                    row.Issues = row.Issues & "•" & msg.ErrorMsg
                    HashedMsgs.Add(msg.getHash)
                End If
            End If
        Next

        ' Rows are removed only after both loops above have finished, so the For Each over
        ' NewTable.Rows is never run over a collection being changed, and message lookups can
        ' still find the hidden rows.
        For Each item As String In HIDELIST
            Dim row = NewTable.FindByStateWicId(item)
            NewTable.Rows.Remove(row)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the household's issued-set list from every member and derives two flags from it. It
    ''' must run before the per-member checks in GetQualifiedMembers and before DetermineBenefits,
    ''' both of which read mHHIssuedFiSetListItems.
    ''' </summary>
    Protected Sub LoadHHIssuanceInfo(ByVal householdMembers As MemberIssuanceList)
        Dim FDTU As Date
        Dim LDTU As Date

        ' Cleared first so sets from the previous household do not leak into this one.
        mHHIssuedFiSetListItems.Clear()

        For Each mi As MemberIssuance In householdMembers
            addItemsToHHIssuedFiSetListItems(mi)
        Next

        ' A default date (Nothing) coming back from these lookups is treated as none found by the
        ' comparisons below.
        LDTU = mHHIssuedFiSetListItems.GetEarliestValidLDTUAfterGivenDate(Date.Today, "")
        FDTU = mHHIssuedFiSetListItems.GetEarliestFDTUAfterGivenDate(Date.Today, "")

        ' A real LDTU after today means the household has pending sets that new sets should line
        ' up with.
        If LDTU > Nothing Then
            mHouseholdHasPendingIssuancesToAlignTo = True
        End If

        ' No FDTU after today means no issued set starts in the future, so the target LDTU does
        ' not have to come from issued sets.
        If FDTU <= Nothing Then
            mCanManuallyCycleAdjust = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the earliest SpecialRxEndDate among the prescription's items. When the prescription
    ''' is Nothing or no item has such a date, it returns Date.MaxValue, which callers can treat as
    ''' no limit.
    ''' </summary>
    Protected Function CalculateFirstFoodEndDate(ByVal ForRX As FoodPrescription) As Date

        Dim EarliestSpecialRXEndDate As Date = Date.MaxValue
        If Not ForRX Is Nothing Then

            For Each rxItem As FoodPrescriptionItem In ForRX.FoodPrescriptionItems
                If rxItem.SpecialRxEndDate <> Nothing Then
                    If rxItem.SpecialRxEndDate < EarliestSpecialRXEndDate Then
                        EarliestSpecialRXEndDate = rxItem.SpecialRxEndDate
                    End If

                End If
            Next
        End If
        Return EarliestSpecialRXEndDate

    End Function

    ''' <summary>
    ''' Appends without any checks. Duplicate messages are collapsed only at display time in
    ''' PostProcess.
    ''' </summary>
    Protected Sub AddError(ByVal StateWicID As String, ByVal Msg As String, ByVal CheckNumber As Integer, ByVal ErrorLevel As EnumErrorLevel)

        Dim err As New Output
        err.Statewicid = StateWicID
        err.ErrorMsg = Msg
        err.CheckNumber = CheckNumber
        err.ErrorLevel = ErrorLevel
        ErrorList.Add(err)

    End Sub

    ''' <summary>
    ''' Returns True when any prescription item is inactive, not yet effective on the printed FDTU,
    ''' or expired before it. All items are checked, so every offending item gets its own Fixable
    ''' message for the given check number. FDTU and LDTU appear only in the message text.
    ''' </summary>
    Protected Function CheckFoodItemsActiveAndExpired(ByRef foodPrescription As FoodPrescription, ByRef memberissuance As MemberIssuance, ByVal printedfdtu As Date, ByVal FDTU As Date, ByVal LDTU As Date) As Boolean

        Dim returnValue As Boolean = False

        For Each rxItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems

            Dim foodItem As FoodItem = mFoodInfo.GetFoodItem(rxItem.FoodItemId)

            ' An inactive item is reported without its dates being checked; only active items
            ' reach the effective and expiration tests.
            If foodItem.IsActive = False Then
                Dim msg As String = "Food prescription contains inactive food item """ & foodItem.Description & " - (" & CStr(foodItem.FoodItemId) & ")"" for benefit set " & FDTU.ToString("MM/dd/yyyy") & " - " & LDTU.ToString("MM/dd/yyyy") & "."
                AddError(memberissuance.StateWicId, msg, mCheckNumber, EnumErrorLevel.Fixable)
                returnValue = True
            Else
                ' The dates are compared with the printed FDTU, not the FDTU, so an item that
                ' expires after the printed FDTU passes even if it expires before LDTU.
                If foodItem.EffectiveDate > printedfdtu Then
                    Dim msg As String = "Food prescription contains food item """ & foodItem.Description & " - (" & CStr(foodItem.FoodItemId) & ")"" which isn’t effective until " & foodItem.EffectiveDate.ToString("MM/dd/yyyy") & " for benefit set " & FDTU.ToString("MM/dd/yyyy") & " - " & LDTU.ToString("MM/dd/yyyy") & "."
                    AddError(memberissuance.StateWicId, msg, mCheckNumber, EnumErrorLevel.Fixable)
                    returnValue = True
                ElseIf foodItem.ExpirationDate < printedfdtu Then
                    Dim msg As String
                    ' The wording depends on today's date with the time stripped. Example: an item
                    ' that expires on the 10th, checked against a printed FDTU of the 15th, reads
                    ' "expires on" when today is the 5th and "expired on" when today is the 12th.
                    If foodItem.ExpirationDate > CDate(Now.ToShortDateString) Then
                        msg = "Food prescription contains food item """ & foodItem.Description & " - (" & CStr(foodItem.FoodItemId) & ")"" which expires on " & foodItem.ExpirationDate.ToString("MM/dd/yyyy") & " for benefit set " & FDTU.ToString("MM/dd/yyyy") & " - " & LDTU.ToString("MM/dd/yyyy") & "."
                    Else
                        msg = "Food prescription contains food item """ & foodItem.Description & " - (" & CStr(foodItem.FoodItemId) & ")"" which expired on " & foodItem.ExpirationDate.ToString("MM/dd/yyyy") & " for benefit set " & FDTU.ToString("MM/dd/yyyy") & " - " & LDTU.ToString("MM/dd/yyyy") & "."
                    End If
                    AddError(memberissuance.StateWicId, msg, mCheckNumber, EnumErrorLevel.Fixable)
                    returnValue = True
                End If
            End If
        Next

        Return returnValue

    End Function

    ''' <summary>
    ''' Flags each member with CanAvailBenefits and logs the reasons for any refusal, then returns
    ''' every member, eligible or not, so later steps can still report on them. The household's
    ''' issued sets are loaded first because the future-benefit test reads them.
    ''' </summary>
    Protected Function GetQualifiedMembers(ByVal householdMembers As MemberIssuanceList) As MemberIssuanceList
        Dim QualifiedMembers As New MemberIssuanceList
        Dim CanAvailBenefits As Boolean = True
        Dim Msg As String
        ' Fills mHHIssuedFiSetListItems and the household flags before the loop uses them.
        LoadHHIssuanceInfo(householdMembers)

        For Each mi As MemberIssuance In householdMembers

            CanAvailBenefits = True
            Dim MarkedAsTerminated As Boolean = False
            'Check if the member is terminated
            Dim terminatedPreviously As Boolean = False

            ' A member counts as terminated either from the IsTerminated flag or from a current
            ' certification whose termination date is today or earlier.
            If mi.IsTerminated OrElse (mi.Certifications.Count > 0 AndAlso mi.Certifications.CurrentCert.TerminationDate <> Nothing AndAlso mi.Certifications.CurrentCert.TerminationDate <= Date.Today) Then
                MarkedAsTerminated = True
                CanAvailBenefits = False
                Msg = "Certification has been terminated (" & mi.TermReason & ")."
                AddError(mi.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)

            ElseIf mi.Certifications.Count = 0 OrElse (mi.Certifications.Count > 0 AndAlso Not mi.Certifications.CurrentCert.IsValid) _
                OrElse mi.CertEndDate = Nothing Then
                ' This branch covers a member with no certification, an invalid current one, or no
                ' certification end date.
                terminatedPreviously = True
                Msg = "Not in a valid certification."
                AddError(mi.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                CanAvailBenefits = False
            End If

            ' The remaining tests run only for members who passed both certification tests, so a
            ' member without a valid certification gets just one certification message.
            If MarkedAsTerminated = False AndAlso terminatedPreviously = False Then
                If mi.LastcheckLDTU <> Nothing Then
                    ' Days from today to the member's last LDTU. Example: with an allowance of 10
                    ' days, an LDTU 15 days ahead gives 15, which is more than 10, so the member
                    ' is refused when the test below holds.
                    If DateDiff(DateInterval.Day, Date.Today, mi.LastcheckLDTU) > BR_GetAllowFutureBenefitsWithinDays Then

                        ' The two alternatives reduce to: the member already has sets for this
                        ' certification, or has none but voided instruments were seen, which is
                        ' the flag left by the last member loaded.
                        If mHHIssuedFiSetListItems.GetCountOfFiSetsForCert(mi.StateWicId, mi.CertStartDate) > 0 OrElse (mHHIssuedFiSetListItems.GetCountOfFiSetsForCert(mi.StateWicId, mi.CertStartDate) = 0 AndAlso mHasVoidedFoodInstruments) Then

                            Msg = "The difference between the Last Date to Use and current system date is not " _
                                & BR_GetAllowFutureBenefitsWithinDays.ToString & _
                                " days or less."
                            AddError(mi.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                            CanAvailBenefits = False
                        End If
                    End If
                End If

                ' A begin date with no end date means the member is still on the list. With an end
                ' date the member is refused anyway, and the deletion message is added only when
                ' the removal reason matches REASONDELETED.
                If mi.WaitListBeginDate <> Nothing Then
                    If mi.WaitListEndDate = Nothing Then
                        Msg = "Is on the Waiting List."
                        AddError(mi.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                        CanAvailBenefits = False
                    Else

                        If mi.ReasonRemovedCode = REASONDELETED Then
                            Msg = "Was deleted from the Waiting List."
                            AddError(mi.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                        End If
                        CanAvailBenefits = False
                    End If
                End If

                Dim checkCertStartDate As Date
                ' For a child, GetChildRXStartDate may move the lower bound of the prescription
                ' search to the first birthday. It returns a string, so the date goes through
                ' CDate here.
                If mi.WicStatusCode = Enums.WicStatusCode.Child Then
                    checkCertStartDate = CDate(GetChildRXStartDate(mi))
                Else
                    checkCertStartDate = mi.CertStartDate
                End If

                Dim certEndDate As Date = mi.CertEndDate

                ' Only prescriptions dated within the certification window count at this stage.
                Dim FP As FoodPrescriptions = GetValidFoodPrescriptions(mi.FoodPrescriptions, checkCertStartDate, certEndDate)
                If FP.Count = 0 Then
                    ' A fully breastfed infant under 6 months gets an extra Unfixable message in
                    ' addition to the general one below. DateDiff with DateInterval.Month counts
                    ' month boundaries crossed, not completed months. Being Unfixable and logged
                    ' at check 0, the message lets PostProcess hide the row when no checks are
                    ' possible.
                    If mi.AmountBreastfeedingCode = "1" AndAlso mi.WicStatusCode = "I" AndAlso DateDiff(DateInterval.Month, mi.DateOfbirth, Date.Today) < 6 Then
                        Msg = "Fully breastfed and cannot receive benefits until they are 6 months old."
                        AddError(mi.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Unfixable)
                        CanAvailBenefits = False
                    End If
                    Msg = "Needs a Food Prescription that is effective for the current certification."
                    AddError(mi.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                    CanAvailBenefits = False
                End If

            End If
            Dim newMI As MemberIssuance = mi

            If mi.AmountBreastfeedingCode = "1" Then newMI.ExclusivelyBreastfed = True
            ' Item 2 of the Collection from GetAgeWithTypes is the months part of the age;
            ' Collection indexes start at 1.
            newMI.AgeInMonths = CInt(Me.GetAgeWithTypes(mi.DateOfbirth, Date.Today)(2))
            newMI.HasValidCertification = True
            newMI.CanAvailBenefits = CanAvailBenefits
            QualifiedMembers.Add(newMI)
        Next
        Return QualifiedMembers

    End Function
#Region "GetBaseIssuanceFrequencyCutoffDate()..."
    ''' <summary>
    ''' Suggests a cutoff LDTU from the household's candidate sets. It finds the smallest expected
    ''' set count among members whose certification is due at least the allowance away and who hold
    ''' issued sets, picks a member with that count (the earliest certification start if several
    ''' match), and returns the LDTU of their Nth outstanding set. It returns Date.MaxValue when
    ''' nothing qualifies.
    ''' </summary>
    Protected Function GetBaseIssuanceFrequencyCutoffDate(ByVal memberIssuanceList As MemberIssuanceList) As Date

        Try
            Dim result As Date = Date.MaxValue
            Dim issuanceFrequencyToUse As Integer = 1

            ' Without candidate sets the result stays Date.MaxValue.
            If Me.mPossibleFISetListItems.Count > 0 Then

                Dim additionalSetCounts As New List(Of Integer)
                Dim thisMemberIssuanceList As New MemberIssuanceList
                For Each MI As MemberIssuance In memberIssuanceList
                    ' Members whose certification is due sooner than the future-benefits allowance
                    ' are left out of the calculation.
                    If DateDiff(DateInterval.Day, Date.Today, MI.CertificationDueDate) >= BR_GetAllowFutureBenefitsWithinDays Then
                        MI.BenefitsIssuanceSet.Sort("PrintedFDTU", SortDirection.Asc)
                        If MI.BenefitsIssuanceSet.Count > 0 Then
                            ' Only month numbers are compared. A first printed set in the
                            ' certification's effective month adds one extra set when the initial
                            ' month-to-month rule is on. Example: a bimonthly member gets
                            ' GetAdditionalSetCount 1 plus 1, giving 2, or 3 with the extra set.
                            If Microsoft.VisualBasic.DateAndTime.Month(MI.BenefitsIssuanceSet(0).PrintedFDTU) = Microsoft.VisualBasic.DateAndTime.Month(MI.GetTrueCertEffectiveDate) And BR_GetCreateInitialMonthToMonthBenefit Then
                                additionalSetCounts.Add(GetAdditionalSetCount(MI) + 2)
                            Else
                                additionalSetCounts.Add(GetAdditionalSetCount(MI) + 1)
                            End If
                            thisMemberIssuanceList.Add(MI)
                        End If
                    End If
                Next

                If additionalSetCounts.Count = 0 Then
                    Return result
                End If

                If additionalSetCounts.Count > 0 Then
                    ' The household uses the smallest expected set count found.
                    issuanceFrequencyToUse = additionalSetCounts.Min()
                End If

                Dim singleSetIssuanceFrequencyMembers As New List(Of MemberIssuance)
                For Each mi As MemberIssuance In thisMemberIssuanceList

                    Dim thisMemberAdditionalSets As Integer = 0
                    Dim strIssuanceFrequency As String = mi.IssuanceFrequency
                    ' This count comes from the raw frequency code, so an empty code counts as
                    ' monthly here even though GetAdditionalSetCount may resolve it to another
                    ' frequency.
                    If strIssuanceFrequency = TRIMONTHLY Then
                        thisMemberAdditionalSets = 3
                    ElseIf strIssuanceFrequency = BIMONTHLY Then
                        thisMemberAdditionalSets = 2
                    Else
                        thisMemberAdditionalSets = 1
                    End If

                    mi.BenefitsIssuanceSet.Sort("PrintedFDTU", SortDirection.Asc)
                    If Microsoft.VisualBasic.DateAndTime.Month(mi.BenefitsIssuanceSet(0).PrintedFDTU) = Microsoft.VisualBasic.DateAndTime.Month(mi.GetTrueCertEffectiveDate) And BR_GetCreateInitialMonthToMonthBenefit Then
                        thisMemberAdditionalSets += 1
                    End If

                    ' Only members whose own count equals the household minimum can supply the
                    ' cutoff.
                    If thisMemberAdditionalSets = issuanceFrequencyToUse Then
                        singleSetIssuanceFrequencyMembers.Add(mi)
                    End If
                Next

                Dim memberFIsets As New FoodInstrumentSetListItems
                If singleSetIssuanceFrequencyMembers.Count = 1 Then
                    memberFIsets = Me.mPossibleFISetListItems.GetOutstandingSets(singleSetIssuanceFrequencyMembers(0).StateWicId, Nothing)
                ElseIf singleSetIssuanceFrequencyMembers.Count > 1 Then
                    ' Among several matching members, the one with the earliest certification
                    ' start wins; a ties keeps the first one found. The dummy member's start date
                    ' of Date.MaxValue makes any real member win the comparison.
                    Dim earliestCertMember As New MemberIssuance
                    earliestCertMember.CertStartDate = Date.MaxValue
                    For Each mi As MemberIssuance In singleSetIssuanceFrequencyMembers
                        If mi.CertStartDate < earliestCertMember.CertStartDate Then
                            earliestCertMember = mi
                        End If
                    Next

                    memberFIsets = Me.mPossibleFISetListItems.GetOutstandingSets(earliestCertMember.StateWicId, Nothing)
                    earliestCertMember = Nothing

                End If

                If memberFIsets.Count > 0 Then
                    memberFIsets.Sort("LastUseDate", SortDirection.Asc)
                    If memberFIsets.Count > 1 Then
                        ' When the first two sets print in the same month, the first is dropped so
                        ' that the two count as one set.
                        If memberFIsets(0).PrintedFDTU.Month = memberFIsets(1).PrintedFDTU.Month Then
                            memberFIsets.RemoveAt(0)
                        End If
                    End If
                    ' Returns the LDTU of the set at position issuanceFrequencyToUse, or of the
                    ' last set when there are fewer. Example: a count of 2 with three sets returns
                    ' the second set's LDTU.
                    If issuanceFrequencyToUse > 0 Then
                        If memberFIsets.Count < issuanceFrequencyToUse Then
                            result = memberFIsets.Item(memberFIsets.Count - 1).LastUseDate
                        Else
                            result = memberFIsets.Item(issuanceFrequencyToUse - 1).LastUseDate
                        End If
                    End If
                End If
            End If
            Return result
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region


    ''' <summary>
    ''' Builds and validates every member's sets for one household in order: a first set per member,
    ''' FBF infant printed-date alignment, cycle adjustment, month-end snapping of LDTUs, follow-on
    ''' sets up to each member's frequency, validation into BenefitsIssuanceSet, summary messages,
    ''' and finally Checks entries with a shared suggested cutoff. The candidate list is cleared at
    ''' the end, ready for the next household.
    ''' </summary>
    Protected Function DetermineBenefits(ByVal memberIssuanceList As MemberIssuanceList, ByVal ldtuToAlignTo As Date, ByVal SkipErrors As Boolean) As MemberIssuanceList

        Try
            Dim terminatedMembers As New List(Of MemberIssuance)
            Dim hasMembersWithBenefitsCertificationsTerminated As Boolean = False
            Dim terminatedWicIds As String = String.Empty
            Dim latestLDTU As Date = Nothing
            Dim participationDate As String = ""

            'Set the latest LDTU of all the members in the HH
            For Each mi As MemberIssuance In memberIssuanceList
                If Not mi.IsTerminated AndAlso mi.LastcheckLDTU <> Nothing Then
                    latestLDTU = mi.LastcheckLDTU
                End If
            Next

            'Separate out the non-terminated members from the member list
            For Each mi As MemberIssuance In memberIssuanceList

                ' Members already marked as errors are rebuilt only when they had sets. Their
                ' state is reset here so the passes below start clean.
                If (Not mi.DisplayAsError OrElse (mi.DisplayAsError And mi.BenefitsIssuanceSet.Count > 0)) Then

                    mi.BenefitsIssuanceSet.Clear()
                    mi.DisplayAsError = False
                    mi.ErrorText = ""
                    ' Called for its side effect: when the member's one pending-proof set was
                    ' already issued, it logs that and clears CanAvailBenefits. The Boolean result
                    ' is not used.
                    FirstSetAllowed(mi)

                    ' The first set is computed from the certification's true effective date
                    ' against the household's issued sets (isFirstSet True).
                    Dim fiSetInfo As FISetInfo = DetermineBenefitsPeriod(mi, mi.GetTrueCertEffectiveDate, True)

                    ' The calculator can cancel the whole issuance, in which case the caller
                    ' receives an empty list.
                    If mCancelIssuance Then
                        memberIssuanceList.Clear()
                        Return memberIssuanceList
                    End If

                    ' IsValidBenefitsPeriod reads these shared fields, so they must be set before
                    ' the call.
                    mFDTU = fiSetInfo.FDTU
                    mLDTU = fiSetInfo.LDTU
                    mPrintedFDTU = fiSetInfo.PrintedFDTU
                    Dim invalidReason As InvalidBenefitReason = IsValidBenefitsPeriod(mi, True)

                    If invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                        mi.FirstBenefitHadWarning = True
                    End If

                    ' Only first sets that pass, possibly with a warning, join the candidate list.
                    ' CanHave copies eligibility, so sets of ineligible members still take part in
                    ' cycle adjusting but are trimmed before issuing.
                    If (invalidReason = InvalidBenefitReason.ibrIsValidBenefit) Or (invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning) Then
                        'set the first benefits period
                        Dim fi As New FoodInstrumentSetListItem
                        With fi
                            .StateWicId = mi.StateWicId
                            .FirstUseDate = fiSetInfo.FDTU
                            .LastUseDate = fiSetInfo.LDTU
                            .PrintedFDTU = fiSetInfo.PrintedFDTU
                            .CanHave = mi.CanAvailBenefits
                            'Store the Participation Date
                            If (invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning) Then
                                ' participationDate is one variable for the whole household, so it
                                ' ends up holding the yyyyMM of the last member whose first set
                                ' had a warning. The follow-on pass compares against it.
                                participationDate = Me.CalculateParticipationDate(.PrintedFDTU)
                            End If

                            ' Set once any first set's printed FDTU falls before today; it allows
                            ' the FBF infant adjustment below.
                            If hasMembersWithBenefitsCertificationsTerminated = False AndAlso DateDiff(DateInterval.Day, .PrintedFDTU, Date.Today) > 0 Then
                                hasMembersWithBenefitsCertificationsTerminated = True
                            End If
                        End With

                        ' Fully breastfed infants under 11 months with no outstanding issued sets
                        ' are collected for the printed FDTU alignment below.
                        If mi.WicStatusCode = Enums.WicStatusCode.Infant AndAlso mi.AmountBreastfeedingCode = "1" AndAlso Date.Today < DateAdd(DateInterval.Month, 11, mi.DateOfbirth) AndAlso
                            mHHIssuedFiSetListItems.GetOutstandingSets(mi.StateWicId, Nothing).Count = 0 Then
                            terminatedMembers.Add(mi)
                        End If

                        fi.CanHave = mi.CanAvailBenefits
                        Me.mPossibleFISetListItems.Add(fi)

                        If invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                            mi.FirstBenefitHadWarning = True
                        End If

                    End If

                End If

                If mi.IsTerminated Then
                    terminatedWicIds = terminatedWicIds & mi.StateWicId & ","
                End If

            Next

            'Update the Printed FDTU for members in case the cycle adjust is materially longer than the issue frequency for the member

            If terminatedMembers.Count > 0 Then
                ' For each collected infant, every candidate set has its PFDTU moved to the
                ' household's latest printed FDTU before today, but only when that date is at
                ' least 6 months after the infant's birth.
                If hasMembersWithBenefitsCertificationsTerminated Then
                    Dim maxPFDTU As Date = Me.mPossibleFISetListItems.GetLatestPrintedFDTUBeforeGivenDate(Date.Today, "")

                    For Each mi As MemberIssuance In terminatedMembers
                        If mi.DisplayAsError = False Then
                            For Each fi As FoodInstrumentSetListItem In Me.mPossibleFISetListItems
                                If mi.StateWicId = fi.StateWicId AndAlso maxPFDTU >= DateAdd(DateInterval.Month, 6, mi.DateOfbirth) Then
                                    fi.PrintedFDTU = maxPFDTU
                                End If
                            Next
                        End If
                    Next
                End If
            End If

            ' Cycle adjustment applies only in rolling-month mode. When benefits start on the 1st
            ' of the month the sets already line up.
            If Not BR_GetBenefitsStartOnFirstDayOfMonth Then
                Me.CycleAdjust(ldtuToAlignTo, memberIssuanceList, terminatedWicIds)
            End If

            ' In rolling-month mode, any LDTU falling on the 28th or later is replaced by the
            ' LastDayOfMonth value of the set's printed FDTU. This reads the live business rule
            ' rather than the BR_ snapshot.
            If WIC.LocalCache.BusinessRules.GetBenefitsStartOnFirstDayOfMonth = False Then
                For Each item As FoodInstrumentSetListItem In Me.mPossibleFISetListItems
                    Dim tempLdtu As Date = item.LastUseDate
                    If tempLdtu.Day >= 28 Then
                        item.LastUseDate = item.PrintedFDTU.LastDayOfMonth
                    End If
                Next
            End If


            For Each MI As MemberIssuance In memberIssuanceList
                ' Restarting at 1 separates this member's follow-on and validation errors from the
                ' check-0 errors logged earlier.
                mCheckNumber = 1
                ' A member marked as an error is still processed when the only problem was a
                ' warning on the first set.
                If (Not MI.DisplayAsError) OrElse (MI.DisplayAsError AndAlso MI.FirstBenefitHadWarning) Then

                    FirstSetAllowed(MI)

                    'Set benefits period(s) for the HH members
                    Dim theSetCount As Integer = 1
                    ' Target number of sets: 1 for monthly, 2 for bimonthly, 3 for trimonthly,
                    ' based on GetAdditionalSetCount.
                    theSetCount = GetAdditionalSetCount(MI) + theSetCount
                    ' The loop starts from the member's earliest candidate printed FDTU. A member
                    ' with no candidate set gets Nothing, which skips the loop unless the warning
                    ' check below finds a set in the saved participation month.
                    Dim nextItemPFDTU As Date = Me.mPossibleFISetListItems.GetEarliestPrintedFDTUAfterGivenDate(Nothing, MI.StateWicId)
                    Dim useCalculatedDate As Boolean = False
                    If nextItemPFDTU = Nothing Then
                        useCalculatedDate = True

                        If MI.FirstBenefitHadWarning Then
                            Dim fiSetInfo1 As FISetInfo = DetermineBenefitsPeriod(MI, nextItemPFDTU, False)

                            If mCancelIssuance Then
                                memberIssuanceList.Clear()
                                Return memberIssuanceList
                            End If

                            If CalculateParticipationDate(fiSetInfo1.PrintedFDTU) = participationDate Then
                                useCalculatedDate = False
                            End If
                        End If

                    End If

                    ' nextItemPFDTU does not change inside the loop. Each new set is built from
                    ' the member's most recent candidate set through GetMostRecentSet, so adding a
                    ' set moves the next calculation forward. The loop ends when the month count
                    ' reaches theSetCount or, for warning members, when a set falls in a different
                    ' participation month.
                    While Not useCalculatedDate

                        ' isFirstSet False makes the calculator build on the member's latest
                        ' candidate set, not the issued ones.
                        Dim fiSetInfo As FISetInfo = DetermineBenefitsPeriod(MI, nextItemPFDTU, False)

                        If mCancelIssuance Then
                            memberIssuanceList.Clear()
                            Return memberIssuanceList
                        End If

                        Dim fi As New FoodInstrumentSetListItem
                        With fi
                            .StateWicId = MI.StateWicId
                            .FirstUseDate = fiSetInfo.FDTU
                            .LastUseDate = fiSetInfo.LDTU
                            .PrintedFDTU = fiSetInfo.PrintedFDTU
                        End With

                        ' For a member whose first set had a warning, only sets in the same
                        ' participation month as the saved one are generated.
                        If MI.FirstBenefitHadWarning Then
                            If CalculateParticipationDate(fiSetInfo.PrintedFDTU) <> participationDate Then
                                Exit While
                            End If
                        End If

                        ' sameYear is the last day of nextItemPFDTU's month; yesterdayPFDTU is the
                        ' day before the new set's printed FDTU.
                        Dim sameYear As Date = New Date(nextItemPFDTU.Year, nextItemPFDTU.Month, Date.DaysInMonth(nextItemPFDTU.Year, nextItemPFDTU.Month))

                        Dim yesterdayPFDTU As Date = DateAdd(DateInterval.Day, -1, fiSetInfo.PrintedFDTU)

                        ' A set is taken without counting months when it prints in the same month
                        ' as nextItemPFDTU or, in rolling mode, when nextItemPFDTU is after the
                        ' 28th and the new set starts the day after that month ends. Example:
                        ' nextItemPFDTU on the 30th of a 30-day month and a new PFDTU on the 1st
                        ' of the next month give a yesterday of the 30th, equal to month end, so
                        ' the set is accepted.
                        If nextItemPFDTU.Month = fiSetInfo.PrintedFDTU.Month OrElse ((nextItemPFDTU.Day > 28) AndAlso (sameYear = yesterdayPFDTU) AndAlso Not BR_GetBenefitsStartOnFirstDayOfMonth) Then
                            fi.CanHave = MI.CanAvailBenefits
                            Me.mPossibleFISetListItems.Add(fi)
                        ElseIf Not (nextItemPFDTU.Month = fiSetInfo.PrintedFDTU.Month) Then

                            Dim dateforGetDistinctCountOfParticipationMonthsForMember As Date

                            ' When the member's last LDTU is set and the day after it is not the
                            ' 1st of a month, participation months are counted from nextItemPFDTU;
                            ' otherwise from the default date.
                            If Not MI.LastcheckLDTU = Nothing And Not MI.LastcheckLDTU.AddDays(1).Day = 1 Then
                                dateforGetDistinctCountOfParticipationMonthsForMember = nextItemPFDTU
                            Else
                                dateforGetDistinctCountOfParticipationMonthsForMember = Nothing
                            End If

                            ' Distinct participation months already held, candidate sets plus
                            ' issued sets, decide whether the target is met. Example: bimonthly
                            ' with theSetCount 2, one candidate month and no issued months gives
                            ' 1, which is below 2, so the set is added; on the next pass 2 is
                            ' reached and the loop stops without adding.
                            Dim MaxBenefitIssues As Integer = Me.mPossibleFISetListItems.GetDistinctCountOfParticipationMonthsForMember(MI.StateWicId, False, MI.GetTrueCertEffectiveDate, dateforGetDistinctCountOfParticipationMonthsForMember, BR_GetCreateInitialMonthToMonthBenefit, BR_GetBenefitsStartOnFirstDayOfMonth) + Me.mHHIssuedFiSetListItems.GetDistinctCountOfParticipationMonthsForMember(MI.StateWicId, True, MI.GetTrueCertEffectiveDate, dateforGetDistinctCountOfParticipationMonthsForMember, BR_GetCreateInitialMonthToMonthBenefit, BR_GetBenefitsStartOnFirstDayOfMonth)
                            If MaxBenefitIssues >= theSetCount Then
                                useCalculatedDate = True
                            Else
                                fi.CanHave = MI.CanAvailBenefits
                                Me.mPossibleFISetListItems.Add(fi)

                            End If

                        End If
                        ' Each generated set raises the check number, so later messages point at
                        ' later checks.
                        mCheckNumber += 1
                    End While

                    ' NumberOfPossibleChecks is fixed here, before trimming, and the "X of Y"
                    ' messages below compare against it.
                    Dim myOutstandingSets As FoodInstrumentSetListItems = Me.mPossibleFISetListItems.GetOutstandingSets(MI.StateWicId, MI.CertStartDate)
                    MI.NumberOfPossibleChecks = myOutstandingSets.Count
                    ' May mark all but one set as CanHave False when a proof is pending.
                    Me.CheckPendingProof(MI, myOutstandingSets)

                    ' Trailing sets with CanHave False are removed from the end. Trimming stops at
                    ' the first allowed set from the end, so disallowed sets before it stay and
                    ' are still validated.
                    For CtrSet As Integer = myOutstandingSets.Count - 1 To 0 Step -1
                        If myOutstandingSets(CtrSet).CanHave Then Exit For
                        myOutstandingSets.RemoveAt(CtrSet)
                    Next

                    Dim firstRange As Date
                    Dim secondRange As Date
                    ' The first outstanding set's range is kept as a fallback window for finding a
                    ' prescription for warning members.
                    If myOutstandingSets.Count > 0 And MI.FirstBenefitHadWarning Then
                        firstRange = myOutstandingSets(0).FirstUseDate
                        secondRange = myOutstandingSets(0).LastUseDate
                    End If

                    ' Each outstanding set is validated through the shared period fields, in list
                    ' order.
                    For Each fie As FoodInstrumentSetListItem In myOutstandingSets
                        mFDTU = fie.FirstUseDate
                        mLDTU = fie.LastUseDate
                        mPrintedFDTU = fie.PrintedFDTU

                        Dim invalidReason As InvalidBenefitReason = IsValidBenefitsPeriod(MI, False)

                        Select Case invalidReason
                            Case InvalidBenefitReason.ibrIsValidBenefit, InvalidBenefitReason.ibrIsValidBenefitWithWarning
                                ' If validation left no prescription selected, warning members try
                                ' again using the first set's range. Without a prescription, Exit
                                ' Select skips this set and the loop goes on to the next.
                                If mSelectedFoodPrescription Is Nothing Then
                                    If MI.FirstBenefitHadWarning Then
                                        mSelectedFoodPrescription = GetCurrentPrescription(MI, firstRange, secondRange)
                                    End If
                                    If mSelectedFoodPrescription Is Nothing Then Exit Select
                                End If

                                Dim bis As New BenefitsIssuance

                                With bis
                                    .PrintedFDTU = mPrintedFDTU
                                    .FDTU = mFDTU
                                    .LDTU = mLDTU
                                    .IssueDate = Today
                                    ' Package size depends on the FDTU-to-LDTU day span and the
                                    ' member's WIC status; see GetPackageSize.
                                    .PackageSize = Me.GetPackageSize(mFDTU, mLDTU, MI.WicStatusCode)
                                    'Set the Participation date which will be used to calculate participation month
                                    .ParticipationDate = Me.CalculateParticipationDate(.PrintedFDTU)
                                    .PrescriptionDate = mSelectedFoodPrescription.PrescriptionDate
                                    .WicStatusCode = mSelectedFoodPrescription.WicStatusCode
                                    .CycleAdjust = fie.CycleAdjust
                                    ' Item quantities are worked out over the certification window
                                    ' and then taken for this set's FDTU.
                                    .BenefitsIssuanceItems = Me.SetBenefitIssuanceItems(mSelectedFoodPrescription, MI.DateOfbirth, MI.AmountBreastfeedingCode, MI.IsMotherOfMultiples, .PackageSize, MI.GetTrueCertEffectiveDate, MI.CertEndDate, mFDTU, MI, False)
                                End With

                                Dim age As WIC.Common.Utilities.Age
                                WIC.Common.Utilities.GetAge(MI.DateOfbirth, mFDTU, age)
                                ' The set is kept if any listed condition holds. It is dropped
                                ' only when the member is certified, has AmountBreastfeedingCode
                                ' "1", is under 11 months at FDTU, and the prescription is dated
                                ' after FDTU.
                                If Not MI.HasValidCertification OrElse _
                                    MI.AmountBreastfeedingCode <> "1" OrElse _
                                    age.Months >= 11 OrElse _
                                    DateDiff(DateInterval.Day, mFDTU, mSelectedFoodPrescription.PrescriptionDate) <= 0 Then
                                    MI.BenefitsIssuanceSet.Add(bis)
                                End If

                                ' A set issued with a warning is the last one for this member.
                                If invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                                    Exit For
                                End If
                            ' These outcomes stop the member's remaining sets. The
                            ' FBF-not-yet-6-months case also clears CanAvailBenefits.
                            Case InvalidBenefitReason.ibrInfantGettingMoreThanMaxFormula
                                Exit For
                            Case InvalidBenefitReason.ibrFBF6monthOldNotDueBenefitsYet
                                MI.CanAvailBenefits = False
                                Exit For
                            Case InvalidBenefitReason.ibrDuplicateBenefitDates
                                ' A set matching one already issued is skipped, and validation
                                ' continues with the next set.
                                Continue For
                            Case InvalidBenefitReason.ibrAllBenefitsAlreadyIssued
                                Exit For
                            Case InvalidBenefitReason.ibrMissingFoodPrescription
                                'If an invalid set happens to be the only set, then don't allow any other sets to show up in the next range.
                                If Not MI.FirstBenefitHadWarning And MI.BenefitsIssuanceSet.Count = 0 Then
                                    ' Eligibility is cleared only when no set has been issued yet
                                    ' and the first set had no warning, so sets already accepted
                                    ' stay valid.
                                    MI.CanAvailBenefits = False
                                End If
                                Exit For
                            ' ibrCannotHaveCheck and any other value end the member's sets and
                            ' clear eligibility.
                            Case Else
                                MI.CanAvailBenefits = False
                                Exit For
                        End Select

                    Next
                    Dim Msg As String
                    ' With no sets issued, the member is marked as an error; on a later
                    ' DetermineBenefits call the first pass then skips this member unless sets
                    ' exist.
                    If MI.BenefitsIssuanceSet.Count = 0 Then
                        Msg = "Benefits will not be issued for participant " & MI.StateWicId & " " & MI.LastName & ", " & MI.FirstName
                        AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                        MI.CanAvailBenefits = False
                        MI.DisplayAsError = True
                    ElseIf MI.BenefitsIssuanceSet.Count <> MI.NumberOfPossibleChecks Then
                        Msg = "{0} of {1} benefits will  be issued for participant " & MI.StateWicId & " " & MI.LastName & ", " & MI.FirstName
                        Msg = String.Format(Msg, MI.BenefitsIssuanceSet.Count, MI.NumberOfPossibleChecks)
                        AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                    Else

                        ' A warning member who received every possible set still gets a partial
                        ' message when the possible count differs from the frequency target,
                        ' measured against theSetCount.
                        If MI.FirstBenefitHadWarning AndAlso MI.BenefitsIssuanceSet.Count > 0 Then
                            If MI.NumberOfPossibleChecks <> theSetCount Then
                                Msg = "{0} of {1} benefits will  be issued for participant " & MI.StateWicId & " " & MI.LastName & ", " & MI.FirstName
                                Msg = String.Format(Msg, MI.BenefitsIssuanceSet.Count, theSetCount)
                                AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                            End If
                        End If
                    End If
                End If
            Next

            Me.mSuggestedCutoffDate = Me.GetBaseIssuanceFrequencyCutoffDate(memberIssuanceList)

            ' The household cutoff starts at the maximum date and becomes the smallest last-set
            ' LDTU among members who have sets.
            Me.mSuggestedCutoffDate = New Date(9999, 12, 31)
            For Each mi As MemberIssuance In memberIssuanceList

                ' thisDate ends as the LDTU of the member's last issued set, in
                ' BenefitsIssuanceSet order. Members without sets keep the maximum date and do not
                ' lower the cutoff.
                Dim thisDate As New Date(9999, 12, 31)
                Dim thisMemberCheckInfo = New CheckInfo
                thisMemberCheckInfo.StateWicId = mi.StateWicId
                thisMemberCheckInfo.SuggestedCutoffDate = Me.mSuggestedCutoffDate.Date
                thisMemberCheckInfo.NumberOfPossibleChecks = mi.NumberOfPossibleChecks
                For Each bi As BenefitsIssuance In mi.BenefitsIssuanceSet

                    Dim thisCheck As New CheckDates(bi.PrintedFDTU, bi.FDTU, bi.LDTU)
                    thisMemberCheckInfo.Checks.Add(thisCheck)
                    thisDate = thisCheck.LDTU
                Next

                If thisDate < Me.mSuggestedCutoffDate Then
                    Me.mSuggestedCutoffDate = thisDate
                End If

                ' Every member gets an entry, including members with no sets; PostProcess marks
                ' those "N".
                Me.Checks.Add(thisMemberCheckInfo.StateWicId, thisMemberCheckInfo)

            Next

            ' The final household cutoff overwrites the partial value each entry received in the
            ' loop above.
            For Each mi As MemberIssuance In memberIssuanceList
                If Me.Checks.ContainsKey(mi.StateWicId) Then
                    Me.Checks(mi.StateWicId).SuggestedCutoffDate = Me.mSuggestedCutoffDate.Date
                End If
            Next


            ' Cleared so the next household starts with no candidate sets. The issued-set list is
            ' rebuilt separately by LoadHHIssuanceInfo.
            Me.mPossibleFISetListItems.Clear()

            DetermineBenefits = memberIssuanceList
        Catch ex As Exception
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Limits a member whose proof is pending to one regular set by clearing CanHave on the sets
    ''' after the first one that is not cycle-adjusted.
    ''' </summary>
    Private Sub CheckPendingProof(ByVal MI As MemberIssuance, ByVal membersPossibleFISetItems As FoodInstrumentSetListItems)

        ' Applies only when a proof or residency proof is pending and the single allowed set has
        ' not been issued yet.
        If ((MI.PendingProof = False) AndAlso (MI.ResidencyProof <> BR_GetPendingResidencyProofValue)) OrElse MI.PendingProofBenefitIssued Then
            Exit Sub
        End If

        If MI.IssuanceFrequency = MONTHLY Then
            'Monthly issuance already limits the participant to one set.
            Exit Sub
        End If

        ' Example: sets [cycle-adjusted, regular, regular]. Index 0 is skipped, index 1 is below
        ' the last index, so the message is logged and index 2 gets CanHave False. When the only
        ' regular set is the last one, nothing changes.
        Dim LastIndex As Integer = membersPossibleFISetItems.Count - 1
        For Ctr As Integer = 0 To LastIndex
            If membersPossibleFISetItems(Ctr).CycleAdjust Then Continue For
            If Ctr < LastIndex Then
                Dim Msg As String = "Participant has a proof pending and will be limited to one issuance."
                AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                For Ctr2 As Integer = Ctr + 1 To LastIndex
                    membersPossibleFISetItems(Ctr2).CanHave = False
                Next
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Derives a printed FDTU by stepping back 29 or 30 days from the LDTU, based on the LDTU's
    ''' month. For month 3 the year's divisibility by 4 decides. Example: an LDTU in month 4 steps
    ''' back 30 days; an LDTU in month 3 of a year not divisible by 4 steps back 29. CycleAdjust
    ''' uses it to position realigned sets.
    ''' </summary>
    Protected Function CalculatePFDTU(ByVal LDTU As Date) As Date
        Dim result As Date = Nothing
        Select Case Microsoft.VisualBasic.DateAndTime.Month(LDTU)
            Case 1, 2, 4, 6, 8, 9, 11
                result = CDate(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -30, LDTU))
            Case 3
                If Microsoft.VisualBasic.DateAndTime.Year(LDTU) Mod 4 = 0 Then
                    result = CDate(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -30, LDTU))
                Else
                    result = CDate(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -29, LDTU))
                End If
            Case Else
                result = CDate(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -29, LDTU))
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Picks the date calculator from the live start-on-first-day rule, feeds it the member's most
    ''' recent relevant set and the current shared period fields, and passes its cancel flag on to
    ''' mCancelIssuance.
    ''' </summary>
    Protected Function DetermineBenefitsPeriod(ByVal MI As MemberIssuance, ByVal afterDate As Date, ByVal isFirstSet As Boolean) As FISetInfo

        Dim MostRecentFISet As FoodInstrumentSetListItem = GetMostRecentSet(isFirstSet, afterDate, MI)

        Dim MyBenefitDate As BenefitDateBase

        If WIC.LocalCache.BusinessRules.GetBenefitsStartOnFirstDayOfMonth Then
            MyBenefitDate = New BenefitDateMonthly(False)
        Else
            MyBenefitDate = New BenefitDateRollingMonth(False)
        End If

        MyBenefitDate.Today = Today

        ' The shared period fields are passed in, so the result can depend on the previous set
        ' that was validated.
        Dim result As FISetInfo = MyBenefitDate.DetermineBenefitsPeriod(MI, MostRecentFISet, isFirstSet, mFDTU, mLDTU, mPrintedFDTU)

        mCancelIssuance = MyBenefitDate.mCancelIssuance

        Return result

    End Function

    ''' <summary>
    ''' Returns the member's outstanding set with the latest LDTU after afterdate, or Nothing when
    ''' there is none. First-set lookups read issued sets and also record that set's issued date and
    ''' printed FDTU on the member; later lookups read the candidate sets.
    ''' </summary>
    Protected Function GetMostRecentSet(ByVal isFirstSet As Boolean, ByVal afterdate As Date, ByVal MI As MemberIssuance) As FoodInstrumentSetListItem
        Dim outstandingSets As FoodInstrumentSetListItems
        If isFirstSet Then
            outstandingSets = mHHIssuedFiSetListItems.GetOutstandingSets(MI.StateWicId, afterdate)
        Else
            outstandingSets = Me.mPossibleFISetListItems.GetOutstandingSets(MI.StateWicId, afterdate)
        End If

        If outstandingSets.Count > 0 Then
            outstandingSets.Sort("LastUseDate", SortDirection.Desc)
            If isFirstSet Then
                MI.LastSetIssuedDate = outstandingSets(0).IssuedDate
                MI.LastcheckFDTU = outstandingSets(0).PrintedFDTU
            End If
            Return outstandingSets(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the later of the given PFDTU and the certification's true effective date, so a set
    ''' never prints before the certification takes effect.
    ''' </summary>
    Protected Function AdjustPFDTU(ByVal PFDTU As Date, ByVal memberIssuance As MemberIssuance) As Date
        ' adjust earliest effective date (zero or more)
        Dim EarliestEffectiveDate As Date = memberIssuance.GetTrueCertEffectiveDate

        If EarliestEffectiveDate > PFDTU Then
            Return EarliestEffectiveDate
        Else
            Return PFDTU
        End If
    End Function

    ''' <summary>
    ''' True when the date falls inside any certification, with both ends inclusive and the end
    ''' shortened to the termination date when that comes first.
    ''' </summary>
    Protected Function PFDTUIsWithinACert(ByVal pfdtu As Date, ByVal mi As MemberIssuance) As Boolean
        For Each cert As Certification In mi.Certifications
            'check term date
            Dim endDate As Date = cert.EndDate
            If (cert.TerminationDate <> Nothing) And (cert.TerminationDate < cert.EndDate) Then
                endDate = cert.TerminationDate
            End If

            If (pfdtu >= cert.EffectiveDate) And (pfdtu <= endDate) Then
                Return True
            End If
        Next cert
        Return False
    End Function

    ''' <summary>
    ''' Turns a set's length into a package size code by WIC status, using the configured day
    ''' limits: "3" up to the quarter limit, "2" up to the half limit, "1" up to the three-quarter
    ''' limit, "0" above it. Infants have no quarter band. Example: with limits of 7, 14 and 21
    ''' days, a 10-day child set gives "2".
    ''' </summary>
    Protected Function GetPackageSize(ByVal theFDTU As Date, ByVal theLDTU As Date, ByVal theWicStatus As String) As String
        Dim result As String = "0"
        Try

            ' DateDiff counts the days between the dates, so a set from the 1st to the 30th is 29
            ' days. Negative spans and status codes not listed leave the default "0".
            Dim dayCount As Integer = CInt(DateDiff(DateInterval.Day, theFDTU, theLDTU))
            If theWicStatus = Enums.WicStatusCode.Infant Then
                Select Case dayCount
                    Case 0 To BR_GetMaxDaysHalfPackageForInfant
                        result = "2"
                    Case BR_GetMaxDaysHalfPackageForInfant + 1 To BR_GetMaxDaysThreeQuarterPackageForInfant
                        result = "1"
                    Case Is <= BR_GetMaxDaysThreeQuarterPackageForInfant
                    Case Else
                        result = "0"
                End Select
            ElseIf theWicStatus = Enums.WicStatusCode.Child Then
                Select Case dayCount
                    Case 0 To BR_GetMaxDaysQuarterPackageForChild
                        result = "3"
                    Case BR_GetMaxDaysQuarterPackageForChild + 1 To BR_GetMaxDaysHalfPackageForChild
                        result = "2"
                    Case BR_GetMaxDaysHalfPackageForChild + 1 To BR_GetMaxDaysThreeQuarterPackageForChild
                        result = "1"
                    Case Is <= BR_GetMaxDaysThreeQuarterPackageForChild
                    Case Else
                        result = "0"
                End Select
            ElseIf theWicStatus = Enums.WicStatusCode.Pregnant Then
                Select Case dayCount
                    Case 0 To BR_GetMaxDaysQuarterPackageForPregnant
                        result = "3"
                    Case BR_GetMaxDaysQuarterPackageForPregnant + 1 To BR_GetMaxDaysHalfPackageForPregnant
                        result = "2"
                    Case BR_GetMaxDaysHalfPackageForPregnant + 1 To BR_GetMaxDaysThreeQuarterPackageForPregnant
                        result = "1"
                    Case Is <= BR_GetMaxDaysThreeQuarterPackageForPregnant
                    Case Else
                        result = "0"
                End Select
            ElseIf theWicStatus = Enums.WicStatusCode.BreastFeeding Then
                Select Case dayCount
                    Case 0 To BR_GetMaxDaysQuarterPackageForBreastfeeding
                        result = "3"
                    Case BR_GetMaxDaysQuarterPackageForBreastfeeding + 1 To BR_GetMaxDaysHalfPackageForBreastfeeding
                        result = "2"
                    Case BR_GetMaxDaysHalfPackageForBreastfeeding + 1 To BR_GetMaxDaysThreeQuarterPackageForBreastfeeding
                        result = "1"
                    Case Is <= BR_GetMaxDaysThreeQuarterPackageForBreastfeeding
                    Case Else
                        result = "0"
                End Select
            ElseIf theWicStatus = Enums.WicStatusCode.NonBreastFeeding Then
                Select Case dayCount
                    Case 0 To BR_GetMaxDaysQuarterPackageForNonBreastfeeding
                        result = "3"
                    Case BR_GetMaxDaysQuarterPackageForNonBreastfeeding + 1 To BR_GetMaxDaysHalfPackageForNonBreastfeeding
                        result = "2"
                    Case BR_GetMaxDaysHalfPackageForNonBreastfeeding + 1 To BR_GetMaxDaysThreeQuarterPackageForNonBreastfeeding
                        result = "1"
                    Case Is > BR_GetMaxDaysThreeQuarterPackageForNonBreastfeeding
                        result = "0"
                End Select
            End If
        Catch ex As Exception
            Throw
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Base calculator input, built from the member and the prescription date with food limits
    ''' loaded from defaults; subclasses can supply richer input.
    ''' </summary>
    Public Overridable Function GetCalcinput(ByVal mi As MemberIssuance, ByVal FP As FoodPrescription) As CalculatorInputData
        Dim result As New CalculatorInputData(mi, FP.PrescriptionDate, Nothing, Nothing)

        result.LoadFoodLimits(Nothing, 0)
        Return result

    End Function

    ''' <summary>
    ''' Builds one BenefitsIssuanceItem per prescription item. The quantity for the check at
    ''' CheckFDTU is taken from a distribution over the certification timeframe, narrowed for
    ''' infants to their age band, and the distribution rule, check number and per-check maximum are
    ''' set by issuance type.
    ''' </summary>
    Protected Function SetBenefitIssuanceItems(ByVal foodPrescription As FoodPrescription, ByVal dateOfBirth As Date, ByVal BfAmount As String, ByVal MotherOfMultiples As Boolean, ByVal PackageSize As String, ByVal TimeFrameStartDate As Date, ByVal TimeFrameEndDate As Date, ByVal CheckFDTU As Date, ByVal mi As MemberIssuance, Optional ByVal IsInvalidStateWidID As Boolean = False) As BenefitsIssuanceItems

        Dim theseBenefitsItems As New BenefitsIssuanceItems
        Try

            Dim CalculatorInputData As CalculatorInputData = Me.GetCalcinput(mi, foodPrescription)

            ' The timeframe dates are passed ByRef and may be narrowed here to the infant's age
            ' category before the distributor uses them.
            AdjustTimeframeToFitInfantsAgeCat(CalculatorInputData.WicStatusCodeAdjusted, CalculatorInputData.AgeCategoryIdAdjusted, dateOfBirth, TimeFrameStartDate, TimeFrameEndDate, CalculatorInputData.MinAgeAdjusted)

            ' A new distributor is created per call and stored in mFoodItemDistributor, so it
            ' always reflects the latest prescription handled.
            mFoodItemDistributor = New FoodItemDistributor(TimeFrameStartDate, TimeFrameEndDate)

            For Each rxItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems
                Dim bitem As New BenefitsIssuanceItem

                Dim foodItem As FoodItem
                foodItem = mFoodInfo.GetFoodItem(rxItem.FoodItemId)

                Dim FoodItemCalculator As New FoodItemCalculator2(CalculatorInputData, rxItem.FoodItemId, foodPrescription.FormulaQty(), foodPrescription.HasBabyFood())

                bitem.MaxQtyOnCheck = Convert.ToInt32(FoodItemCalculator.MaxQtyOnCheck)
                ' The whole prescribed quantity is distributed over the timeframe, and then the
                ' share for this check's FDTU is read.
                mFoodItemDistributor.DetermineDistribution(rxItem.ItemQuantity, CalculatorInputData, foodItem.FoodItemId, foodPrescription.FormulaQty(), foodPrescription.HasBabyFood())
                bitem.ItemQuantity = mFoodItemDistributor.GetDistributionQtyForCheck(CheckFDTU, True)
                bitem.PrescribedQuantity = bitem.ItemQuantity
                bitem.FooditemID = rxItem.FoodItemId
                ' Direct distribution and EBT put everything on check 1 under rule 3, except that
                ' EBT keeps rule 5 items as rule 5. The per-check maximum becomes the item's full
                ' quantity.
                If mIssuanceType = IssuanceTypeEnum.DirectDistribution Or mIssuanceType = IssuanceTypeEnum.EBT Then
                    bitem.DistributionRule = "3"
                    If mIssuanceType = IssuanceTypeEnum.EBT AndAlso foodItem.DistributionRuleCode = "5" Then
                        bitem.DistributionRule = "5"
                    End If
                    bitem.CheckNumber = 1
                    bitem.MaxQtyOnCheck = CInt(bitem.ItemQuantity)
                ElseIf mIssuanceType = IssuanceTypeEnum.Vouchers And BR_GetVouchersPerPeriod > 0 Then
                    If foodItem.DistributionRuleCode = "4" Then
                        bitem.DistributionRule = "1"
                    Else
                        bitem.DistributionRule = foodItem.DistributionRuleCode
                    End If
                    Dim maxVouchers As Integer = BR_GetVouchersPerPeriod 'this is acting as a vouchers would have been issued for
                    bitem.CheckNumber = CInt(IIf(CDbl(foodItem.CheckNumber) <= maxVouchers, foodItem.CheckNumber, maxVouchers))
                    If (rxItem.ItemQuantity / maxVouchers) > bitem.MaxQtyOnCheck Then
                        bitem.MaxQtyOnCheck = CInt(rxItem.ItemQuantity / maxVouchers)
                    End If

                Else
                    ' Other issuance types keep the food item's own rule and check number.
                    bitem.DistributionRule = foodItem.DistributionRuleCode
                    bitem.CheckNumber = CInt(foodItem.CheckNumber)
                End If
                bitem.BaseFoodcategoryId = foodItem.BaseFoodCategoryId
                bitem.CanProrate = foodItem.CanBeProrated
                ' Rule 5 items carry the full prescribed quantity instead of the distributed
                ' share.
                If bitem.DistributionRule = RULE5 Then 'The distribution rule
                    bitem.ItemQuantity = rxItem.ItemQuantity
                    bitem.PrescribedQuantity = rxItem.ItemQuantity
                End If
                theseBenefitsItems.Add(bitem)
            Next rxItem

            Return theseBenefitsItems

        Catch ex As Exception
            ' Date-lookup failures get the member id and timeframe attached to the exception
            ' before it is rethrown.
            If ex.Message.Contains("Unable to locate month") Then
                ex.Data.Add("STATEWICID", foodPrescription.StateWicId)
                ex.Data.Add("TimeFrameStartDate", TimeFrameStartDate)
                ex.Data.Add("TimeFrameEndDate", TimeFrameEndDate)
            End If
            Throw
        End Try

    End Function

    Protected Sub AdjustTimeframeToFitInfantsAgeCat(ByVal WicStatus As String, ByVal AgeCategoryID As String, ByVal DateOfBirth As Date, ByRef TimeframeStartDate As Date, ByRef TimeFrameEndDate As Date, ByVal MinAgeInMonths As Integer)

        ' Only tightens the window, clamping it to the infant's age band chosen by the category's
        ' minimum age: 6 gives 6 months to 1 year, 4 gives 4 to 6 months, 1 or 2 gives 1 to 4
        ' months, and 0 ends at 1 month. Example: with minimum age 4 and a window starting at 3
        ' months, the start moves to 4 months.
        If WicStatus = Enums.WicStatusCode.Infant Then

            If MinAgeInMonths = 6 Then
                If DateOfBirth.AddMonths(6) > TimeframeStartDate Then
                    TimeframeStartDate = DateOfBirth.AddMonths(6)
                End If
                If DateOfBirth.AddYears(1) < TimeFrameEndDate Then
                    TimeFrameEndDate = DateOfBirth.AddYears(1)
                End If
            ElseIf MinAgeInMonths = 4 Then
                If DateOfBirth.AddMonths(4) > TimeframeStartDate Then
                    TimeframeStartDate = DateOfBirth.AddMonths(4)
                End If
                If DateOfBirth.AddMonths(6) < TimeFrameEndDate Then
                    TimeFrameEndDate = DateOfBirth.AddMonths(6)
                End If
            ElseIf MinAgeInMonths = 1 OrElse MinAgeInMonths = 2 Then
                If DateOfBirth.AddMonths(1) > TimeframeStartDate Then
                    TimeframeStartDate = DateOfBirth.AddMonths(1)
                End If

                If DateOfBirth.AddMonths(4) < TimeFrameEndDate Then
                    TimeFrameEndDate = DateOfBirth.AddMonths(4)
                End If
            ElseIf MinAgeInMonths = 0 Then

                If DateOfBirth.AddMonths(1) < TimeFrameEndDate Then
                    TimeFrameEndDate = DateOfBirth.AddMonths(1)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' True when the member's current prescription was written for the same age category, with the
    ''' same id, minimum and maximum, that applies at FDTU, or when the infant needs a child package
    ''' or is an FBF infant at six months. Otherwise it logs a Fixable message naming the needed
    ''' category. It also sets mSelectedFoodPrescription.
    ''' </summary>
    Protected Function HasValidAgeCategoryRelatedPrescription(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date, Optional ByVal ShowWarning As Boolean = True) As Boolean

        'Determine if there are any properly related food items under the member's Active FP
        ' as at FD/TU for the new food instruments.

        Dim TestingAgeCategory As New AgeCategory

        Dim theCertifyingAgeCategory As New AgeCategory
        Dim AgeCatDescription As String = String.Empty
        Dim returnValue As Boolean = False
        Dim GoingFromInfantToChildProgram As Boolean = False
        ' These two infant cases pass without a prescription comparison.
        If MemberIssuance.InfantNeedsChildPKG(FDTU, LDTU) Or MemberIssuance.IsInfantFBFSixMonthOld(mFDTU) Then
            returnValue = True
        Else
            mSelectedFoodPrescription = GetCurrentPrescription(MemberIssuance, FDTU, LDTU)
            If mSelectedFoodPrescription IsNot Nothing Then
                theCertifyingAgeCategory = Me.GetAgeCategoryBasedOnSpecificDate(MemberIssuance, mSelectedFoodPrescription.PrescriptionDate)
                TestingAgeCategory = Me.GetAgeCategoryBasedOnSpecificDate(MemberIssuance, FDTU)

                ' A blank category on either side is reported through HandleException, and the
                ' function returns False without logging the age-category message.
                If (theCertifyingAgeCategory.AgeCategoryId.Trim.Length = 0) Or (TestingAgeCategory.AgeCategoryId.Trim.Length = 0) Then
                    HandleException("Can't compare agecategory at prescriptiondate and check FDTU.")
                    Exit Function
                End If

                If theCertifyingAgeCategory.AgeCategoryId = TestingAgeCategory.AgeCategoryId Then
                    If theCertifyingAgeCategory.MinAge = TestingAgeCategory.MinAge Then
                        If theCertifyingAgeCategory.MaxAge = TestingAgeCategory.MaxAge Then
                            returnValue = True
                        End If
                    End If
                End If
            End If
        End If

        If returnValue = False Then
            'If the member has NO active FP for the new food instruments, report the age category it is needed for.
            Dim filters As New Filters
            Dim descriptionAgeCategory As New AgeCategories

            ' Age categories are loaded once per instance and reused.
            If mAgeCategories Is Nothing Then
                mAgeCategories = New AgeCategories
                mLocalReferenceData.GetData(LocalReferenceData.TableEnum.AgeCategory, WIC.Common.Mapping.AgeCategoryMapping.GetMappings, mAgeCategories, Nothing, False)
            End If

            ' The message names the category that applies at the set's FDTU.
            Dim currentAgeCat = GetAgeCategoryBasedOnSpecificDate(MemberIssuance, FDTU)

            filters.Add(New Filter("WicStatusCode", OperatorType.Equal, currentAgeCat.WicStatusCode), ComparerType.And)
            filters.Add(New Filter("AgeCategoryId", OperatorType.Equal, currentAgeCat.AgeCategoryId), ComparerType.And)

            descriptionAgeCategory = mAgeCategories.Search(filters)
            If descriptionAgeCategory IsNot Nothing Then
                AgeCatDescription = "( " & descriptionAgeCategory(0).Description & " )"
            End If

            Dim Msg As String = "There is no appropriate food prescription available for age category " & AgeCatDescription & " to generate the benefit set for " & FDTU.ToString("MM/dd/yyyy") & "-" & LDTU.ToString("MM/dd/yyyy") & "."
            AddError(MemberIssuance.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)


        End If
        Return returnValue
    End Function

    Protected Function GetAgeCategoryBasedOnSpecificDate(ByVal memberIssuance As MemberIssuance, ByVal asOfDate As Date) As AgeCategory
        Return WIC.Participant.ParticipantUtils.GetAgeCategoryBasedOnSpecificDate(memberIssuance.WicStatusCode, memberIssuance.DateOfbirth, asOfDate)
    End Function

    ''' <summary>
    ''' Checks the period held in mPrintedFDTU, mFDTU and mLDTU for one member, in order: duplicate
    ''' of an issued set, end of certification or eligibility, age-appropriate prescription,
    ''' effective prescription, FBF infant timing, breastfeeding formula limit, bloodwork, special
    ''' item end dates, active items, and the infant-to-child switch. The first failing test decides
    ''' the result, and most tests log a message.
    ''' </summary>
    Protected Function IsValidBenefitsPeriod(ByRef MI As MemberIssuance, ByVal bFirstSet As Boolean) As InvalidBenefitReason

        Dim actualPFDTU As Date
        Dim pfdtuMonthYear As String
        Dim fdtuMonthYear As String
        Dim effDateMonthYear As String
        Dim termDateMonthYear As String
        Dim thisResult As InvalidBenefitReason = InvalidBenefitReason.ibrIsValidBenefit
        Dim age As Integer = 0
        Dim effectiveDateForNextSetCalculations As Date = Date.Today

        ' A missing printed FDTU defaults to the FDTU, so the month tests below always have a
        ' date.
        If mPrintedFDTU = Nothing Then
            mPrintedFDTU = mFDTU
        End If

        Try
            ' Computed before any change to the candidate list; it decides whether the all-issued
            ' message is Unfixable or Fixable.
            Dim isFirstSetOfBenefits As Boolean = mPossibleFISetListItems.IsFirstSetOfBenefits(MI.StateWicId, mFDTU, mLDTU)

            'do they have an current FI set listed
            If mHHIssuedFiSetListItems.ListContainsMatchingSetWithDates(MI.StateWicId, mPrintedFDTU, mFDTU, mLDTU) Then
                ' A set matching an issued one on all three dates is reported as a duplicate,
                ' without a message.
                Return InvalidBenefitReason.ibrDuplicateBenefitDates
            End If
            ' The reference start date depends on status: birth for infants, certification
            ' effective date for children and pregnant members, delivery date for breastfeeding
            ' and non-breastfeeding members.
            effectiveDateForNextSetCalculations = MI.GetTrueCertEffectiveDate
            Dim trueCertEffectiveDate As Date = MI.FirstFdtuForCertification

            Dim startDate As Date
            Select Case MI.WicStatusCode

                Case Enums.WicStatusCode.Infant
                    startDate = MI.DateOfbirth
                Case Enums.WicStatusCode.Child
                    startDate = effectiveDateForNextSetCalculations

                Case Enums.WicStatusCode.BreastFeeding, Enums.WicStatusCode.NonBreastFeeding
                    startDate = MI.ActualDeliveryDate

                Case Enums.WicStatusCode.Pregnant
                    startDate = effectiveDateForNextSetCalculations

            End Select

            ' When the reference date is before the first FDTU of the certification, it is moved
            ' forward by MonthDiff months and the leftover days are kept in age, which later
            ' lengthens the certification end date.
            If trueCertEffectiveDate <> Nothing AndAlso startDate < trueCertEffectiveDate Then
                Dim MonthsDiff As Integer = WIC.Common.Utilities.MonthDiff(startDate, trueCertEffectiveDate)
                startDate = CDate(DateAdd(DateInterval.Month, MonthsDiff, startDate))
                age = CInt(DateDiff(DateInterval.Day, startDate, trueCertEffectiveDate))
            End If

            Dim effectiveDateForEndDateCalc As Date = MI.CertEndDate
            ' The day offset applies only when the reference date and first FDTU fall in different
            ' months.
            If Microsoft.VisualBasic.DateAndTime.Month(startDate) <> Microsoft.VisualBasic.DateAndTime.Month(trueCertEffectiveDate) Then
                effectiveDateForEndDateCalc = CDate(DateAdd(DateInterval.Day, age, MI.CertEndDate))
            End If

            Dim ThisCertEndDate As Date = effectiveDateForEndDateCalc

            ' The dates below become yyyyMM strings with zero-padded months, so their CInt values
            ' order by year and then month. Example: month 7 of year Y gives Y followed by "07".
            ' pfdtuMonthYear holds the certification end month despite its name.
            Dim EndDateMonth As String = ThisCertEndDate.Month.ToString()
            If EndDateMonth.Length = 1 Then
                EndDateMonth = "0" & EndDateMonth
            End If

            'prepare a year that month specifics
            pfdtuMonthYear = ThisCertEndDate.Year.ToString() & EndDateMonth

            ' If printed fdtu and current fdtu are in the
            ' same month, allow an issuance to happen.
            actualPFDTU = mPrintedFDTU

            Dim thisCheckPFDTU As Date = actualPFDTU

            Dim ThisCheckPFDTUMonth As String = thisCheckPFDTU.Month.ToString()
            If ThisCheckPFDTUMonth.Length = 1 Then
                ThisCheckPFDTUMonth = "0" & ThisCheckPFDTUMonth
            End If
            fdtuMonthYear = (thisCheckPFDTU.Year.ToString() & ThisCheckPFDTUMonth)

            'prepare a year that month specifics
            Dim ThisCertMonth As String = effectiveDateForNextSetCalculations.Month.ToString()
            If ThisCertMonth.Length = 1 Then
                ThisCertMonth = "0" & ThisCertMonth
            End If
            effDateMonthYear = (effectiveDateForNextSetCalculations.Year.ToString() & ThisCertMonth)
            ' The categorical ineligibility date is formatted the same way, giving
            ' termDateMonthYear.
            Dim ThisCategoricalineligibilityMonth As String = MI.CategoricalineligibilityDate.Month.ToString()
            If ThisCategoricalineligibilityMonth.Length = 1 Then
                ThisCategoricalineligibilityMonth = "0" & ThisCategoricalineligibilityMonth
            End If

            termDateMonthYear = (MI.CategoricalineligibilityDate.Year.ToString() & ThisCategoricalineligibilityMonth)

            Dim testcertenddateeligibility As Boolean = False


            ' True when FDTU is after the certification end, the certification termination or the
            ' categorical ineligibility date, each counted only when set.
            If Not (MI.CertEndDate = Nothing OrElse mFDTU <= MI.CertEndDate) Or
            Not (MI.CertTermDate = Nothing OrElse mFDTU <= MI.CertTermDate) Or
            Not (MI.CategoricalineligibilityDate = Nothing OrElse mFDTU <= MI.CategoricalineligibilityDate) Then

                testcertenddateeligibility = True
            End If

            ' Entered when the set is past an end date, or when the set prints in or after the
            ' certification end month of a certification that began in an earlier month.
            If testcertenddateeligibility Or
                (CInt(fdtuMonthYear) >= CInt(pfdtuMonthYear) AndAlso CInt(effDateMonthYear) < CInt(pfdtuMonthYear)) Then

                Dim haveAllBenefitsBeenIssued As Boolean = False

                If Not testcertenddateeligibility Then

                    ' Printing in the certification end month is the last-set case. It counts as
                    ' all issued only under the condition below.
                    If CInt(fdtuMonthYear) = CInt(pfdtuMonthYear) Then 'means that this is their last benefit and fi set

                        ' As written, the status tests reduce to: status is Child, the
                        ' suggest-last-benefit-for-children rule is off, and the set month differs
                        ' from the categorical ineligibility month.
                        If (MI.WicStatusCode <> Enums.WicStatusCode.Infant) And (MI.WicStatusCode <> Enums.WicStatusCode.Pregnant) And ((MI.WicStatusCode = Enums.WicStatusCode.Child) And Not BR_GetSuggestLastBenefitForChildren) And (CInt(fdtuMonthYear) <> CInt(termDateMonthYear)) Then

                            haveAllBenefitsBeenIssued = True

                        End If
                    Else

                        ' Printing after the certification end month always counts as all issued.
                        haveAllBenefitsBeenIssued = True
                    End If
                Else

                    ' Being past an end date always counts as all issued.
                    haveAllBenefitsBeenIssued = True
                End If

                If haveAllBenefitsBeenIssued Then

                    ' On a first set the message is Unfixable, and in the first pass it carries
                    ' check 0, so PostProcess can hide the row; on later sets it is Fixable.
                    If isFirstSetOfBenefits Then
                        Dim Msg As String = "Has been issued all Food Instruments for their current certification."
                        AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Unfixable)
                    Else

                        Dim Msg As String = "Will be issued all Benefits for their current certification. Benefits will not be issued for " & mFDTU & "-" & mLDTU & "."
                        AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                    End If
                    MI.CanAvailBenefits = False
                    Return InvalidBenefitReason.ibrAllBenefitsAlreadyIssued
                End If
            End If

            ' Infants and children need a prescription matching their current age category.
            ' Members whose first benefit already had a warning continue despite a mismatch.
            If ((MI.WicStatusCode = Enums.WicStatusCode.Infant) Or (MI.WicStatusCode = Enums.WicStatusCode.Child)) AndAlso
            Not HasValidAgeCategoryRelatedPrescription(MI, mFDTU, mLDTU, ShowWarning:=True) Then
                If MI.FirstBenefitHadWarning = True Then
                    If bFirstSet Then
                        MI.FirstBenefitHadWarning = True
                    End If
                Else
                    Return InvalidBenefitReason.ibrMissingFoodPrescription
                End If

            End If

            ' Selects the prescription for this exact period; CheckRXEndDate below depends on this
            ' selection.
            mSelectedFoodPrescription = GetCurrentPrescription(MI, mFDTU, mLDTU)
            ' Infants needing a child package and FBF infants at six months skip this test.
            ' Otherwise a missing prescription, or one dated after FDTU, fails.
            If Not MI.InfantNeedsChildPKG(mFDTU, mLDTU) AndAlso Not MI.IsInfantFBFSixMonthOld(mFDTU) Then
                If mSelectedFoodPrescription Is Nothing OrElse mSelectedFoodPrescription.PrescriptionDate > mFDTU Then
                    Dim Msg As String = "Needs an effective food prescription for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."
                    AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                    MI.CanAvailBenefits = False
                    ' A warning member still gets the warning result, so DetermineBenefits
                    ' continues on the issuance path, but CanAvailBenefits has already been
                    ' cleared.
                    If MI.FirstBenefitHadWarning Then
                        ' Return invalid benefit with warning if the member already has a warning,
                        ' for example when both old and new prescriptions exist within a cert
                        Return InvalidBenefitReason.ibrIsValidBenefitWithWarning
                    Else
                        Return InvalidBenefitReason.ibrMissingFoodPrescription
                    End If
                End If
            End If

            ' Applies to a fully breastfed infant's first set with an FDTU before 9 months of age.
            If isFirstSetOfBenefits AndAlso MI.WicStatusCode = Enums.WicStatusCode.Infant AndAlso MI.AmountBreastfeedingCode = "1" AndAlso mFDTU < DateAdd(DateInterval.Month, 9, MI.DateOfbirth) Then

                Dim daysDiff As Integer
                Dim allowedDaysBeforeSixMonths As Integer = 0

                ' Days from FDTU to the 6-month birthday, compared against an allowance by
                ' frequency: 87 days for "T", 57 for "B", otherwise the future-benefits rule.
                ' Example: 60 days for a "B" member is more than 57, so the set is refused.
                daysDiff = CInt(DateDiff(DateInterval.Day, mFDTU, CDate(DateAdd(DateInterval.Month, 6, MI.DateOfbirth))))
                Select Case MI.IssuanceFrequency
                    Case "T"
                        allowedDaysBeforeSixMonths = 87
                    Case "B"
                        allowedDaysBeforeSixMonths = 57
                    Case Else
                        allowedDaysBeforeSixMonths = BR_GetAllowFutureBenefitsWithinDays
                End Select
                If daysDiff > allowedDaysBeforeSixMonths Then
                    Dim Msg As String = "Fully breastfed and cannot receive benefits until they are 6 months old."
                    AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Unfixable)
                    Return InvalidBenefitReason.ibrFBF6monthOldNotDueBenefitsYet
                End If
            End If

            If MI.WicStatusCode = Enums.WicStatusCode.BreastFeeding Then

                Dim nextInfantBirthdaymorethan1yr As Date = DateAdd(DateInterval.Month, 6, MI.GreaterThanMaxDOB)
                ' The cutoff is the last day of the month containing GreaterThanMaxDOB plus 6
                ' months. A breastfeeding member with no such date, or a printed FDTU after the
                ' cutoff, is refused.
                Dim infantsbenefitcertlastday As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New Date(nextInfantBirthdaymorethan1yr.Year, nextInfantBirthdaymorethan1yr.Month, 1)))
                If MI.GreaterThanMaxDOB = Nothing OrElse mPrintedFDTU > infantsbenefitcertlastday Then
                    Dim Msg As String = "Breastfeeding and cannot receive benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & " because her infant is getting more than the maximum amount of formula."
                    AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Unfixable)
                    Return InvalidBenefitReason.ibrInfantGettingMoreThanMaxFormula
                End If
            End If

            ' The bloodwork test only logs a message when FDTU is on or after the delayed
            ' bloodwork date plus the limit in months; it does not change the result.
            If BR_RequiresBWNote Then
                Dim BWIssuanceLimit As Integer = BR_GetBWIssuanceLimit
                If BWIssuanceLimit <> Nothing Then
                    Dim DelayedBloodWorkDate As Date = MI.DelayedBloodworkDate
                    Dim MonthsDateWithLimit As Date = Nothing

                    If DelayedBloodWorkDate <> Nothing Then
                        MonthsDateWithLimit = DelayedBloodWorkDate.AddMonths(BWIssuanceLimit)

                        If mFDTU >= MonthsDateWithLimit Then
                            Dim Msg As String = "Needs BloodWork for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."
                            AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                        End If
                    End If
                End If
            End If

            ' A special item past its end date is kept as ibrCannotHaveCheck, but the tests below
            ' can still return first.
            If Me.CheckRXEndDate(MI, mFDTU, mLDTU) Then
                thisResult = InvalidBenefitReason.ibrCannotHaveCheck
            End If

            ' Also fails when any prescription item is inactive, not yet effective or expired.
            If Not Me.HasValidPrescription(MI, mFDTU, mLDTU, mPrintedFDTU) Then
                Dim Msg As String = "Needs an effective food prescription for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."
                AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                Return InvalidBenefitReason.ibrMissingFoodPrescription
            End If


            'table above does not tell if they have to change from Infant to Child Prescriptions.
            If CheckInfantToChild(MI, mFDTU, mLDTU) Then
                ' An infant whose set crosses the first birthday with no child prescription gets a
                ' warning, and a clean result becomes ibrIsValidBenefitWithWarning.
                Dim Msg As String = "A child food package was not found. An infant food prescription will be used instead to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."
                If MI.BenefitsIssuanceSet.Count + 1 = MI.NumberOfPossibleChecks Then
                    AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Warning)
                Else
                    AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Warning)
                End If
                If (thisResult = InvalidBenefitReason.ibrIsValidBenefit) Then
                    Return InvalidBenefitReason.ibrIsValidBenefitWithWarning
                Else
                    Return thisResult
                End If
            End If

            ' Returns ibrIsValidBenefit or the ibrCannotHaveCheck value kept above.
            If thisResult = InvalidBenefitReason.ibrIsValidBenefit Then
                Return InvalidBenefitReason.ibrIsValidBenefit
            Else
                Return thisResult
            End If
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' True when a current prescription exists for the period and all its items are active and
    ''' within their dates.
    ''' </summary>
    Protected Function HasValidPrescription(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date, ByVal printedfdtu As Date) As Boolean

        ' For an FBF infant at six months, the period is replaced by one starting at the 6-month
        ' birthday.
        If MemberIssuance.IsInfantFBFSixMonthOld(FDTU) Then
            FDTU = CDate(DateAdd(DateInterval.Month, 6, MemberIssuance.DateOfbirth))
            ' LDTU is one day short of a month later, capped at the end of the following month.
            ' Example: a start on the 31st of month 1 makes DateSerial(year, 2, 31) roll into
            ' month 3, and the cap DateSerial(year, 3, 0) brings LDTU back to the last day of
            ' month 2.
            LDTU = DateSerial(Microsoft.VisualBasic.DateAndTime.Year(FDTU), Microsoft.VisualBasic.DateAndTime.Month(FDTU) + 1, FDTU.Day).AddDays(-1)
            If LDTU > DateSerial(Microsoft.VisualBasic.DateAndTime.Year(FDTU), Microsoft.VisualBasic.DateAndTime.Month(FDTU) + 2, 0) Then LDTU = DateSerial(Microsoft.VisualBasic.DateAndTime.Year(FDTU), Microsoft.VisualBasic.DateAndTime.Month(FDTU) + 2, 0)
        End If

        ' Stores the selection in mSelectedFoodPrescription, where later steps pick it up.
        mSelectedFoodPrescription = GetCurrentPrescription(MemberIssuance, FDTU, LDTU)


        If mSelectedFoodPrescription IsNot Nothing Then
            If CheckFoodItemsActiveAndExpired(mSelectedFoodPrescription, MemberIssuance, printedfdtu, FDTU, LDTU) Then
                Return False
            End If
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Keeps prescriptions dated within the range, inclusive at both ends.
    ''' </summary>
    Protected Function GetValidFoodPrescriptions(ByVal foodPrescriptions As FoodPrescriptions, ByVal effectiveDate As Date, ByVal enddate As Date) As FoodPrescriptions
        Dim filters As New Filters
        filters.Add(New Filter("PrescriptionDate", OperatorType.GreaterThanOrEqual, effectiveDate), ComparerType.And)
        filters.Add(New Filter("PrescriptionDate", OperatorType.LessThanOrEqual, enddate), ComparerType.And)


        Return foodPrescriptions.Search(filters)

    End Function

    ''' <summary>
    ''' Chooses the prescription for a period: among prescriptions dated from certification start to
    ''' LDTU, the one matching the member's status at FDTU and closest on or before FDTU, or today
    ''' when FDTU is past. For an infant who is a child by LDTU, a child prescription on or before
    ''' LDTU takes its place. Returns Nothing when none fits.
    ''' </summary>
    Protected Function GetCurrentPrescription(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date) As FoodPrescription

        Try

            Dim CurrentSelect As Integer
            Dim CurrentSelectDifferentialDays As Integer
            Dim PossibleSelect As Integer = 0

            Dim PossibleSelectDifferentialDays As Integer

            'Get the food prescriptions for the timeframe provided
            Dim ValidFoodPrescriptions As FoodPrescriptions = GetValidFoodPrescriptions(MemberIssuance.FoodPrescriptions, MemberIssuance.CertStartDate, LDTU)
            Dim EarliestValueFound As Boolean = False
            Dim localSidePrescriptionDates As Date
            'determines the next rx that is closest to the FDTU that is within the cert.
            If ValidFoodPrescriptions.Count = 0 Then
                'Scenario 1: no prescriptions within the cert so reach back 12 months to get the last prescription.
                Dim localStartdate As Date = DateAdd(DateInterval.Day, 1, MemberIssuance.GetTrueCertEffectiveDate)
                Dim localEndDate As Date = DateAdd(DateInterval.Year, 1, localStartdate)
                Dim filters As New Filters
                Dim selectedCerts As Certifications

                filters.Add(New Filter("StartDate", OperatorType.GreaterThanOrEqual, localStartdate), ComparerType.And)
                filters.Add(New Filter("EndDate", OperatorType.LessThanOrEqual, localEndDate), ComparerType.And)
                selectedCerts = MemberIssuance.Certifications.Search(filters)

                If selectedCerts.Count > 0 Then
                    'if they have a previous cert w/in 12 months, then get most recent prescription from it.
                    ValidFoodPrescriptions = GetValidFoodPrescriptions(MemberIssuance.FoodPrescriptions, selectedCerts(0).StartDate, selectedCerts(0).EndDate)
                Else
                    'no previous cert to get rx from.
                    Exit Function
                End If
            ElseIf ValidFoodPrescriptions.Count > 0 Then

                Dim TestingFDTU As Date
                'Scenario 2: select the prescription closest to the FDTU (or today when the FDTU is in the past).
                If FDTU < Date.Today Then
                    TestingFDTU = Date.Today
                Else
                    TestingFDTU = FDTU
                End If

                EarliestValueFound = False

                ' The status expected on the test date decides which prescriptions are considered.
                Dim currentDateWicStatusCodeBasedOnTestingFDTU = MemberIssuance.GetWicStatusAsOfDate(MemberIssuance.WicStatusCode, MemberIssuance.DateOfbirth, TestingFDTU)

                For FPCtr As Integer = 0 To ValidFoodPrescriptions.Count - 1

                    Dim theFP As FoodPrescription = ValidFoodPrescriptions(FPCtr)
                    If theFP.WicStatusCode = currentDateWicStatusCodeBasedOnTestingFDTU Then

                        localSidePrescriptionDates = theFP.PrescriptionDate
                        PossibleSelectDifferentialDays = CInt(DateDiff(DateInterval.Day, localSidePrescriptionDates, TestingFDTU))
                        ' Prescriptions dated after the test date are skipped.
                        If PossibleSelectDifferentialDays >= 0 Then
                            PossibleSelect += 1
                            If PossibleSelect = 1 Then CurrentSelectDifferentialDays = PossibleSelectDifferentialDays
                            ' Using "<=" means that of two equally close prescriptions the later
                            ' one in the list wins. Example: prescriptions dated 40, 10 and -5
                            ' days relative to the test date give differences of 40, 10 and -5;
                            ' the last is skipped and the one at 10 days is chosen.
                            If PossibleSelectDifferentialDays <= CurrentSelectDifferentialDays Then
                                EarliestValueFound = True
                                CurrentSelectDifferentialDays = PossibleSelectDifferentialDays
                                CurrentSelect = FPCtr
                            End If
                        End If
                    End If
                Next
                ' An infant who becomes a child by LDTU switches to a child prescription on or
                ' before LDTU. If several qualify, the last in list order is used, not the
                ' closest.
                If currentDateWicStatusCodeBasedOnTestingFDTU = Enums.WicStatusCode.Infant Then
                    Dim ldtuWicStatusCode = MemberIssuance.GetWicStatusAsOfDate(MemberIssuance.WicStatusCode, MemberIssuance.DateOfbirth, LDTU)
                    If ldtuWicStatusCode = Enums.WicStatusCode.Child Then
                        For FPCtr As Integer = 0 To ValidFoodPrescriptions.Count - 1

                            Dim theFP As FoodPrescription = ValidFoodPrescriptions(FPCtr)
                            If theFP.WicStatusCode = ldtuWicStatusCode Then

                                localSidePrescriptionDates = theFP.PrescriptionDate

                                PossibleSelectDifferentialDays = CInt(DateDiff(DateInterval.Day, localSidePrescriptionDates, LDTU))
                                If PossibleSelectDifferentialDays >= 0 Then
                                    EarliestValueFound = True

                                    CurrentSelect = FPCtr
                                End If
                            End If
                        Next
                    End If
                End If

            End If

            ' Without a qualifying prescription the result is Nothing.
            If EarliestValueFound Then
                Return CType(ValidFoodPrescriptions(CurrentSelect), FoodPrescription)
            Else
                Return Nothing
            End If

        Catch ex As Exception

            Throw
        Finally

        End Try

    End Function

    ''' <summary>
    ''' True when an infant's set crosses the first birthday (under 365 days old at FDTU and over
    ''' 365 at LDTU) and no child prescription is dated within the set.
    ''' </summary>
    Protected Function CheckInfantToChild(ByVal memberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date) As Boolean

        Try
            If memberIssuance.WicStatusCode = Enums.WicStatusCode.Infant AndAlso DateDiff(DateInterval.Day, memberIssuance.DateOfbirth, FDTU) < 365 And DateDiff(DateInterval.Day, memberIssuance.DateOfbirth, LDTU) > 365 Then
                Dim theseFoodPrescriptions As FoodPrescriptions = GetValidFoodPrescriptions(memberIssuance.FoodPrescriptions, FDTU, LDTU)
                For Each thisfp As FoodPrescription In theseFoodPrescriptions
                    If thisfp.WicStatusCode = Enums.WicStatusCode.Child Then
                        Return False
                    End If
                Next
                Return True
            End If

            Return False

        Catch ex As Exception

            Throw
        End Try

    End Function

    ''' <summary>
    ''' Flags the selected prescription's special items whose end date is before FDTU, clearing
    ''' eligibility and logging one message per item. It reads mSelectedFoodPrescription, so it
    ''' depends on the selection made just before it.
    ''' </summary>
    Protected Function CheckRXEndDate(ByVal memberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date) As Boolean

        Dim Msg As String
        Dim hasError As Boolean = False

        'Check to see if a prescription has special item expiration
        If mSelectedFoodPrescription IsNot Nothing Then
            For Each fpi As FoodPrescriptionItem In mSelectedFoodPrescription.FoodPrescriptionItems
                If Not (fpi.SpecialRxEndDate = Nothing) Then
                    If FDTU > fpi.SpecialRxEndDate Then
                        'The special item has expired so we need to error out
                        memberIssuance.CanAvailBenefits = False
                        hasError = True
                        Dim foodItem As FoodItem = mFoodInfo.GetFoodItem(fpi.FoodItemId)
                        Msg = "Food prescription contains special prescription """ & CStr(fpi.FoodItemId) & " - " & foodItem.Description & """ which expires on " & fpi.SpecialRxEndDate.ToString("MM/dd/yyyy") & " for benefit set " & FDTU.ToString("MM/dd/yyyy") & "-" & LDTU.ToString("MM/dd/yyyy") & "."
                        AddError(memberIssuance.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                    End If
                End If
            Next
        End If

        Return hasError
    End Function

    ''' <summary>
    ''' Returns False, clears eligibility and logs a message only when a proof is pending and the
    ''' one allowed set was already issued; every other case returns True.
    ''' </summary>
    Protected Function FirstSetAllowed(ByRef MI As MemberIssuance) As Boolean
        ' See if any more sets are allowed.
        ' If not, then log an appropriate message.

        If MI.PendingProof OrElse MI.ResidencyProof = BR_GetPendingResidencyProofValue Then
            If MI.PendingProofBenefitIssued Then
                Dim Msg As String = "Has a proof pending and has already received the one set of benefits allowed."
                AddError(MI.StateWicId, Msg, mCheckNumber, EnumErrorLevel.Fixable)
                MI.CanAvailBenefits = False
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Extra sets beyond the first: 0 for monthly, 1 for bimonthly, 2 for trimonthly. An unknown
    ''' code leaves the Integer default 0.
    ''' </summary>
    Protected Function GetAdditionalSetCount(ByRef MI As MemberIssuance) As Integer
        Dim theReturn As Integer
        Dim MrIssuanceFrequency As String
        MrIssuanceFrequency = GetIssuanceFrequency(MI.IssuanceFrequency)
        Select Case MrIssuanceFrequency
            Case MONTHLY
                theReturn = 0
            Case BIMONTHLY
                theReturn = 1
            Case TRIMONTHLY
                theReturn = 2
        End Select
        Return theReturn
    End Function

    ''' <summary>
    ''' Uses the member's own frequency when present, otherwise the frequency of the single service
    ''' site matching the staff member's clinic and agency, and otherwise falls back to trimonthly.
    ''' </summary>
    Protected Function GetIssuanceFrequency(ByVal memberIssuanceFrequency As String) As String
        Dim ClinicIssuanceFrequency As String
        Dim result As String = TRIMONTHLY
        If memberIssuanceFrequency <> "" Then
            result = memberIssuanceFrequency
        ElseIf WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId.ToString <> "" Then
            ' Service sites are loaded from the reference cache on every call that reaches this
            ' branch.
            Dim allserviceSites As New ServiceSites
            Dim thisServiceSites As New ServiceSites
            mLocalReferenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, allserviceSites, Nothing, False)

            Dim filters As New Filters
            filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId.ToString), ComparerType.And)
            filters.Add(New Filter("AgencyId", OperatorType.Equal, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId.ToString), ComparerType.And)
            thisServiceSites = allserviceSites.Search(filters)

            filters = Nothing
            ' Zero or several matching sites leave the trimonthly default.
            If thisServiceSites.Count = 1 Then
                If thisServiceSites(0).IssuanceFrequencyCode.ToString <> "" Then
                    ClinicIssuanceFrequency = thisServiceSites(0).IssuanceFrequencyCode
                    result = ClinicIssuanceFrequency
                End If
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' For a child in the year after the first birthday whose certification does not start on that
    ''' birthday and starts less than 6 months after it, returns the birthday; otherwise returns the
    ''' certification start. The date is returned as a string and parsed again by the caller.
    ''' </summary>
    Protected Function GetChildRXStartDate(ByVal memberIssuance As MemberIssuance) As String

        Try
            Dim AgeTypes As Collection
            Dim DateOfChild As Date
            If memberIssuance.GetTrueCertEffectiveDate <> Nothing Then
                AgeTypes = Me.GetAgeWithTypes(memberIssuance.DateOfbirth, Date.Today)

                ' Item 1 is the years part of the age as of today.
                If AgeTypes.Item(1) = 1 Then
                    DateOfChild = CDate(DateAdd(DateInterval.Year, 1, memberIssuance.DateOfbirth))
                    If DateOfChild <> memberIssuance.CertStartDate Then
                        If memberIssuance.CertStartDate < CDate(DateAdd(DateInterval.Month, 6, DateOfChild)) Then
                            Return CStr(DateOfChild)
                        End If
                    End If
                End If
            End If
            Return CStr(memberIssuance.CertStartDate)

        Catch ex As Exception
            Throw
        End Try


    End Function

    ''' <summary>
    ''' Returns a 1-based Collection of years, months and days between two dates, borrowing from
    ''' months and years when the later parts are smaller. Example: from the 20th of a 31-day month
    ''' to the 5th two months later gives 0 years, 2 months and -15 days, which becomes 1 month and
    ''' 5 + (31 - 20) = 16 days.
    ''' </summary>
    Protected Function GetAgeWithTypes(ByVal StartDate As Date, ByVal EndDate As Date) As Collection
        Dim theAges As New Collection
        Try
            Dim FirstYear As Integer = DatePart(Microsoft.VisualBasic.DateInterval.Year, StartDate)
            Dim SecondYear As Integer = DatePart(Microsoft.VisualBasic.DateInterval.Year, EndDate)
            Dim years As Integer = SecondYear - FirstYear

            Dim FirstMonth As Integer = DatePart(Microsoft.VisualBasic.DateInterval.Month, StartDate)
            Dim SecondMonth As Integer = DatePart(Microsoft.VisualBasic.DateInterval.Month, EndDate)
            Dim months As Integer = SecondMonth - FirstMonth

            Dim FirstDay As Integer = CInt(DatePart(Microsoft.VisualBasic.DateInterval.Day, StartDate))
            Dim SecondDay As Integer = CInt(DatePart(Microsoft.VisualBasic.DateInterval.Day, EndDate))
            Dim Days As Integer = SecondDay - FirstDay

            ' Borrowing adds the days left in the start date's month, not the month before the end
            ' date.
            If Days < 0 Then
                months = months - 1
                Days = SecondDay + (Date.DaysInMonth(FirstYear, FirstMonth) - FirstDay)
            End If
            If months < 0 Then
                years = years - 1
                months = 12 + months
            End If

            theAges.Add(years, Nothing, Nothing, Nothing)
            theAges.Add(months, Nothing, Nothing, Nothing)
            theAges.Add(Days, Nothing, Nothing, Nothing)
            Return theAges
        Catch ex As Exception
            Throw
        End Try


    End Function

    ''' <summary>
    ''' Participation month as yyyyMM, used to compare sets by month.
    ''' </summary>
    Protected Function CalculateParticipationDate(ByVal printedFDTU As Date) As String
        Return Format(printedFDTU, "yyyyMM")
    End Function

    ''' <summary>
    ''' Adds a member's issued sets to the household list. Voided sets are left out, and sets are
    ''' also left out when the first set seen with the same LDTU had all unpaid instruments voided.
    ''' Afterwards, for each voided set whose dates are not already present,
    ''' UpdateFDTUofSetWithPFDTUandLDTU is called with that set's FDTU.
    ''' </summary>
    Protected Sub addItemsToHHIssuedFiSetListItems(ByVal mi As MemberIssuance)

        ' The flag is reset per member, so after the household loop it describes only the last
        ' member.
        mHasVoidedFoodInstruments = False

        Dim AllUnpaidInstrumentsVoided As Boolean
        Dim SortByPFDTU As New SortedDictionary(Of Date, Boolean)

        For Each originalInstrumentSet As FoodInstrumentSetListItem In mi.OriginaltempFiSetListItems

            ' Keyed by LDTU despite the dictionary's name: the first set seen for an LDTU decides
            ' the voided-unpaid value for all later sets with that LDTU.
            If SortByPFDTU.ContainsKey(originalInstrumentSet.LastUseDate) Then
                AllUnpaidInstrumentsVoided = SortByPFDTU(originalInstrumentSet.LastUseDate)
            Else
                AllUnpaidInstrumentsVoided = originalInstrumentSet.AllUnpaidInstrumentsVoided
                SortByPFDTU.Add(originalInstrumentSet.LastUseDate, AllUnpaidInstrumentsVoided)
            End If

            ' Any voided set raises the flag, whatever its voided-unpaid value.
            If originalInstrumentSet.VoidedDate = Nothing Then
                If Not AllUnpaidInstrumentsVoided Then
                    mHHIssuedFiSetListItems.Add(originalInstrumentSet)
                End If
            Else
                mHasVoidedFoodInstruments = True
            End If
        Next

        For Each originalInstrumentSet As FoodInstrumentSetListItem In mi.OriginaltempFiSetListItems

            If Not originalInstrumentSet.VoidedDate = Nothing Then
                ' The second pass runs after all non-voided sets are in, so a voided set whose
                ' dates match a kept set changes nothing.
                If Not mHHIssuedFiSetListItems.HasSetAlready(originalInstrumentSet.StateWicId, originalInstrumentSet.PrintedFDTU, originalInstrumentSet.LastUseDate) Then
                    mHHIssuedFiSetListItems.UpdateFDTUofSetWithPFDTUandLDTU(originalInstrumentSet.FirstUseDate, originalInstrumentSet.StateWicId, originalInstrumentSet.PrintedFDTU, originalInstrumentSet.LastUseDate)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Aligns the household's candidate sets to one target LDTU. Sets ending after it are shortened
    ''' when their FDTU allows, and sets ending before it are rebuilt to end on it. When no target
    ''' is given, the target comes from issued sets or from the candidates.
    ''' </summary>
    Protected Sub CycleAdjust(ByVal ldtuToAlignTo As Date, ByRef MemberIssuanceList As MemberIssuanceList, ByRef terminatedWicIds As String)
        'allow multiple cycle adjusts per household

        If Me.mHouseholdHasPendingIssuancesToAlignTo AndAlso Not mCanManuallyCycleAdjust Then
            ' With pending issuances, and manual adjustment not allowed, the target is the
            ' earliest valid issued LDTU after the earliest candidate FDTU, replacing the
            ' parameter.
            ldtuToAlignTo = mHHIssuedFiSetListItems.GetEarliestValidLDTUAfterGivenDate(Me.mPossibleFISetListItems.GetEarliestFDTUAfterGivenDate(Nothing, ""), "")
        End If

        ' With no target, a window is built and the target is taken from it.
        If ldtuToAlignTo = Nothing Then

            ' With issued sets, the window starts at the household's latest issued LDTU and ends
            ' at an earliest candidate LDTU.
            If mHHIssuedFiSetListItems.Count > 0 Then
                'handle scenarios where the position of a terminated person relative to the batch periods forces more of
                'a cycle adjust than normal.
                mCycleAdjustRange.StartDate = mHHIssuedFiSetListItems.GetLatestLDTUAfterGivenDate(Nothing, "")
                Dim myStateWicIdOfEarlierPrintedBenefit As String = String.Empty, earliestTermedMember As String = String.Empty, latestTermedMember As String = String.Empty, latestTermedChecklessActiveMember As String = String.Empty

                ' Finds the member or members whose issued set ends on the window start. A member
                ' in terminatedWicIds is noted as latestTermedMember and any other as
                ' latestTermedChecklessActiveMember; the latter, when found, decides the window
                ' end.
                For Each fis As FoodInstrumentSetListItem In mHHIssuedFiSetListItems
                    If fis.LastUseDate = mCycleAdjustRange.StartDate Then
                        myStateWicIdOfEarlierPrintedBenefit = fis.StateWicId
                        If latestTermedMember = myStateWicIdOfEarlierPrintedBenefit Then
                            myStateWicIdOfEarlierPrintedBenefit = String.Empty

                        ElseIf earliestTermedMember <> myStateWicIdOfEarlierPrintedBenefit Then
                            earliestTermedMember = myStateWicIdOfEarlierPrintedBenefit

                            If terminatedWicIds.Contains(earliestTermedMember) Then
                                latestTermedMember = earliestTermedMember
                            Else

                                latestTermedChecklessActiveMember = earliestTermedMember
                            End If

                        End If

                    End If
                Next

                If latestTermedMember = myStateWicIdOfEarlierPrintedBenefit Then
                    myStateWicIdOfEarlierPrintedBenefit = String.Empty
                End If
                If latestTermedChecklessActiveMember <> String.Empty Then
                    myStateWicIdOfEarlierPrintedBenefit = latestTermedChecklessActiveMember
                End If
                ' The window ends at that member's earliest candidate LDTU, falling back to the
                ' household's earliest.
                If myStateWicIdOfEarlierPrintedBenefit <> String.Empty Then
                    mCycleAdjustRange.EndDate = mPossibleFISetListItems.GetEarliestValidLDTUAfterGivenDate(Nothing, myStateWicIdOfEarlierPrintedBenefit)
                    If mCycleAdjustRange.EndDate = Nothing Then
                        mCycleAdjustRange.EndDate = mPossibleFISetListItems.GetEarliestValidLDTUAfterGivenDate(Nothing, "")
                    End If
                Else
                    mCycleAdjustRange.EndDate = mPossibleFISetListItems.GetEarliestValidLDTUAfterGivenDate(Nothing, "")
                End If
            Else
                ' Without issued sets, the window runs from today to the earliest candidate LDTU.
                mCycleAdjustRange.StartDate = Date.Today
                mCycleAdjustRange.EndDate = Me.mPossibleFISetListItems.GetEarliestValidLDTUAfterGivenDate(Nothing, "")
            End If

            ' The window never starts before today.
            If mCycleAdjustRange.StartDate < Date.Today Then
                mCycleAdjustRange.StartDate = Date.Today
            End If

            ' The target is the window start, unless the start is today, in which case the end is
            ' used.
            If Not mCycleAdjustRange.StartDate = Date.Today Then
                ldtuToAlignTo = mCycleAdjustRange.StartDate
            Else
                ldtuToAlignTo = mCycleAdjustRange.EndDate
            End If
        End If

        Dim adjustedIssuances As Boolean = False

        ' Sets already ending on the target are left unchanged.
        For Each fis As FoodInstrumentSetListItem In mPossibleFISetListItems

            ' Latest issued LDTU for this set's member, or the default date when there is none.
            Dim latestLDTU As Date = mHHIssuedFiSetListItems.GetLatestLDTUAfterGivenDate(Nothing, fis.StateWicId)

            If fis.LastUseDate > ldtuToAlignTo Then

                ' A set ending after the target is shortened only when the member's issued sets
                ' end before the target and the set's FDTU is not after it.
                If latestLDTU < ldtuToAlignTo Then
                    'see if their FDTU needs to be aligned too.
                    If DateDiff(DateInterval.Day, fis.FirstUseDate, ldtuToAlignTo) >= 0 Then

                        fis.LastUseDate = ldtuToAlignTo
                        adjustedIssuances = True
                        fis.CycleAdjust = True
                    Else
                        ' Otherwise, shortening happens only when the window is a single day.
                        If DateDiff(DateInterval.Day, mCycleAdjustRange.StartDate, mCycleAdjustRange.EndDate) = 0 Then
                            If fis.FirstUseDate <= ldtuToAlignTo Then
                                fis.LastUseDate = ldtuToAlignTo
                                adjustedIssuances = True
                                fis.CycleAdjust = True
                            End If
                        End If
                    End If
                End If
            ElseIf fis.LastUseDate < ldtuToAlignTo Then
                ' A set ending before the target is extended so it ends on the target, with its
                ' printed FDTU recomputed.
                Dim newPFDTU As Date

                Dim newLDTU As Date
                Dim newFDTU As Date = Nothing
                newLDTU = ldtuToAlignTo
                ' The printed FDTU is derived from the new LDTU.
                newPFDTU = CalculatePFDTU(newLDTU)

                Dim EarliestPossiblePFDTU As Date = DateAdd(DateInterval.Day, 1, latestLDTU)
                ' The LDTU moves back a month at a time until the derived PFDTU is no later than
                ' the day after the member's last issued LDTU, or no later than today.
                While Not (newPFDTU <= EarliestPossiblePFDTU Or newPFDTU <= Date.Today)
                    newLDTU = DateAdd(DateInterval.Month, -1, newLDTU)
                    newPFDTU = CalculatePFDTU(newLDTU)
                End While

                ' The PFDTU is then moved forward so it does not overlap the member's issued sets.
                If newPFDTU <= latestLDTU Then
                    newPFDTU = EarliestPossiblePFDTU
                End If


                Dim memberIssuanceCriteria As New Filters
                Dim TheMember As MemberIssuanceList

                memberIssuanceCriteria.Add(New Filter("StateWicId", OperatorType.Equal, fis.StateWicId), ComparerType.And)
                ' When the member can be found, the PFDTU is also moved forward so it is not
                ' before the certification's effective date.
                TheMember = MemberIssuanceList.Search(memberIssuanceCriteria)
                If TheMember IsNot Nothing AndAlso TheMember.Count = 1 Then

                    If Not (CType(TheMember(0), MemberIssuance).GetTrueCertEffectiveDate = newPFDTU) Then
                        newPFDTU = AdjustPFDTU(newPFDTU, CType(TheMember(0), MemberIssuance))
                    End If

                End If

                ' FDTU is the PFDTU, or today when the PFDTU is in the past.
                If newPFDTU < Date.Today Then
                    newFDTU = Date.Today
                Else
                    newFDTU = newPFDTU
                End If

                ' Changed sets are flagged CycleAdjust, which CheckPendingProof skips and which is
                ' copied onto the BenefitsIssuance.
                fis.PrintedFDTU = newPFDTU 'adjusted
                fis.FirstUseDate = newFDTU 'adjusted
                fis.LastUseDate = newLDTU
                adjustedIssuances = True
                fis.CycleAdjust = True 'adjusted

            End If
        Next

        ' When nothing was adjusted and the window does not start today, the window start moves to
        ' the day after the target, provided that stays within the window end. The change stays in
        ' mCycleAdjustRange.
        If Not adjustedIssuances Then 'see if i need to move up if noone else allows it.
            If Not mCycleAdjustRange.StartDate = Date.Today Then ' this precludes cycle adjusting if only one day
                Dim aFewDaysFromNow As Date = DateAdd(DateInterval.Day, 1, ldtuToAlignTo)
                If aFewDaysFromNow <= mCycleAdjustRange.EndDate Then
                    mCycleAdjustRange.StartDate = aFewDaysFromNow
                End If
            End If
        End If

    End Sub

    Public Property Mailed() As Boolean
        Get
            Return mMailed
        End Get
        Set(ByVal value As Boolean)
            mMailed = value

        End Set
    End Property

    ''' <summary>
    ''' Limits each food instrument to 7 items by moving items with food item rule "1" or "2", taken
    ''' from the end, onto one new instrument. When too few items can be moved, HandleException
    ''' reports it.
    ''' </summary>
    Protected Sub CheckMaximumItemsOnCheck(ByRef FoodInstrumentSet As FoodInstrumentSet)

        Try
            Dim K As Short
            Dim removeFII As Boolean = False
            Dim ctrOFLargeDistribution As Integer = 0
            Dim m As Integer = 0
            Dim fidistribution As FoodInstrumentItems

            If FoodInstrumentSet Is Nothing Then Exit Sub

            ' The loop runs backwards over the original instruments; new instruments are appended
            ' past the loop's range and are not revisited.
            For ctr As Integer = FoodInstrumentSet.FoodInstruments.Count - 1 To 0 Step -1
                If FoodInstrumentSet.FoodInstruments(ctr).FoodInstrumentItems Is Nothing Then Continue For
                If FoodInstrumentSet.FoodInstruments(ctr).FoodInstrumentItems.Count > 7 Then

                    'There are more than 7 items so extract out items that should be on separate checks
                    fidistribution = New FoodInstrumentItems
                    ' Number of items that must leave this instrument. Example: 10 items leave 3
                    ' to move.
                    ctrOFLargeDistribution = FoodInstrumentSet.FoodInstruments(ctr).FoodInstrumentItems.Count - 7
                    m = 0
                    For K = CShort(FoodInstrumentSet.FoodInstruments(ctr).FoodInstrumentItems.Count - 1) To 0 Step -1
                        If ctrOFLargeDistribution = 0 Then Exit For
                        Dim fi1 As FoodItem = mFoodInfo.GetFoodItem(FoodInstrumentSet.FoodInstruments(ctr).FoodInstrumentItems(CInt(K)).FoodItemId)
                        ' Only rule "1" or "2" items are moved; other items stay where they are.
                        If fi1 IsNot Nothing AndAlso (fi1.DistributionRuleCode = "1" Or fi1.DistributionRuleCode = "2") Then
                            fidistribution.Add(FoodInstrumentSet.FoodInstruments(ctr).FoodInstrumentItems(CInt(K)))
                            FoodInstrumentSet.FoodInstruments(ctr).FoodInstrumentItems.RemoveAt(K)
                            ctrOFLargeDistribution -= 1
                        End If
                    Next

                    ' Moved items go onto one new instrument, in reverse of their original order.
                    If fidistribution.Count > 0 Then
                        Dim fi2 As New FoodInstrument
                        fi2.DeliverySystemType = GetIssuanceTypeCode()
                        fi2.IssuedCode = ISSUECODE
                        fi2.UpdateRecordCode = UPDATERECORDVALUE
                        fi2.FoodInstrumentItems = fidistribution
                        FoodInstrumentSet.FoodInstruments.Add(fi2)
                    End If

                    ' Excess items still left mean too few movable ones were found.
                    If ctrOFLargeDistribution > 0 Then

                        HandleException("There are more than 7 items on the participant's food prescription indicating print on the same specific check. Please contact the Help Desk to reduce the number of items to 7 or less.")

                    End If

                End If


            Next

        Catch ex As Exception
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Maps the issuance type to its delivery code, defaulting to checks.
    ''' </summary>
    Public Function GetIssuanceTypeCode() As String
        If mIssuanceType = IssuanceTypeEnum.Checks Then
            Return ISSUANCE_TYPE_CHECKS
        ElseIf mIssuanceType = IssuanceTypeEnum.Vouchers Then
            Return ISSUANCE_TYPE_VOUCHERS
        ElseIf mIssuanceType = IssuanceTypeEnum.DirectDistribution Then
            Return ISSUANCE_TYPE_DIRECT
        ElseIf mIssuanceType = IssuanceTypeEnum.EBT Then
            Return ISSUANCE_TYPE_EBT
        End If
        Return ISSUANCE_TYPE_CHECKS
    End Function

    ''' <summary>
    ''' Places one benefit item's purchase-size units onto the set's instruments by distribution
    ''' rule: 1 fills checks up to the per-check maximum, 2 deals one unit per check in turn, 3 puts
    ''' everything on one numbered check, 4 front-loads single-item checks, and 5 goes to a specific
    ''' check. Units are read from each ItemPurchaseSize.RequiredUnits.
    ''' </summary>
    Protected Sub PlaceItemsOnChecks(ByVal FoodInstrumentSet As FoodInstrumentSet, ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal IssueDate As Date, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal MultiItemCheckcount As Integer, ByVal SingleItemCheckCount As Integer, ByRef FirstSingleItemCheckIndex As Integer)

        Try
            Dim chekNumber0based As Integer, fiItemCount As Integer, fiQty As Integer
            Dim processIPSMultiItems As Boolean

            ' The even-month flag from the printed FDTU is passed to every new FoodInstrumentItem.
            processIPSMultiItems = (Month(FoodInstrumentSet.PrintedFDTU) Mod 2) = 0
            Dim PurchaseSizeIndex As Integer
            Dim StartingCheckIndex As Integer
            Dim checkIndex As Integer
            Dim itemIndex As Integer
            Dim Qty As Integer

            Select Case BenefitsIssuanceItem.DistributionRule
                Case "1"

                    'Distribution Rule 1 = We want to place the same amount of the same IPS on each check.
                    'The distribution will take place going from the first multi item check number
                    'to the last multi item check.
                    'The placement will be repeated until there are no more
                    'distributed units or there are no more multi item checks.

                    For PurchaseSizeIndex = 0 To ItemPurchaseSizes.Count - 1

                        Dim IPS As ItemPurchaseSize = ItemPurchaseSizes(PurchaseSizeIndex)

                        If IPS.RequiredUnits > 0 Then

                            'Convert the total required units for the current IPS
                            'into an Integer for placement purposes
                            Qty = CInt(System.Convert.ToSingle(IPS.RequiredUnits * IPS.Quantity))
                            ' For later purchase sizes, distribution starts at the first check
                            ' holding an earlier size of the same item that can still take this
                            ' quantity. Setting the loop counters past their limits ends the
                            ' search loops.
                            If PurchaseSizeIndex > 0 Then
                                'Find the check holding a previous purchase size of this item that can still
                                'take the current quantity, and start the distribution there.
                                For checkIndex = StartingCheckIndex To MultiItemCheckcount - 1
                                    For itemIndex = 0 To FoodInstrumentSet.FoodInstruments(checkIndex).FoodInstrumentItems.Count - 1
                                        If BenefitsIssuanceItem.FooditemID = FoodInstrumentSet.FoodInstruments(checkIndex).FoodInstrumentItems(itemIndex).FoodItemId Then
                                            For PreviousIPSIndex As Integer = 0 To PurchaseSizeIndex - 1
                                                If ItemPurchaseSizes(PreviousIPSIndex).DistributionItemId = FoodInstrumentSet.FoodInstruments(checkIndex).FoodInstrumentItems(itemIndex).DistributionItemId And CSng(Qty + (FoodInstrumentSet.FoodInstruments(checkIndex).FoodInstrumentItems(itemIndex).ItemQuantity * ItemPurchaseSizes(PreviousIPSIndex).Quantity)) <= BenefitsIssuanceItem.MaxQtyOnCheck Then
                                                    StartingCheckIndex = checkIndex
                                                    itemIndex = fiItemCount
                                                    checkIndex = MultiItemCheckcount
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Next
                                Next
                            End If
                            'The calculation will be run for each check number
                            'in a Food Instrument Set. Once the quantity of
                            'a purchase size has been distributed entirely
                            'the loop will exit.
                            For chekNumber0based = StartingCheckIndex To MultiItemCheckcount - 1
                                ' Each check takes up to the per-check maximum until the quantity
                                ' for this purchase size is used up.
                                fiItemCount = FoodInstrumentSet.FoodInstruments(chekNumber0based).FoodInstrumentItems.Count
                                'Check the item quantity that is left to distribute for the
                                'current purchase size. If there are still units to distribute,
                                'place the next item on the current food instrument.

                                If Qty > 0 Then

                                    Dim fi As FoodInstrument

                                    fi = FoodInstrumentSet.FoodInstruments(chekNumber0based)

                                    fiItemCount = fiItemCount + 1

                                    ' When the remaining quantity reaches the maximum, the check
                                    ' gets as many whole purchase units as the maximum allows.
                                    If CSng(Qty) >= BenefitsIssuanceItem.MaxQtyOnCheck Then

                                        'If the IPS can be purchased in fractional quantities and the
                                        'maximum quantity is greater than the IPS quantity,
                                        'and if there is a fractional part of the maximum quantity after being divided
                                        'by the IPS quantity, then only the whole part of the IPS is placed on the Food Instrument
                                        If BenefitsIssuanceItem.MaxQtyOnCheck > ItemPurchaseSizes(PurchaseSizeIndex).Quantity _
                                        And ItemPurchaseSizes(PurchaseSizeIndex).Quantity > 1 _
                                        And BenefitsIssuanceItem.MaxQtyOnCheck Mod ItemPurchaseSizes(PurchaseSizeIndex).Quantity > 0 Then
                                            fiQty = CInt(Int(BenefitsIssuanceItem.MaxQtyOnCheck / ItemPurchaseSizes(PurchaseSizeIndex).Quantity))
                                            AddItemToCheck(fi.FoodInstrumentItems, fiItemCount, ItemPurchaseSizes, PurchaseSizeIndex, fiQty, BenefitsIssuanceItem, processIPSMultiItems)
                                            If BenefitsIssuanceItem.RebateContract <> "" Then
                                                fi.Rebate = "Y"
                                            End If
                                            Qty = CInt(Qty - ItemPurchaseSizes(PurchaseSizeIndex).Quantity)
                                        Else
                                            fiQty = CInt(Int(BenefitsIssuanceItem.MaxQtyOnCheck / ItemPurchaseSizes(PurchaseSizeIndex).Quantity))
                                            AddItemToCheck(fi.FoodInstrumentItems, fiItemCount, ItemPurchaseSizes, PurchaseSizeIndex, fiQty, BenefitsIssuanceItem, processIPSMultiItems)
                                            If BenefitsIssuanceItem.RebateContract <> "" Then
                                                fi.Rebate = "Y"
                                            End If
                                            Qty = CInt(CSng(Qty) - BenefitsIssuanceItem.MaxQtyOnCheck)
                                        End If
                                    Else
                                        'if the maximum quantity is greater than the IPS purchase quantity
                                        fiQty = CInt(Qty / System.Convert.ToSingle(ItemPurchaseSizes(PurchaseSizeIndex).Quantity))
                                        ' Below the maximum, the rest goes on this check as Qty
                                        ' divided by the purchase quantity, and Qty is then
                                        ' cleared.
                                        AddItemToCheck(fi.FoodInstrumentItems, fiItemCount, ItemPurchaseSizes, PurchaseSizeIndex, fiQty, BenefitsIssuanceItem, processIPSMultiItems)
                                        If BenefitsIssuanceItem.RebateContract <> "" Then
                                            fi.Rebate = "Y"
                                        End If
                                        Qty = Nothing
                                    End If

                                Else

                                    Exit For

                                End If


                            Next chekNumber0based

                            'Increment the starting check index for the next IPS item
                            StartingCheckIndex = chekNumber0based
                            'If the Starting Check exceeds the last check then start again at the first check.
                            If StartingCheckIndex = MultiItemCheckcount Then StartingCheckIndex = 0
                        End If
                    Next PurchaseSizeIndex

                    'DR2 = Equal quantity across checks starting with the first check
                    'and concluding with the last check
                    'Then restarting on the first check and continuing the process until
                    'everything has been distributed
                Case "2"

                    ' Rule 2 deals one unit to each multi-item check in turn, wrapping to the
                    ' first check. Example: 5 units over 3 checks give 2, 2 and 1.
                    For PurchaseSizeIndex = 0 To ItemPurchaseSizes.Count - 1

                        Dim IPS As ItemPurchaseSize = ItemPurchaseSizes(PurchaseSizeIndex)

                        If IPS.RequiredUnits > 0 Then
                            Qty = CInt(IPS.RequiredUnits)
                            chekNumber0based = 0

                            'Continue in the loop until all quantity has been distributed
                            While Qty > 0
                                'Check the quantity of items on the check
                                'If there are no items on the check just add the current IPS
                                'Otherwise check to see if the last item on the check has the same IPSId
                                'as the one currently being processed. If so add a piece of that IPS
                                'to the IPS and decrement the Quantity by one
                                fiItemCount = FoodInstrumentSet.FoodInstruments(chekNumber0based).FoodInstrumentItems.Count
                                Dim fi As FoodInstrument
                                fi = FoodInstrumentSet.FoodInstruments(chekNumber0based)
                                If fiItemCount = 0 Then
                                    fiItemCount = fiItemCount + 1
                                    AddItemToCheck(fi.FoodInstrumentItems, fiItemCount, ItemPurchaseSizes, PurchaseSizeIndex, 1, BenefitsIssuanceItem, processIPSMultiItems)

                                    If BenefitsIssuanceItem.RebateContract <> "" Then

                                        fi.Rebate = "Y"

                                    End If

                                Else
                                    ' A unit with the same distribution item as the check's last
                                    ' item is added to that item instead of becoming a new line.
                                    If (fi.FoodInstrumentItems(fiItemCount - 1).DistributionItemId = ItemPurchaseSizes(PurchaseSizeIndex).DistributionItemId) Then
                                        fi.FoodInstrumentItems(fiItemCount - 1).ItemQuantity += 1
                                    Else
                                        fiItemCount = fiItemCount + 1
                                        AddItemToCheck(fi.FoodInstrumentItems, fiItemCount, ItemPurchaseSizes, PurchaseSizeIndex, 1, BenefitsIssuanceItem, processIPSMultiItems)
                                        If BenefitsIssuanceItem.RebateContract <> "" Then
                                            fi.Rebate = "Y"
                                        End If
                                    End If

                                End If
                                Qty = Qty - 1
                                chekNumber0based += 1
                                If chekNumber0based = MultiItemCheckcount Then
                                    chekNumber0based = 0
                                End If

                            End While
                        End If
                    Next

                ' Rule 3 puts all units of each purchase size on one check.
                Case "3"

                    'Distribution Rule 3 = place all of the required quantity on one check.
                    'The current IPS will be placed entirely on one check.

                    For PurchaseSizeIndex = 0 To ItemPurchaseSizes.Count - 1

                        Dim IPS As ItemPurchaseSize = ItemPurchaseSizes(PurchaseSizeIndex)

                        If IPS.RequiredUnits > 0 Then
                            ' Check numbers are 1-based. A number beyond the multi-item checks
                            ' goes to the last one.
                            If BenefitsIssuanceItem.CheckNumber > MultiItemCheckcount Then
                                'Always add the item to the last check if the check number exceeds it.
                                chekNumber0based = MultiItemCheckcount - 1
                            Else
                                chekNumber0based = BenefitsIssuanceItem.CheckNumber - 1
                            End If
                            fiItemCount = FoodInstrumentSet.FoodInstruments(chekNumber0based).FoodInstrumentItems.Count
                            Dim fi As FoodInstrument
                            fi = FoodInstrumentSet.FoodInstruments(chekNumber0based)
                            fiItemCount = fiItemCount + 1
                            AddItemToCheck(fi.FoodInstrumentItems, fiItemCount, ItemPurchaseSizes, PurchaseSizeIndex, CSng(ItemPurchaseSizes(PurchaseSizeIndex).RequiredUnits), BenefitsIssuanceItem, processIPSMultiItems)
                            If BenefitsIssuanceItem.RebateContract <> "" Then
                                fi.Rebate = "Y"
                            End If

                        End If

                    Next PurchaseSizeIndex

                Case "4"

                    ' Rule 4 uses the single-item checks starting at FirstSingleItemCheckIndex.
                    ' The index is ByRef and is advanced by the checks this item needs, so the
                    ' next rule 4 item starts after them.
                    PlaceFrontLoaded(FoodInstrumentSet, ItemPurchaseSizes, BenefitsIssuanceItem, IssueDate, FirstSingleItemCheckIndex)
                    FirstSingleItemCheckIndex = FirstSingleItemCheckIndex + BenefitsIssuanceItem.RequiredSingleItemChecks

                Case "5"
                    ' Rule 5 is placed without rounding.
                    PlaceItemOnSpecificCheck(FoodInstrumentSet, ItemPurchaseSizes, BenefitsIssuanceItem, MultiItemCheckcount, False)

            End Select

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Puts all of a benefit item's purchase-size units onto one instrument chosen from its check
    ''' number. With EBT, a direct-ship item also marks that instrument as direct shipment.
    ''' </summary>
    Protected Sub PlaceItemOnSpecificCheck(ByVal FoodInstrumentSet As FoodInstrumentSet, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal BII As BenefitsIssuanceItem, ByVal MultiItemCheckcount As Integer, ByVal Round As Boolean)
        Dim fi As FoodInstrument
        Dim processIPSMultiItems As Boolean = (Month(FoodInstrumentSet.PrintedFDTU) Mod 2) = 0

        If BII.CheckNumber > MultiItemCheckcount Then
            fi = FoodInstrumentSet.FoodInstruments(MultiItemCheckcount - 1)
        ElseIf FoodInstrumentSet.FoodInstruments.Count > BII.CheckNumber Then
            fi = FoodInstrumentSet.FoodInstruments(0)
        Else
            fi = FoodInstrumentSet.FoodInstruments(BII.CheckNumber - 1)
        End If

        If BII.DirectShip And mIssuanceType = IssuanceTypeEnum.EBT Then
            fi.DeliverySystemType = Enums.DeliverySystemType.DirectShipment
        End If

        ' Only purchase sizes with required units are added, each as one line.
        For Each ips As ItemPurchaseSize In ItemPurchaseSizes
            If ips.RequiredUnits > 0 Then
                AddItemToCheck(fi.FoodInstrumentItems, ips, ips.RequiredUnits, BII, processIPSMultiItems, Round)
                If BII.RebateContract <> "" Then
                    fi.Rebate = "Y"
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills single-item checks from StartIndex, giving each up to MaxQtyOnCheck of quantity across
    ''' purchase sizes in list order and reducing their RequiredUnits. If units remain, it calls
    ''' itself with the same StartIndex to add more to the same checks. Example: maximum 4, size 3
    ''' with 3 units, 2 checks: each check gets 1 unit in the first pass and the last unit goes to
    ''' the first check in the second.
    ''' </summary>
    Protected Sub PlaceFrontLoaded(ByVal FoodInstrumentSet As FoodInstrumentSet, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal BII As BenefitsIssuanceItem, ByVal IssueDate As Date, ByVal StartIndex As Integer)
        Dim processIPSMultiItems As Boolean = (Month(FoodInstrumentSet.PrintedFDTU) Mod 2) = 0
        Dim requiredUnits As Integer = 0

        For ChIdx As Integer = StartIndex To StartIndex + BII.RequiredSingleItemChecks - 1

            requiredUnits = 0
            Dim fi0 As FoodInstrumentItems = FoodInstrumentSet.FoodInstruments(ChIdx).FoodInstrumentItems
            Dim maxQtyToUse As Integer = 0

            If BII.DirectShip Then
                FoodInstrumentSet.FoodInstruments(ChIdx).DeliverySystemType = Enums.DeliverySystemType.DirectShipment
            End If

            For Each ips1 As ItemPurchaseSize In ItemPurchaseSizes
                If ips1.RequiredUnits = 0 Then Continue For
                ' Quantity still free on this check, converted to whole units of this purchase
                ' size.
                Dim maxQtyRemaining As Integer = BII.MaxQtyOnCheck - maxQtyToUse
                Dim maxItemsToAdd As Integer = CInt(Math.Floor(maxQtyRemaining / ips1.Quantity))
                ' An empty check always takes at least one unit, even when one unit exceeds the
                ' maximum, so every pass makes progress and the recursion ends.
                If maxQtyToUse = 0 AndAlso maxItemsToAdd = 0 Then
                    maxItemsToAdd = 1
                End If
                maxItemsToAdd = CInt(Math.Min(ips1.RequiredUnits, maxItemsToAdd))
                If maxItemsToAdd > 0 Then
                    AddItemToCheck(fi0, ips1, maxItemsToAdd, BII, processIPSMultiItems, True)
                    maxQtyToUse = CInt(maxQtyToUse + maxItemsToAdd * ips1.Quantity)
                    ' RequiredUnits is changed on the shared ItemPurchaseSize objects, so the
                    ' caller sees what remains.
                    ips1.RequiredUnits -= maxItemsToAdd
                End If
                ' Reset per check and summed over purchase sizes, so after the last check it holds
                ' the total units still to place.
                requiredUnits = CInt(requiredUnits + ips1.RequiredUnits)
            Next

        Next

        If requiredUnits > 0 Then
            Me.PlaceFrontLoaded(FoodInstrumentSet, ItemPurchaseSizes, BII, IssueDate, StartIndex)
        End If
    End Sub

    ''' <summary>
    ''' Adds one line built from a purchase size and quantity, with rounding controlled by the
    ''' caller.
    ''' </summary>
    Protected Sub AddItemToCheck(ByVal FoodInstrumentItems As FoodInstrumentItems, ByVal IPS As ItemPurchaseSize, ByVal ItemQuantity As Decimal, ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal IsEvenMonth As Boolean, ByVal Round As Boolean)
        Dim fii As New FoodInstrumentItem(IPS, IsEvenMonth, ItemQuantity, Round)
        FoodInstrumentItems.Add(fii)
    End Sub

    ''' <summary>
    ''' Adds one line for the purchase size at the index, always rounded. CountOfItems and
    ''' BenefitsIssuanceItem are not used.
    ''' </summary>
    Protected Sub AddItemToCheck(ByVal FoodInstrumentItems As FoodInstrumentItems, ByVal CountOfItems As Integer, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal PurchaseSizeIndex As Integer, ByVal ItemQuantity As Single, ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal IsEvenMonth As Boolean)

        Dim IPS As ItemPurchaseSize = ItemPurchaseSizes(PurchaseSizeIndex)
        Dim fii As New FoodInstrumentItem(IPS, IsEvenMonth, CDec(ItemQuantity), True)
        FoodInstrumentItems.Add(fii)

    End Sub

    ''' <summary>
    ''' Searches for whole unit counts across the purchase sizes, in list order, that add up exactly
    ''' to ItemQuantity. It takes as many units of each size as fit, passes the remainder on, and
    ''' backtracks by removing one unit of an earlier size when a remainder is left at the last
    ''' size. Results are left in RequiredUnits. Returns False, after showing a message box, when no
    ''' exact split exists.
    ''' </summary>
    Protected Function DistributeAcrossPurchaseSizes(ByVal ItemQuantity As Single, ByVal ItemPurchaseSizes As ItemPurchaseSizes, ByVal FoodItemId As Integer, ByVal memberIssuance As MemberIssuance) As Boolean
        Dim msg As String = ""
        Try

            ' Missing purchase sizes are reported through HandleException and the function returns
            ' False.
            If ItemPurchaseSizes Is Nothing OrElse ItemPurchaseSizes.Count = 0 Then
                If Not (memberIssuance Is Nothing) Then
                    msg = " for participant with StateWicID: " & memberIssuance.StateWicId
                End If
                Me.HandleException("The system cannot find the Item Purchase Size for Fooditem ID: " & FoodItemId & " in the food prescription" & msg & ".  Please ensure that the food items on the food prescription have an Item Purchase Size setup in the Reference Utility.")
                Exit Function
            End If

            Dim IPSIndex As Int32
            Dim iCount As Single
            Dim inval As Single

            Dim IPSCount As Int32 = ItemPurchaseSizes.Count - 1
            Dim Remainder As Single
            Dim WorkingQty As Single = ItemQuantity

            Dim DistributionSuccessful As Boolean

            For Each IPS As ItemPurchaseSize In ItemPurchaseSizes

                ' -99, the same value as DEFAULTVALUE, marks a purchase size whose unit count has
                ' not been worked out on the current path.
                IPS.RequiredUnits = -99

            Next

            While IPSIndex <= IPSCount

                'If this IPS has not been previously processed
                'Check if the amount placed on the check does not have a decimal part.
                'If not then convert it to an integer and move to the next IPS.
                'If so then remove the fractional component and add the leftover
                'units to working quantity

                If ItemPurchaseSizes(IPSIndex).RequiredUnits = -99 Then

                    ' Whole units of this size that fit in the working quantity. The string
                    ' handling cuts off the fractional part of the quotient.
                    inval = WorkingQty / System.Convert.ToSingle(ItemPurchaseSizes(IPSIndex).Quantity)
                    If InStr(1, CStr(inval), ".") = 0 Then

                        ItemPurchaseSizes(IPSIndex).RequiredUnits = CDec(Val(CStr(inval)))

                    Else

                        ItemPurchaseSizes(IPSIndex).RequiredUnits = CDec(Val(Mid(CStr(inval), 1, InStr(1, CStr(inval), ".") - 1)))

                    End If

                End If

                ' Quantity covered by this size's units and what remains for the following sizes.
                iCount = System.Convert.ToSingle(ItemPurchaseSizes(IPSIndex).RequiredUnits * ItemPurchaseSizes(IPSIndex).Quantity)

                ' The values are compared as strings so that Single rounding noise does not block
                ' an exact match.
                If CStr(WorkingQty) = CStr(iCount) Then
                    Remainder = 0
                Else
                    Remainder = WorkingQty - iCount
                End If

                ItemPurchaseSizes(IPSIndex).WorkingQuantity = CInt(WorkingQty)

                ' Nothing remaining means the split is complete.
                If Remainder = 0 Then

                    DistributionSuccessful = True
                    Exit While

                    'Distribute a cycled amount of items' quantities within this
                    'item purchase size
                ElseIf ItemPurchaseSizes(IPSIndex).RequiredUnits = 0 Then

                    ' A size that takes no units passes the remainder on; at the last size the
                    ' search backtracks. Example: 10 with sizes 4 and 3 first tries 2×4, leaving
                    ' 2, which size 3 cannot take, so it backtracks to 1×4 and finds 2×3, using 6
                    ' of the 10.
                    If IPSIndex < IPSCount Then
                        IPSIndex = IPSIndex + 1
                        WorkingQty = Remainder
                    Else
                        ' Backtracking resets every later size to unprocessed and removes one unit
                        ' from the first size, restarting from its stored working quantity. If the
                        ' first size has no units left, the search ends in failure.
                        IPSIndex = IPSCount

                        While IPSIndex >= 1

                            ItemPurchaseSizes(IPSIndex).RequiredUnits = -99
                            IPSIndex = IPSIndex - 1

                        End While

                        IPSIndex = 0

                        If ItemPurchaseSizes(IPSIndex).RequiredUnits > 0 Then

                            ItemPurchaseSizes(IPSIndex).RequiredUnits = ItemPurchaseSizes(IPSIndex).RequiredUnits - 1
                            WorkingQty = ItemPurchaseSizes(IPSIndex).WorkingQuantity

                        Else
                            Exit While
                        End If

                    End If

                ElseIf Remainder < System.Convert.ToSingle(ItemPurchaseSizes(IPSIndex).Quantity) Then

                    ' A remainder smaller than one unit of this size moves on to the next size.
                    If IPSIndex < IPSCount Then

                        ItemPurchaseSizes(IPSIndex).WorkingQuantity = CInt(WorkingQty)
                        IPSIndex += 1
                        WorkingQty = Remainder

                    Else

                        ' At the last size, backtracking goes to the nearest earlier size that
                        ' still has units, marking the sizes passed over as unprocessed. Reaching
                        ' the first size with none left ends the search.
                        ItemPurchaseSizes(IPSIndex).RequiredUnits = -99

                        IPSIndex = IPSIndex - 1

                        If IPSIndex < 0 Then
                            Exit While
                        End If
                        If ItemPurchaseSizes(IPSIndex).RequiredUnits > 0 Then
                            ItemPurchaseSizes(IPSIndex).RequiredUnits = ItemPurchaseSizes(IPSIndex).RequiredUnits - 1
                        Else

                            If IPSIndex = 0 Then
                                Exit While

                            End If

                            ItemPurchaseSizes(IPSIndex).RequiredUnits = -99
                            IPSIndex = IPSIndex - 1
                            While IPSIndex > 0 AndAlso ItemPurchaseSizes(IPSIndex).RequiredUnits = 0
                                ItemPurchaseSizes(IPSIndex).RequiredUnits = -99
                                IPSIndex = IPSIndex - 1
                            End While

                            If ItemPurchaseSizes(IPSIndex).RequiredUnits > 0 Then

                                ItemPurchaseSizes(IPSIndex).RequiredUnits = ItemPurchaseSizes(IPSIndex).RequiredUnits - 1

                            ElseIf IPSIndex = 0 Then

                                Exit While

                            End If

                        End If

                        WorkingQty = ItemPurchaseSizes(IPSIndex).WorkingQuantity

                    End If
                Else

                    ' A remainder of at least one unit of this size, after its units were set, is
                    ' passed on unchanged to the next size.
                    IPSIndex = IPSIndex + 1
                    WorkingQty = Remainder

                End If

            End While

            ' Sizes never reached end with 0 units.
            For IPSIndex = 0 To IPSCount

                If ItemPurchaseSizes(IPSIndex).RequiredUnits = -99 Then

                    ItemPurchaseSizes(IPSIndex).RequiredUnits = 0

                End If

                ItemPurchaseSizes(IPSIndex).RequiredUnits = ItemPurchaseSizes(IPSIndex).RequiredUnits

            Next


            If DistributionSuccessful = False Then

                Dim sb As New StringBuilder
                sb.Append("Unable to distribute the following Prescription Item      " & vbCrLf & vbCrLf)
                sb.Append("        Food Item ID: " & ItemPurchaseSizes(0).FoodItemId & vbCrLf)
                sb.Append("               Quantity: " & ItemQuantity.ToString & vbCrLf & vbCrLf)
                If Not (memberIssuance Is Nothing) Then
                    sb.Append("Benefits will not be issued for " & memberIssuance.ParticipantDisplay)
                End If
                ' Failure is shown in a modal message box titled with ISSUECHECKSTITLE, naming the
                ' item, quantity and participant.
                MsgBox(sb.ToString, MsgBoxStyle.Exclamation, ISSUECHECKSTITLE)

            End If


            Return DistributionSuccessful

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Recreates the reference-data cache if it is missing.
    ''' </summary>
    Protected Function CurrentLocalReferenceData() As LocalReferenceData
        If mLocalReferenceData Is Nothing Then
            mLocalReferenceData = New LocalReferenceData
        End If
        Return mLocalReferenceData
    End Function

    Protected mItemPurchaseSizes As ItemPurchaseSizes = Nothing
    ''' <summary>
    ''' Returns the purchase sizes for one food item. All purchase sizes are loaded from reference
    ''' data on the first call and reused by later calls on this instance.
    ''' </summary>
    Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As ItemPurchaseSizes
        If mItemPurchaseSizes Is Nothing Then
            mItemPurchaseSizes = New ItemPurchaseSizes
            CurrentLocalReferenceData.GetData(LocalReferenceData.TableEnum.ItemPurchaseSize, WIC.FoodInstruments.Mapping.ItemPurchaseSizeMapping.GetMappings, mItemPurchaseSizes, Nothing, False)
        End If
        Dim result As New ItemPurchaseSizes
        Dim filters As New Filters

        filters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.And)
        result = mItemPurchaseSizes.Search(filters)

        Return result


    End Function

    ''' <summary>
    ''' Reports whether QtyToDistribute splits exactly into whole units of the purchase sizes,
    ''' leaving the counts in RequiredUnits. A single size that divides the quantity is tried first,
    ''' then the same backtracking search as DistributeAcrossPurchaseSizes.
    ''' </summary>
    Protected Function CanDistribute(ByVal QtyToDistribute As Integer, ByVal ItemPurchaseSizes As ItemPurchaseSizes) As Boolean
        Dim DistributionSuccessful As Boolean
        Try

            Dim ipsIndex As Integer
            Dim Qty As Integer
            Dim ipsCount As Integer = ItemPurchaseSizes.Count - 1

            Dim WorkingQty As Single
            Dim Remainder As Single

            For ipsIndex = 0 To ipsCount

                ItemPurchaseSizes(ipsIndex).RequiredUnits = -99

            Next

            DistributionSuccessful = False

            'If the quantity can be distributed evenly
            'across check numbers then distribute it.
            'Otherwise create a record of the remaining quantity
            'and ways the remaining units can be distributed
            'among the remaining purchase sizes

            For ipsIndex = 0 To ipsCount

                ' The test multiplies the quotient by 10 and takes Mod 10, so only the tenths
                ' digit is examined. Example: 12 with sizes 5 and 4: 24 Mod 10 is 4, but 30 Mod 10
                ' is 0, so 3 units of 4 are used. The other sizes keep the -99 marker on this
                ' path.
                If ((QtyToDistribute / ItemPurchaseSizes(ipsIndex).Quantity * 10) Mod 10) = 0 Then

                    ItemPurchaseSizes(ipsIndex).RequiredUnits = QtyToDistribute / ItemPurchaseSizes(ipsIndex).Quantity
                    DistributionSuccessful = True
                    Exit For

                End If

            Next

            If DistributionSuccessful = False Then


                ' Fallback: greedy filling with backtracking, using Int to take whole units.
                WorkingQty = QtyToDistribute

                Remainder = 0
                ipsIndex = 0
                While ipsIndex <= ipsCount

                    'If this IPS has not been previously processed
                    'Check if the amount placed on the check does not have a decimal part.
                    'If not then convert it to an integer and move to the next IPS.
                    'If so then remove the fractional component and add the leftover
                    'units to working quantity
                    If ItemPurchaseSizes(ipsIndex).RequiredUnits = -99 Then

                        ItemPurchaseSizes(ipsIndex).RequiredUnits = Int(WorkingQty / System.Convert.ToSingle(ItemPurchaseSizes(ipsIndex).Quantity))

                    End If

                    Qty = CInt(ItemPurchaseSizes(ipsIndex).RequiredUnits * ItemPurchaseSizes(ipsIndex).Quantity)
                    Remainder = WorkingQty - Qty
                    ItemPurchaseSizes(ipsIndex).WorkingQuantity = CInt(WorkingQty)

                    ' An exact fit stops the search successfully.
                    If Remainder = 0 Then

                        DistributionSuccessful = True
                        Exit While

                    ElseIf ItemPurchaseSizes(ipsIndex).RequiredUnits = 0 Then

                        If ipsIndex < ipsCount Then
                            ipsIndex = ipsIndex + 1
                            WorkingQty = Remainder
                        Else
                            ipsIndex = ipsCount

                            While ipsIndex >= 1

                                ItemPurchaseSizes(ipsIndex).RequiredUnits = -99
                                ipsIndex = ipsIndex - 1

                            End While

                            ipsIndex = 0

                            If ItemPurchaseSizes(ipsIndex).RequiredUnits > 0 Then

                                ItemPurchaseSizes(ipsIndex).RequiredUnits = ItemPurchaseSizes(ipsIndex).RequiredUnits - 1
                                WorkingQty = ItemPurchaseSizes(ipsIndex).WorkingQuantity

                            Else
                                Exit While
                            End If

                        End If

                    ElseIf Remainder < System.Convert.ToSingle(ItemPurchaseSizes(ipsIndex).Quantity) Then

                        If ipsIndex < ipsCount Then

                            ItemPurchaseSizes(ipsIndex).WorkingQuantity = CInt(WorkingQty)
                            ipsIndex = ipsIndex + 1
                            WorkingQty = Remainder

                        Else

                            ItemPurchaseSizes(ipsIndex).RequiredUnits = -99

                            ipsIndex = ipsIndex - 1

                            If ipsIndex = -1 Then
                                Exit While
                            End If

                            If ItemPurchaseSizes(ipsIndex).RequiredUnits > 0 Then
                                ItemPurchaseSizes(ipsIndex).RequiredUnits = ItemPurchaseSizes(ipsIndex).RequiredUnits - 1
                            Else

                                If ipsIndex = 0 Then
                                    Exit While

                                Else
                                    ItemPurchaseSizes(ipsIndex).RequiredUnits = -99
                                    ipsIndex = ipsIndex - 1
                                    While ipsIndex > 0 AndAlso ItemPurchaseSizes(ipsIndex).RequiredUnits = 0
                                        ItemPurchaseSizes(ipsIndex).RequiredUnits = -99
                                        ipsIndex = ipsIndex - 1
                                    End While

                                    If ItemPurchaseSizes(ipsIndex).RequiredUnits > 0 Then

                                        ItemPurchaseSizes(ipsIndex).RequiredUnits = ItemPurchaseSizes(ipsIndex).RequiredUnits - 1

                                    ElseIf ipsIndex = 0 Then

                                        Exit While

                                    End If

                                End If

                            End If

                            WorkingQty = ItemPurchaseSizes(ipsIndex).WorkingQuantity

                        End If
                    Else

                        ipsIndex = ipsIndex + 1
                        WorkingQty = Remainder

                    End If

                End While

            End If
            Return DistributionSuccessful

        Catch ex As Exception
            Throw ex

        End Try

    End Function

#Region "Batch stuff"

    ''' <summary>
    ''' Reprint reason written, as its integer value in string form, onto every instrument from
    ''' CreateFoodInstruments.
    ''' </summary>
    Protected mBenefitsReprintReason As BenefitsRePrintReasonEnum

    Public Property BenefitsReprintReason() As BenefitsRePrintReasonEnum
        Get
            Return mBenefitsReprintReason
        End Get
        Set(ByVal value As BenefitsRePrintReasonEnum)
            mBenefitsReprintReason = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the given number of blank instruments for a set, all sharing the delivery code,
    ''' issue and update codes, reprint reason and an expiration date counted from the set's last
    ''' use date.
    ''' </summary>
    Protected Function CreateFoodInstruments(ByVal multiItemFICount As Integer, ByVal lastUseDate As Date) As WIC.FoodInstruments.FoodInstruments
        Dim result As New WIC.FoodInstruments.FoodInstruments
        Dim fi As FoodInstrument
        Dim br As New BusinessRules
        ' Expiration is the last use date plus the configured number of instrument expiration
        ' days.
        Dim expirationDate As Date = DateAdd(DateInterval.Day, BusinessRules.GetFIExpirationDays(), lastUseDate)
        For ix As Integer = 1 To multiItemFICount
            fi = New FoodInstrument
            fi.DeliverySystemType = GetIssuanceTypeCode()
            fi.IssuedCode = ISSUECODE
            fi.UpdateRecordCode = UPDATERECORDVALUE
            fi.ExpirationDate = expirationDate
            fi.ReprintReason = CStr(CInt(BenefitsReprintReason))

            result.Add(fi)
        Next

        Return result

    End Function

    Protected Enum IssuanceTypeEnum
        Checks
        Vouchers
        DirectDistribution
        EBT
    End Enum

    Public Const Avery4013 As String = "4013"
    Public Const Avery5160 As String = "5160"
    Public Const Avery5163 As String = "5163"
    Protected Const INDIVIDUALCONTACT As Integer = 1
    Protected Const ISSUECHECKSTITLE As String = "Issue Benefits"
    Protected Const ISSUANCE_TYPE_CHECKS As String = "C"
    Protected Const ISSUANCE_TYPE_VOUCHERS As String = "V"
    Protected Const ISSUANCE_TYPE_DIRECT As String = "D"
    Protected Const ISSUANCE_TYPE_EBT As String = "E"
    Protected Const UPDATERECORDVALUE As String = "N"
    Protected Const ISSUECODE As String = "I"
    Protected Const LINKAGE_TYPE_OR As String = "O"
    Protected Const LINKAGE_TYPE_ALT As String = "L"
    ''' <summary>
    ''' Same value as the unprocessed marker used by the purchase-size distribution routines.
    ''' </summary>
    Protected Const DEFAULTVALUE As Integer = -99


#End Region
    Protected mProrateErrFoodItems As ArrayList
    Protected mFoodDistributionItems As FooddistributionItems = Nothing
End Class
