' Gathers the outstanding food instrument sets of one household member or of all members into a
' shared household list, and sets flags that the issuance logic reads afterwards. When a set is
' loaded, it is kept only if it has no voided date and its group of sets with the same last-use
' date is not fully voided. Voided sets then go through a second pass that depends on the unvoided
' sets already being in the list. From that list, the load methods take the earliest dates after
' today to set the pending-alignment and manual-cycle-adjust flags. Separately, a prescription is
' checked item by item against each food item's active flag and its effective and expiration
' dates, with failures reported either in one message box or on the member's issuance record.
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports System.Collections.Generic
Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.MailMerge
Imports WIC.Vendor
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Shared
Imports WIC.Shared.BaseClasses
Imports ActionCode = WIC.Common.ActionCode
Imports WIC.Security

''' <summary>
''' Logic class for IssueChecks form
''' </summary>
Partial Public Class CheckProcess

    ''' <summary>
    ''' Stays Nothing until CurrentLocalReferenceData first runs, which creates it and then keeps
    ''' returning the same instance.
    ''' </summary>
    Private mLocalReferenceData As LocalReferenceData
    Private mFoodDistributionItems As FooddistributionItems
    Private mItemPurchaseSizes As ItemPurchaseSizes
    Private mPrintedFDTU As DateTime
    Private mFDTU As DateTime
    Private mLDTU As DateTime

    'stores the selected food prescription information by FDTU
    Private mSelectedFoodPrescription As FoodPrescription

    'Defined to give error messages and warning messages after check process

    ' Determines if we issue Checks or Vouchers
    Private mMailed As Boolean
    ''' <summary>
    ''' Shared, so one value is common to every CheckProcess instance in the process rather than
    ''' kept per object.
    ''' </summary>
    Private Shared SerialNo As Integer
    Private mChecks As ArrayList

    ' Indicates if the household has pending issuances to align to
    Private mProrateErrFoodItems As ArrayList

    'Defined to show the error message while doing various calculations
    Private mQualatiaErrorCode As String

    'Indicates if EBT has outstanding issuances
    Private mEBTHasOutstandingIssuances As Boolean

    'Defined to accept the service site type
    Private mServiceSite As ServiceSite

    'Indicates if notice for mom of infants is to be generated

    'Indicates if notice for each mom of infants is to be generated

    'Indicates if an individual selected the Print Again OR Print New buttons

    'Defines the Ineligible Moms list for which an ineligible mom Notice has to print
    Public mIneligibleMomsList As ArrayList

    'Defined for getting the age of the child
    Private mAgeCategories As AgeCategories

    ''' <summary>
    ''' suggested cutoff date for cycle overlap
    ''' </summary>
    Private mSuggestedCutoffDate As Date

    'Defined for selection of the benefits reprint reason
    Private mBenefitsReprintReason As BenefitsRePrintReasonEnum

    'Determines if there were voided cycles which are non expired

    'Indicates the last participation month of the individual
    Private mLastParticipationMonth As String

    Private mUseCustom As Boolean

    'Defined for cycle adjust

    ' Backing value for the ShowMaxBenefits property

    ' Defined to store the issuance No 

    'Rule Numbers
    Private Const RULE1 As String = "1"
    Private Const RULE2 As String = "2"
    Private Const RULE3 As String = "3"
    Private Const RULE4 As String = "4"
    Private Const RULE5 As String = "5"

    'Frequency Types Monthly, Bimonthly and Trimonthly
    Private Const MONTHLY As String = "M"
    Private Const BIMONTHLY As String = "B"
    Private Const TRIMONTHLY As String = "T"

    'Default value
    Private Const DEFAULTVALUE As Integer = -99

    'Default value for Deleted Items
    Private Const DELETED As Integer = -1

    'Defined for linkage type applicable
    Private Const ALTERNATE As String = "L"

    'BPDS-2706
    Private Const STATEWICID As String = "STATEWICID"
    Private Const LASTNAME As String = "LASTNAME"
    Private Const FIRSTNAME As String = "FIRSTNAME"
    Private Const NEWLINE As String = "#NL#"

    Public Const Avery4013 As String = "4013"
    Public Const Avery5160 As String = "5160"
    Public Const Avery5163 As String = "5163"

    Private Const INDIVIDUALCONTACT As Integer = 1

    Private Const REASONDELETED As String = "1"

    Private Const ISSUECHECKSTITLE As String = "Issue Benefits"

    Private Const ISSUANCE_TYPE_CHECKS As String = "C"
    Private Const ISSUANCE_TYPE_VOUCHERS As String = "V"
    Private Const ISSUANCE_TYPE_DIRECT As String = "D"
    Private Const ISSUANCE_TYPE_EBT As String = "E"

    'Declared to update Record as Postponed
    Private Const UPDATERECORDVALUE As String = "N"

    'Declared to Update Record as Issued
    Private Const ISSUECODE As String = "I"

    'Added for EBT
    Private Const LINKAGE_TYPE_OR As String = "O"
    Private Const LINKAGE_TYPE_ALT As String = "L"
    Private Const Spanish As String = "A"
    Private Const NotApplicable As String = "4"

#Region " Enums & Public Classes "
#End Region

    Private mFoodItemDistributor As FoodItemDistributor

    'Declared to store the AgencyID
    Private mUsrAgencyID As String

    Private mUsrClinicID As String

#Region " Properties "
    Public Property ShowMaxBenefits() As Boolean
        Get
            Return mShowMaxBenefits
        End Get
        Set(ByVal value As Boolean)
            mShowMaxBenefits = value
        End Set
    End Property

    Public Property SuggestedCutoffDate() As Date
        Get
            Return mSuggestedCutoffDate
        End Get
        Set(ByVal value As Date)
            mSuggestedCutoffDate = value
        End Set
    End Property

    Public Property CycleAdjustRange() As FoodInstrumentSetListItems.DateRange
        Get
            Return mCycleAdjustRange
        End Get
        Set(ByVal value As FoodInstrumentSetListItems.DateRange)
            mCycleAdjustRange = value
        End Set
    End Property

    Public Property CanManuallyCycleAdjust() As Boolean
        Get
            Return mCanManuallyCycleAdjust
        End Get
        Set(ByVal value As Boolean)
            mCanManuallyCycleAdjust = value
        End Set
    End Property

    Public Property EBTHasOutstandingIssuances() As Boolean
        Get
            Return mEBTHasOutstandingIssuances
        End Get
        Set(ByVal value As Boolean)
            mEBTHasOutstandingIssuances = value
        End Set
    End Property

    Public Property ServiceSite() As ServiceSite
        Get
            Return mServiceSite
        End Get
        Set(ByVal value As ServiceSite)
            mServiceSite = value
        End Set
    End Property

    Public Property IssuanceType() As IssuanceTypeEnum
        Get
            Return mIssuanceType
        End Get
        Set(ByVal value As IssuanceTypeEnum)
            mIssuanceType = value
        End Set
    End Property

    Public Property Mailed() As Boolean
        Get
            Return mMailed
        End Get
        Set(ByVal value As Boolean)
            mMailed = value
        End Set
    End Property

    Public Property QualatiaErrorCode() As String
        Get
            Return mQualatiaErrorCode
        End Get
        Set(ByVal value As String)
            mQualatiaErrorCode = value
        End Set
    End Property

    Public Property GeneratedNotice4MomOfInfants4IssueBenefits() As Boolean
        Get
            Return mGeneratedNotice4MomOfInfants4IssueBenefits
        End Get
        Set(ByVal value As Boolean)
            mGeneratedNotice4MomOfInfants4IssueBenefits = value
        End Set
    End Property

    Public Property BenefitsReprintReason() As BenefitsRePrintReasonEnum
        Get
            Return mBenefitsReprintReason
        End Get
        Set(ByVal value As BenefitsRePrintReasonEnum)
            mBenefitsReprintReason = value
        End Set
    End Property

    Public Property CancelIssuance() As Boolean
        Get
            Return mCancelIssuance
        End Get
        Set(ByVal value As Boolean)
            mCancelIssuance = value
        End Set
    End Property

    Public Property IssuanceNumber() As String
        Get
            Return mIssuanceNumber
        End Get
        Set(ByVal value As String)
            mIssuanceNumber = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Creates the LocalReferenceData on the first call and returns that same object on every later
    ''' call, so all callers in this instance share it.
    ''' </summary>
    Private Function CurrentLocalReferenceData() As LocalReferenceData
        If mLocalReferenceData Is Nothing Then
            mLocalReferenceData = New LocalReferenceData()
        End If
        Return mLocalReferenceData
    End Function

    Private Sub addItemsToHHIssuedFiSetListItems(ByVal mi As MemberIssuance)
        ' Fetches only this member's outstanding sets, keyed by state WIC ID and the member's true
        ' certification effective date.
        Dim sfisli As FoodInstrumentSetListItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetOutstandingSets(mi.StateWicId, mi.GetTrueCertEffectiveDate, True)
        ' Sorting by LastUseDate, ascending, visits earliest-ending sets first; the per-date cache
        ' below needs no particular order but stays small because equal dates sit together.
        sfisli.Sort("LastUseDate", SortDirection.Ascending)
        ' Reset at the start of every call, so the flag describes only the member passed in this
        ' time.
        mHasVoidedFoodInstruments = False

        ' The date searches run against this copy while the loop below enumerates sfisli itself.
        Dim tmpfisli As FoodInstrumentSetListItems = sfisli.Copy
        ' Maps each LastUseDate to whether all unpaid instruments across every set ending that day
        ' are voided. Example: if three sets share one LastUseDate, the first triggers instrument
        ' lookups for all three sets and the other two reuse the cached result.
        Dim datesAndVoidStatus As New SortedDictionary(Of Date, Boolean)
        For Each fisli As FoodInstrumentSetListItem In sfisli
            Dim curVoidStatus As Boolean = False
            If datesAndVoidStatus.ContainsKey(fisli.LastUseDate) Then
                curVoidStatus = datesAndVoidStatus(fisli.LastUseDate)
            Else
                Dim dateFilters As New Filters
                dateFilters.Add(New Filter("LastUseDate", OperatorType.Equal, fisli.LastUseDate), ComparerType.And)
                Dim fisliwSameDate As FoodInstrumentSetListItems = tmpfisli.Search(dateFilters)
                Dim fids As New WIC.FoodInstruments.FoodInstruments
                For Each fisliwSame As FoodInstrumentSetListItem In fisliwSameDate
                    Dim curFids As WIC.FoodInstruments.FoodInstruments = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsByFoodInstrumentSetID(fisliwSame.FoodInstrumentSetId)
                    If Not curFids Is Nothing Then
                        fids.AddRange(curFids)
                    End If
                Next
                ' When no instruments are found for the date group, the status stays False, so the
                ' group counts as not voided and its unvoided sets are still kept.
                If fids.Count > 0 Then
                    curVoidStatus = fids.AllUnpaidInstrumentsVoided
                End If
                datesAndVoidStatus.Add(fisli.LastUseDate, curVoidStatus)
            End If
            ' A set with no VoidedDate is added only when its date group is not fully voided. A
            ' set with a VoidedDate is never added here; it only marks the member as having voided
            ' instruments.
            If fisli.VoidedDate = Nothing Then
                If Not curVoidStatus Then
                    mHHIssuedFiSetListItems.Add(fisli)
                End If
            Else
                mHasVoidedFoodInstruments = True
            End If
        Next
        ' This second pass runs after every unvoided set has been added, so the HasSetAlready
        ' check can see all of them.
        For Each fisli As FoodInstrumentSetListItem In sfisli
            If fisli.VoidedDate <> Nothing Then
                ' For a voided set, only when no set with the same state WIC ID, PrintedFDTU and
                ' LastUseDate is already listed, the voided set's FirstUseDate is passed to
                ' UpdateFDTUofSetWithPFDTUandLDTU together with those three keys.
                If Not mHHIssuedFiSetListItems.HasSetAlready(fisli.StateWicId, fisli.PrintedFDTU, fisli.LastUseDate) Then
                    mHHIssuedFiSetListItems.UpdateFDTUofSetWithPFDTUandLDTU(fisli.FirstUseDate, fisli.StateWicId, fisli.PrintedFDTU, fisli.LastUseDate)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads a single member. The household list is cleared first, so afterwards it holds only this
    ''' member's sets.
    ''' </summary>
    Public Sub LoadParticipantIssuanceInfo(ByVal mi As MemberIssuance)

        mHHIssuedFiSetListItems.Clear()
        addItemsToHHIssuedFiSetListItems(mi)

        ' A Date compared with Nothing is compared with Date.MinValue, so "> Nothing" holds for
        ' any later date and "<= Nothing" holds only when Date.MinValue comes back.
        Dim NextFromToday As Date = mHHIssuedFiSetListItems.GetEarliestLDTUAfterGivenDate(Date.Today, "")

        Dim OpenEndedCycleFromToday As Date = mHHIssuedFiSetListItems.GetEarliestFDTUAfterGivenDate(Date.Today, "")
        ' These flags are only ever set to True here and never cleared, so a True left by an
        ' earlier load stays in place.
        If NextFromToday > Nothing Then
            mHouseholdHasPendingIssuancesToAlignTo = True
        End If

        If OpenEndedCycleFromToday <= Nothing Then
            mCanManuallyCycleAdjust = True
        End If

    End Sub

    ''' <summary>
    ''' Household variant: the list is cleared once and then every member's sets are added into it,
    ''' so the earliest-date lookups below span the whole household.
    ''' </summary>
    Private Sub LoadHHIssuanceInfo(ByVal householdMembers As MemberIssuanceList)
        mHHIssuedFiSetListItems.Clear()
        ' Because addItemsToHHIssuedFiSetListItems resets mHasVoidedFoodInstruments at its start,
        ' after this loop that flag reflects only the last member in householdMembers.
        For Each mi As MemberIssuance In householdMembers
            addItemsToHHIssuedFiSetListItems(mi)
        Next

        'following items are checking whether adjustment can be made or not
        Dim NextFromToday As Date = mHHIssuedFiSetListItems.GetEarliestLDTUAfterGivenDate(Date.Today, "")

        Dim OpenEndedCycleFromToday As Date = mHHIssuedFiSetListItems.GetEarliestFDTUAfterGivenDate(Date.Today, "")
        ' Same rule as the single-member load: a later date sets the pending flag, Date.MinValue
        ' sets the manual-adjust flag, and neither flag is ever reset to False here.
        If NextFromToday > Nothing Then
            mHouseholdHasPendingIssuancesToAlignTo = True
        End If

        If OpenEndedCycleFromToday <= Nothing Then
            mCanManuallyCycleAdjust = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the service agent's list for the household directly, without filtering or copying.
    ''' </summary>
    Public Function GetMembersInfos(ByVal householdId As String) As MemberIssuanceList
        Dim memberIssuances As MemberIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetMemberIssuances(householdId)
        Return memberIssuances
    End Function

    ''' <summary>
    ''' Keeps only records whose StateWicId equals statewicid exactly. The result is an empty list
    ''' when nothing matches, and any duplicates for that ID are all kept.
    ''' </summary>
    Public Function GetOnsiteMemberInfo(ByVal householdId As String, ByVal statewicid As String) As MemberIssuanceList
        Dim mis As New MemberIssuanceList

        Dim membersIssuanceInfo As MemberIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetMemberIssuances(householdId)

        For Each mi As MemberIssuance In membersIssuanceInfo
            If (mi.StateWicId = statewicid) Then
                mis.Add(mi)
            End If
        Next

        Return mis
    End Function

    ''' <summary>
    ''' Builds a new list holding each member the service returned, in the same order, with no
    ''' filtering.
    ''' </summary>
    Public Function GetOnsiteMembersInfo(ByVal householdId As String) As MemberIssuanceList
        Dim mis As New MemberIssuanceList

        Dim membersIssuanceInfo As MemberIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetMemberIssuances(householdId)

        For Each mi As MemberIssuance In membersIssuanceInfo
            mis.Add(mi)
        Next

        Return mis
    End Function

    ''' <summary>
    ''' Finds the earliest SpecialRxEndDate among the prescription's items by keeping a running
    ''' minimum that starts at DateTime.MaxValue.
    ''' </summary>
    Private Function CalculateFirstFoodEndDate(ByVal ForRX As FoodPrescription) As DateTime
        Dim firstEndDate As DateTime = DateTime.MaxValue
        Dim fpi As FoodPrescriptionItem

        If Not ForRX Is Nothing Then
            For Each fpi In ForRX.FoodPrescriptionItems
                ' Unset dates equal Date.MinValue and are skipped, since otherwise they would
                ' always win as the minimum. Example: with one item ending earlier, one ending
                ' later and one unset, the earlier date is returned.
                If fpi.SpecialRxEndDate <> Nothing Then
                    If fpi.SpecialRxEndDate < firstEndDate Then
                        firstEndDate = fpi.SpecialRxEndDate
                    End If
                End If
            Next
        End If

        ' DateTime.MaxValue comes back when ForRX is Nothing, has no items, or no item has a
        ' special end date, so callers comparing against it see no limit.
        Return firstEndDate
    End Function

    ''' <summary>
    ''' Function to check the Food Items which are inactive for a given period
    ''' </summary>
    Private Function CheckFoodItemsActiveAndExpired(ByVal foodRx As FoodPrescription, _
                    ByVal issuance As MemberIssuance, ByVal printedfdtu As Date, ByVal FDTU As Date, ByVal LDTU As Date, Optional ByVal ShowMsgBoxes As Boolean = True) As Boolean

        ' Returns True when at least one prescription item fails. The date test uses printedfdtu
        ' alone; FDTU and LDTU appear only in the message text.
        Dim foodItemInfo As New FoodItem
        Dim i As Integer
        Dim prescribedFoodItems As FoodItems = New FoodItems
        ' HotFix 57310. The food Item will be marked as inactive or Expired only if it is not active for Printed FDTU
        Dim fpi As New FoodPrescriptionItem
        Dim InActiveFoodItems As New StringBuilder
        ' Used only as the header line of the combined message box, ahead of the collected
        ' reasons.
        Dim ufoodItemDescription As String = "Benefits will not be issued for participant " + issuance.StateWicId + " " + issuance.LastName + ", " + issuance.FirstName

        Dim inActiveEffectiveExpired As Boolean = False

        Try
            'for each fpi in Rx, if any fooditem is inactive or is expired, display it and exit
            For i = 0 To foodRx.FoodPrescriptionItems.Count - 1
                fpi = foodRx.FoodPrescriptionItems.Item(i)
                ' Looked up by FoodItemId through mFoodInfo, replacing the placeholder FoodItem
                ' created above.
                foodItemInfo = mFoodInfo.GetFoodItem(fpi.FoodItemId)
                ' Issue 1551 The check should be performed based on the printed FDTU set

                'Bug 4926
                'BPDS-759 Issue 1551
                If (foodItemInfo.IsActive) Then
                    ' The range is inclusive, so a printedfdtu equal to either EffectiveDate or
                    ' ExpirationDate passes.
                    If Not (printedfdtu >= foodItemInfo.EffectiveDate And printedfdtu <= foodItemInfo.ExpirationDate) Then
                        inActiveEffectiveExpired = True
                        ' If the item starts after printedfdtu, it gets the "isn't effective
                        ' until" wording; otherwise the only remaining failure is an expiration
                        ' before printedfdtu.
                        If (foodItemInfo.EffectiveDate > printedfdtu) Then
                            If ShowMsgBoxes Then
                                'BPDS-2706 BPDS-2823
                                InActiveFoodItems.Append(vbCrLf + "Reason: Food prescription contains food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" which isn’t effective until " + foodItemInfo.EffectiveDate.ToString("MM/dd/yyyy") + " for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + ".")
                            Else
                                ' With message boxes off, ErrorText is overwritten for each
                                ' failing item, so only the last failing item's text stays on the
                                ' issuance.
                                issuance.DisplayAsError = True
                                issuance.ErrorText = "Food prescription contains food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" which isn’t effective until " + foodItemInfo.EffectiveDate.ToString("MM/dd/yyyy") + " for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + "."
                            End If
                        Else
                            If (foodItemInfo.ExpirationDate < printedfdtu) Then
                                ' CDate(Now.ToShortDateString) drops the time to give today at
                                ' midnight. An expiration after today but before printedfdtu gets
                                ' the "expires on" wording; one on or before today gets "expired
                                ' on". Example: an item that expires next week checked against a
                                ' printed FDTU next month reads "expires on".
                                If foodItemInfo.ExpirationDate > CDate(Now.ToShortDateString) Then
                                    If ShowMsgBoxes Then
                                        'BPDS-2706 BPDS-2823
                                        InActiveFoodItems.Append(vbCrLf + "Reason: Food prescription contains food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" which expires on " + foodItemInfo.ExpirationDate.ToString("MM/dd/yyyy") + " for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + ".")
                                    Else
                                        issuance.DisplayAsError = True
                                        issuance.ErrorText = "Food prescription contains food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" which expires on " + foodItemInfo.ExpirationDate.ToString("MM/dd/yyyy") + " for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + "."
                                    End If
                                Else
                                    If ShowMsgBoxes Then
                                        'BPDS-2706
                                        InActiveFoodItems.Append(vbCrLf + "Reason: Food prescription contains food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" which expired on " + foodItemInfo.ExpirationDate.ToString("MM/dd/yyyy") + " for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + ".")
                                    Else
                                        issuance.DisplayAsError = True
                                        issuance.ErrorText = "Food prescription contains food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" which expired on " + foodItemInfo.ExpirationDate.ToString("MM/dd/yyyy") + " for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + "."
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' An inactive item fails no matter what its dates are, and its dates are not
                    ' examined at all.
                    inActiveEffectiveExpired = True
                    'Issue 1511 & Issue 1542 
                    If ShowMsgBoxes Then
                        'BPDS-2706
                        InActiveFoodItems.Append(vbCrLf + "Reason: Food prescription contains inactive food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + ".")
                    Else
                        issuance.DisplayAsError = True
                        issuance.ErrorText = "Food prescription contains inactive food item """ + foodItemInfo.Description + " - (" + CStr(foodItemInfo.FoodItemId) + ")"" for benefit set " + FDTU.ToString("MM/dd/yyyy") + " - " + LDTU.ToString("MM/dd/yyyy") + "."
                    End If
                End If
            Next

            ' A single box listing every reason under the header is shown after the loop. In
            ' suppressed mode nothing is shown, and the caller must read DisplayAsError and
            ' ErrorText on the issuance.
            If inActiveEffectiveExpired And ShowMsgBoxes Then
                MsgBox(ufoodItemDescription + vbCrLf + InActiveFoodItems.ToString, MsgBoxStyle.Information, ISSUECHECKSTITLE)
            End If
            Return inActiveEffectiveExpired
        Catch ex As Exception

            ' Throw with no argument rethrows the same exception with its original stack trace;
            ' nothing is handled or logged here.
            Throw

        End Try
    End Function
End Class
