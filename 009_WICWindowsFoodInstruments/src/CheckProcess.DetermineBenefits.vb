Imports System.Collections.Generic
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common.ClientState
Imports WIC.Windows.Common.Participant
Imports WIC.Shared
Imports WIC.LocalCache
Imports WIC.Security
Imports DRALENIA.BPDS.DataAccess

Partial Public Class CheckProcess

#Region " Class Level Declarations "

#End Region

    ''' <summary>
    ''' Determines the issuance of benefits for the HH
    ''' </summary>
    ''' <param name="memberIssuanceList">Member Issuance list</param>
    Public Function DetermineBenefits(ByVal memberIssuanceList As MemberIssuanceList, ByVal ldtuToAlignTo As Date, _
        Optional ByVal isBatchIssuance As Boolean = False, Optional ByVal showMsgBoxes As Boolean = True) As MemberIssuanceList

        Try
            Dim momsOfInfants As New List(Of MemberIssuance)
            Dim currentMonthMomOfInfantsAlreadyUsedOneSet As Boolean = False

            For Each MI As MemberIssuance In memberIssuanceList
                'if the MI has a legitimate error to display that is not related to being 
                'ineligible due to being maxed out, then the selection of food prescription and
                'the benefits issued need to be cleared out
                If Not MI.DisplayAsError OrElse (MI.DisplayAsError And MI.BenefitsIssuanceSet.Count > 0) Then
                    MI.BenefitsIssuanceSet.Clear()
                    MI.DisplayAsError = False
                    MI.ErrorText = ""

                    If FirstSetAllowed(MI, showMsgBoxes) Then
                        'Get the benefits period
                        Dim firstSetInfo As FISetInfo = DetermineBenefitsPeriod(MI, MI.GetTrueCertEffectiveDate, True)

                        ' DetermineBenefitsPeriod sets mCancelIssuance. An empty list returned to
                        ' the caller means the issuance was cancelled.
                        If mCancelIssuance Then
                            memberIssuanceList.Clear()
                            Return memberIssuanceList
                        End If

                        ' IsValidBenefitsPeriod reads these fields, so they must be set before it
                        ' is called.
                        Me.mFDTU = firstSetInfo.FDTU
                        Me.mLDTU = firstSetInfo.LDTU
                        Me.mPrintedFDTU = firstSetInfo.PrintedFDTU

                        Dim invalidReason As InvalidBenefitReason = Me.IsValidBenefitsPeriod(MI, showMsgBoxes)

                        If invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                            MI.FirstBenefitHadWarning = True
                        End If

                        If invalidReason = InvalidBenefitReason.ibrIsValidBenefit OrElse invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                            Dim fInstrumentSetListItem As New FoodInstrumentSetListItem
                            With fInstrumentSetListItem
                                .StateWicId = MI.StateWicId
                                .FirstUseDate = firstSetInfo.FDTU
                                .LastUseDate = firstSetInfo.LDTU

                                .PrintedFDTU = firstSetInfo.PrintedFDTU

                                'set the participation date if the invalid reason was 'ibrIsValidBenefitWithWarning'
                                If invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                                    mLastParticipationMonth = CalculateParticipationDate(.PrintedFDTU)
                                End If

                                ' A DateDiff above 0 means the PrintedFDTU is before today.
                                If Not currentMonthMomOfInfantsAlreadyUsedOneSet AndAlso DateDiff(DateInterval.Day, .PrintedFDTU, Date.Today) > 0 Then
                                    currentMonthMomOfInfantsAlreadyUsedOneSet = True
                                End If

                            End With

                            ' Breastfeeding infants under 11 months with no outstanding issued
                            ' sets are collected. Their PrintedFDTU may be realigned below.
                            If MI.WicStatusCode = WicStatusCode.Infant AndAlso MI.AmountBreastfeedingCode = "1" AndAlso Date.Today < DateAdd(DateInterval.Month, 11, MI.DateOfbirth) _
                                     AndAlso mHHIssuedFiSetListItems.GetOutstandingSets(MI.StateWicId, Date.MinValue).Count = 0 Then

                                momsOfInfants.Add(MI)
                            End If

                            mPossibleFISetListItems.Add(fInstrumentSetListItem)

                            If invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                                MI.FirstBenefitHadWarning = True
                            End If
                        End If
                    End If
                End If
            Next

            'Determine the most recently printed fifo to be used for mom of infant later
            If momsOfInfants.Count > 0 Then
                If currentMonthMomOfInfantsAlreadyUsedOneSet Then
                    Dim mostRecentlyPrintedFDTUForHH As Date = mPossibleFISetListItems.GetLatestPrintedFDTUBeforeGivenDate(Date.Today, "")

                    For Each momOfInfantMI As MemberIssuance In momsOfInfants
                        If Not momOfInfantMI.DisplayAsError Then
                            For Each fiSetListItem As FoodInstrumentSetListItem In mPossibleFISetListItems
                                'set the PrintedFDTU to that of the HH's if the HH is being actively cycle adjusted
                                If momOfInfantMI.StateWicId = fiSetListItem.StateWicId AndAlso mostRecentlyPrintedFDTUForHH >= DateAdd(DateInterval.Month, 6, momOfInfantMI.DateOfbirth) Then
                                    fiSetListItem.PrintedFDTU = mostRecentlyPrintedFDTUForHH
                                End If
                            Next
                        End If
                    Next
                End If
            End If


            'Cycle adjust benefits if applicable
            Dim savedCycleAdjust As Boolean = False
            If Not BusinessRules.GetBenefitsStartOnFirstDayOfMonth Then
                ' With pending issuances and no manual cycle adjust, the passed alignment date is
                ' replaced. The new date is the earliest issued LDTU after the earliest possible
                ' FDTU.
                If Me.mHouseholdHasPendingIssuancesToAlignTo AndAlso Not mCanManuallyCycleAdjust Then
                    ldtuToAlignTo = Me.mHHIssuedFiSetListItems.GetEarliestLDTUAfterGivenDate(Me.mPossibleFISetListItems.GetEarliestFDTUAfterGivenDate(Date.MinValue, ""), "")
                End If

                ' Date.MinValue means no alignment date was given. A range is built with its start
                ' no earlier than today. A start later than today becomes the alignment date,
                ' otherwise the range end does.
                If ldtuToAlignTo = Date.MinValue Then
                    If mHHIssuedFiSetListItems.Count > 0 Then
                        mCycleAdjustRange.StartDate = Me.mHHIssuedFiSetListItems.GetLatestLDTUAfterGivenDate(Date.MinValue, "")
                        mCycleAdjustRange.EndDate = Me.mPossibleFISetListItems.GetEarliestLDTUAfterGivenDate(Date.MinValue, "")
                    Else
                        mCycleAdjustRange.StartDate = Date.Today
                        mCycleAdjustRange.EndDate = Me.mPossibleFISetListItems.GetEarliestLDTUAfterGivenDate(Date.MinValue, "")
                    End If

                    If mCycleAdjustRange.StartDate < Date.Today Then mCycleAdjustRange.StartDate = Date.Today

                    If mCycleAdjustRange.StartDate <> Date.Today Then
                        ldtuToAlignTo = mCycleAdjustRange.StartDate
                    Else
                        ldtuToAlignTo = mCycleAdjustRange.EndDate
                    End If
                End If

                Dim setWasManuallyCycleAdjusted As Boolean = False
                For Each currentFISetListItem As FoodInstrumentSetListItem In mPossibleFISetListItems
                    'Get the last ldtu in the HH's set list items
                    Dim latestLDTUInHHIssuedSets As Date = Me.mHHIssuedFiSetListItems.GetLatestLDTUAfterGivenDate(Date.MinValue, currentFISetListItem.StateWicId)
                    'Determine if the ldtu to align to is after the pfsli's first use date so that the start date can be changed to the ldtu to align to
                    If ldtuToAlignTo < currentFISetListItem.LastUseDate Then
                        'If the ldtu to align to is after the last issuance's ldtu, make sure that it is before the date that the Cycle Adjust will have to start on in order to cycle adjust forward 
                        If ldtuToAlignTo > latestLDTUInHHIssuedSets Then
                            ' A DateDiff of 0 or more means FirstUseDate is on or before the
                            ' alignment date, so the set is shortened to end on it.
                            If DateDiff(DateInterval.Day, currentFISetListItem.FirstUseDate, ldtuToAlignTo) >= 0 Then
                                currentFISetListItem.LastUseDate = ldtuToAlignTo
                                setWasManuallyCycleAdjusted = True
                                currentFISetListItem.CycleAdjust = True
                            ElseIf DateDiff(DateInterval.Day, mCycleAdjustRange.StartDate, mCycleAdjustRange.EndDate) = 0 AndAlso currentFISetListItem.FirstUseDate <= ldtuToAlignTo Then
                                currentFISetListItem.LastUseDate = ldtuToAlignTo
                                setWasManuallyCycleAdjusted = True
                                currentFISetListItem.CycleAdjust = True
                            End If
                        End If
                    ElseIf ldtuToAlignTo > currentFISetListItem.LastUseDate Then
                        'Cycle adjust for the current pfsli
                        Dim ldtuToCalculateFromImmediatelyAfterLastPFSLI As Date = ldtuToAlignTo
                        Dim calculatedPFDTUForThisLDTU As Date = CalculatePFDTU(ldtuToCalculateFromImmediatelyAfterLastPFSLI)
                        Dim FDTUToBeUsed As Date = Date.MinValue
                        Dim pfdtuDayAfterLDTUInHHIssuedSets As Date = DateAdd(DateInterval.Day, 1, latestLDTUInHHIssuedSets)

                        ' Steps the alignment LDTU back one month at a time until its PFDTU falls
                        ' on or before the day after the member's latest issued LDTU, or on or
                        ' before today. The new set then cannot start later than that. With no
                        ' issued sets, the latest LDTU is Date.MinValue, so only the today test
                        ' ends the loop.
                        While Not (calculatedPFDTUForThisLDTU <= pfdtuDayAfterLDTUInHHIssuedSets Or calculatedPFDTUForThisLDTU <= Today)
                            ldtuToCalculateFromImmediatelyAfterLastPFSLI = DateAdd(DateInterval.Month, -1, ldtuToCalculateFromImmediatelyAfterLastPFSLI)
                            calculatedPFDTUForThisLDTU = CalculatePFDTU(ldtuToCalculateFromImmediatelyAfterLastPFSLI)
                        End While

                        ' If the start would fall on or before the last issued LDTU, it moves to
                        ' the day after so the sets do not overlap.
                        If calculatedPFDTUForThisLDTU <= latestLDTUInHHIssuedSets Then calculatedPFDTUForThisLDTU = pfdtuDayAfterLDTUInHHIssuedSets

                        'Make sure the pfsli's member is not already receiving a pending issuance in the lte for which benefits are being issued
                        'if there is a pending issuance that overlaps the lte for which benefits are being issued to the HH, set the pfdtu of the lte the same as the non-active lte
                        Dim memberIssuanceCollection As MemberIssuanceList
                        Dim searchFilters As DRALENIA.BPDS.DataAccess.Filters
                        searchFilters = New DRALENIA.BPDS.DataAccess.Filters
                        searchFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateWicId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, currentFISetListItem.StateWicId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                        memberIssuanceCollection = CType(memberIssuanceList.Search(searchFilters), MemberIssuanceList)
                        ' Adjusts only when exactly one member matches this StateWicId and that
                        ' member's cert effective date differs. A Date.MinValue result cancels the
                        ' whole issuance.
                        If Not memberIssuanceCollection Is Nothing AndAlso memberIssuanceCollection.Count = 1 AndAlso memberIssuanceCollection(0).GetTrueCertEffectiveDate() <> calculatedPFDTUForThisLDTU Then
                            calculatedPFDTUForThisLDTU = AdjustPFDTU(calculatedPFDTUForThisLDTU, memberIssuanceCollection(0))

                            If calculatedPFDTUForThisLDTU = Date.MinValue Then
                                CancelIssuance = True
                                memberIssuanceList.Clear()
                                Return memberIssuanceList
                            End If

                        End If

                        'get the proper FDTU to be used
                        If calculatedPFDTUForThisLDTU < Date.Today Then
                            FDTUToBeUsed = Date.Today
                        Else
                            FDTUToBeUsed = calculatedPFDTUForThisLDTU
                        End If

                        currentFISetListItem.PrintedFDTU = calculatedPFDTUForThisLDTU
                        currentFISetListItem.FirstUseDate = FDTUToBeUsed
                        currentFISetListItem.LastUseDate = ldtuToCalculateFromImmediatelyAfterLastPFSLI
                        setWasManuallyCycleAdjusted = True
                        currentFISetListItem.CycleAdjust = True
                    End If
                Next

                'Determine if it was actually decided not to cycle adjust the set list item where a suggested start date was provided
                If Not setWasManuallyCycleAdjusted AndAlso mCycleAdjustRange.StartDate <> Date.Today Then
                    Dim adjustedLDTU As Date = DateAdd(DateInterval.Day, 1, ldtuToAlignTo)
                    If adjustedLDTU <= mCycleAdjustRange.EndDate Then
                        mCycleAdjustRange.StartDate = adjustedLDTU
                    End If
                End If
            End If


            'End Cycle adjust benefits if applicable

            'Set the last use date to the last day of the month if the last use date exceeds the last day of the month
            If Not BusinessRules.GetBenefitsStartOnFirstDayOfMonth Then
                For Each pfsli As FoodInstrumentSetListItem In Me.mPossibleFISetListItems
                    Dim fdtu As Date = pfsli.LastUseDate
                    ' When LastUseDate falls on day 28 or later, it is replaced with the month end
                    ' taken from PrintedFDTU, not from LastUseDate itself.
                    If fdtu.Day >= 28 Then
                        pfsli.LastUseDate = pfsli.PrintedFDTU.LastDayOfMonth()
                    End If
                Next
            End If

            'Get the benefits issuance for each MI
            For Each MI As MemberIssuance In memberIssuanceList


                ' And binds tighter than Or, so this reads as (no error) Or (error And first set
                ' had a warning). FirstSetAllowed runs with no message boxes so the first pass's
                ' messages are not repeated.
                If (Not MI.DisplayAsError Or MI.DisplayAsError And MI.FirstBenefitHadWarning) AndAlso FirstSetAllowed(MI, False) Then

                    ' One set is always counted before the additional sets are added.
                    Dim totalNumberOfSetsAllowed As Integer = 1
                    totalNumberOfSetsAllowed = GetAdditionalSetCount(MI, showMsgBoxes) + totalNumberOfSetsAllowed

                    'Determine when the next PFDTU is for additional sets of benefits
                    Dim earliestPFDTUAfterASet As Date = mPossibleFISetListItems.GetEarliestPrintedFDTUAfterGivenDate(Date.MinValue, MI.StateWicId)
                    'Get the next benefit set

                    Dim MIHasOneBenefitIssuance As Boolean = False

                    ' Date.MinValue here means the member has no possible set, so normally no
                    ' further sets are built. A first set with a warning may still get more sets,
                    ' but only when they fall in that set's participation month.
                    If earliestPFDTUAfterASet = Nothing Then
                        MIHasOneBenefitIssuance = True

                        'adjust the earliest PFDTU after the set to get the next set in the case where the MI has a set that he received 5 or less days in the current month                    
                        If MI.FirstBenefitHadWarning Then
                            Dim firstSet As FISetInfo = Me.DetermineBenefitsPeriod(MI, earliestPFDTUAfterASet, False)

                            If mCancelIssuance Then
                                memberIssuanceList.Clear()
                                Return memberIssuanceList
                            End If

                            Dim isInCurrentParticipationMonth As Boolean = CalculateParticipationDate(firstSet.PrintedFDTU) = mLastParticipationMonth
                            If isInCurrentParticipationMonth Then
                                MIHasOneBenefitIssuance = False
                            End If
                        End If
                    End If

                    ' The loop has no counter. It ends only at an Exit While or a cancel return.
                    While Not MIHasOneBenefitIssuance
                        Dim setInfo As FISetInfo = Me.DetermineBenefitsPeriod(MI, earliestPFDTUAfterASet, False)

                        If mCancelIssuance Then
                            memberIssuanceList.Clear()
                            Return memberIssuanceList
                        End If

                        Dim fiSetListItem As New FoodInstrumentSetListItem
                        With fiSetListItem
                            .StateWicId = MI.StateWicId
                            .FirstUseDate = setInfo.FDTU
                            .LastUseDate = setInfo.LDTU
                            .PrintedFDTU = setInfo.PrintedFDTU
                        End With
                        ' After a first set with a warning, only sets in the same participation
                        ' month as that set are kept.
                        If MI.FirstBenefitHadWarning Then
                            Dim secondSetParticipationMonth As String = CalculateParticipationDate(setInfo.PrintedFDTU)

                            If secondSetParticipationMonth <> mLastParticipationMonth Then
                                Exit While
                            End If
                        End If

                        ' This is the last day of the month of the member's earliest PFDTU. It
                        ' equals the line below only when the new set's PrintedFDTU is the 1st of
                        ' the next month.
                        Dim currentMonthLess4DaysAfterFirstSet As Date = New Date(earliestPFDTUAfterASet.Year, earliestPFDTUAfterASet.Month, Date.DaysInMonth(earliestPFDTUAfterASet.Year, earliestPFDTUAfterASet.Month))
                        Dim four5thDaysAfterFirstSet As Date = DateAdd(DateInterval.Day, -1, setInfo.PrintedFDTU)

                        'Determine if this is not the same month as where the first FDTU is or the current month with less than 5 days but greater than the start of benefits in the month (i.e. August 28th or 29th)
                        If (earliestPFDTUAfterASet.Month = setInfo.PrintedFDTU.Month) OrElse (((earliestPFDTUAfterASet.Day > 28) AndAlso currentMonthLess4DaysAfterFirstSet = four5thDaysAfterFirstSet) AndAlso Not BusinessRules.GetBenefitsStartOnFirstDayOfMonth) Then
                            mPossibleFISetListItems.Add(fiSetListItem)
                        ElseIf earliestPFDTUAfterASet.Month <> setInfo.PrintedFDTU.Month Then

                            ' True only when LastcheckLDTU is set and is not a month end, meaning
                            ' the day after it is not the 1st. Only then are month counts limited
                            ' to sets from the earliest PFDTU onward.
                            Dim isLastCheckLDTU As Boolean = MI.LastcheckLDTU <> Nothing And MI.LastcheckLDTU.AddDays(1).Day <> 1
                            Dim firstSetDate As Date

                            If isLastCheckLDTU Then
                                firstSetDate = earliestPFDTUAfterASet
                            Else
                                firstSetDate = Nothing
                            End If

                            'determine whether or not enough months were represented in the members' sets to allow the MI to have another benefit
                            Dim pfsliMonthsForMemberID As Integer = mPossibleFISetListItems.GetDistinctCountOfParticipationMonthsForMember(MI.StateWicId, False, MI.GetTrueCertEffectiveDate(), firstSetDate)
                            Dim issuedSetsMonthsForMemberID As Integer = mHHIssuedFiSetListItems.GetDistinctCountOfParticipationMonthsForMember(MI.StateWicId, True, MI.GetTrueCertEffectiveDate(), firstSetDate)

                            ' Stops once the distinct participation months of possible and issued
                            ' sets reach the allowed total. For example, with 3 allowed, 2
                            ' possible months and 1 issued month, the set is not added.
                            If pfsliMonthsForMemberID + issuedSetsMonthsForMemberID >= totalNumberOfSetsAllowed Or totalNumberOfSetsAllowed = 0 Then
                                Exit While
                            Else
                                mPossibleFISetListItems.Add(fiSetListItem)
                            End If
                        End If
                    End While

                    'Get the existing sets for the member and determine the benefits being issued
                    Dim outstandingSets As FoodInstrumentSetListItems = mPossibleFISetListItems.GetOutstandingSets(MI.StateWicId, MI.CertStartDate)
                    Dim minOutstandingFDTU As Date
                    Dim maxOutstandingLDTU As Date
                    ' These stay Date.MinValue unless the first set had a warning. They are read
                    ' only in that case.
                    If outstandingSets.Count > 0 And MI.FirstBenefitHadWarning Then
                        minOutstandingFDTU = outstandingSets(0).FirstUseDate
                        maxOutstandingLDTU = outstandingSets(0).LastUseDate
                    End If

                    For Each currentFoodInstrumentSet As FoodInstrumentSetListItem In outstandingSets
                        Dim invalidReason As InvalidBenefitReason

                        Me.mFDTU = currentFoodInstrumentSet.FirstUseDate
                        Me.mLDTU = currentFoodInstrumentSet.LastUseDate
                        Me.mPrintedFDTU = currentFoodInstrumentSet.PrintedFDTU

                        'Check for validity for the FDTU, LDTU, and PFDTU of the current benefit only if the current benefit is within the maximum amount of allowed benefits not already issued in the past 12 months
                        If Me.mShowMaxBenefits OrElse MI.FirstBenefitHadWarning Then
                            invalidReason = Me.IsValidBenefitsPeriod(MI, False)
                        Else
                            invalidReason = Me.IsValidBenefitsPeriod(MI, showMsgBoxes)
                        End If

                        ' Check for validity for the FDTU, LDTU, and PFDTU of the current benefit. 
                        Select Case invalidReason
                            Case InvalidBenefitReason.ibrIsValidBenefit, InvalidBenefitReason.ibrIsValidBenefitWithWarning
                                ' If all the FIs are not valid, then the MI shouldn't be available for benefit assignment.
                                If Me.mSelectedFoodPrescription Is Nothing Then
                                    'select the current prescription if the fdtu of this pfsli is between the minimum and maximum LDTU returned from GetOutstandingSets
                                    'and if the first benefit had warning
                                    If MI.FirstBenefitHadWarning Then
                                        mSelectedFoodPrescription = GetCurrentPrescription(MI, minOutstandingFDTU, maxOutstandingLDTU)
                                    End If

                                    ' With no prescription this set is skipped, but later sets are
                                    ' still checked.
                                    If mSelectedFoodPrescription Is Nothing Then Exit Select
                                End If
                                Dim benefitsIssuance As New BenefitsIssuance
                                With benefitsIssuance
                                    .PrintedFDTU = Me.mPrintedFDTU
                                    .FDTU = Me.mFDTU
                                    .LDTU = Me.mLDTU
                                    .IssueDate = Date.Today
                                    .PackageSize = GetPackageSize(Me.mFDTU, Me.mLDTU, MI.WicStatusCode)
                                    .ParticipationDate = CalculateParticipationDate(.PrintedFDTU)
                                    .PrescriptionDate = mSelectedFoodPrescription.PrescriptionDate
                                    .WicStatusCode = mSelectedFoodPrescription.WicStatusCode
                                    .CycleAdjust = currentFoodInstrumentSet.CycleAdjust
                                    .BenefitsIssuanceItems = SetBenefitIssuanceItems(Me.mSelectedFoodPrescription, MI.DateOfbirth, MI.AmountBreastfeedingCode, MI.IsMotherOfMultiples, .PackageSize, MI.GetTrueCertEffectiveDate, MI.CertEndDate, Me.mFDTU, False)
                                End With
                                Dim age As WIC.Common.Utilities.Age
                                WIC.Common.Utilities.GetAge(MI.DateOfbirth, Me.mFDTU, age)

                                ' The set is withheld only when all four hold: a valid
                                ' certification, breastfeeding code "1", age under 11 months, and
                                ' an FDTU before the prescription date.
                                If Not MI.HasValidCertification OrElse Not MI.AmountBreastfeedingCode = "1" OrElse age.Months >= 11 OrElse DateDiff(DateInterval.Day, Me.mFDTU, Me.mSelectedFoodPrescription.PrescriptionDate) <= 0 Then
                                    'CDBS-91: not allow mom of infant to receive a fb tu food benefit if the person is fully breastfed and the fbtu fdtu is before the fbtu prescription date
                                    MI.BenefitsIssuanceSet.Add(benefitsIssuance)
                                End If

                                ' A set with a warning is the last one issued to the member.
                                If invalidReason = InvalidBenefitReason.ibrIsValidBenefitWithWarning Then
                                    Exit For
                                End If

                            Case InvalidBenefitReason.ibrInfantGettingMoreThanMaxFormula
                                Exit For

                            Case InvalidBenefitReason.ibrFBF6monthOldNotDueBenefitsYet
                                MI.CanAvailBenefits = False
                                Exit For

                            Case InvalidBenefitReason.ibrPastDuePregnancy
                                Exit For

                            Case InvalidBenefitReason.ibrDuplicateBenefitDates
                                'Suppose there is an error anyway because the first set was bad
                                Continue For

                            Case InvalidBenefitReason.ibrAllBenefitsAlreadyIssued
                                Exit For
                            Case InvalidBenefitReason.ibrMissingFoodPrescription
                                ' After a first set with a warning, the member stays eligible
                                ' despite a missing prescription.
                                If Not MI.FirstBenefitHadWarning Then
                                    MI.CanAvailBenefits = False
                                End If
                                Exit For
                            Case InvalidBenefitReason.ibrBloodWorkRequired
                                MI.CanAvailBenefits = False
                                Exit For
                            Case Else
                                MI.CanAvailBenefits = False
                                Exit For

                        End Select

                    Next

                    ' If no benefits are being issued then that means there's an error.
                    If MI.BenefitsIssuanceSet.Count = 0 AndAlso MI.CanAvailBenefits Then
                        If Not isBatchIssuance Then
                            If showMsgBoxes Then
                                MsgBox("Benefits will not be issued for participant " & MI.StateWicId & " " & MI.LastName & ", " & MI.FirstName, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, ISSUECHECKSTITLE)
                            End If
                        End If
                        MI.CanAvailBenefits = False
                        MI.DisplayAsError = True
                    End If

                    'add his mom to the mom of infant not able to join the current cohort list if the infant is not not eligible to receive benefits
                    If Me.mGenerateNotice4MomOfInfantReceivingMoreThanMaxAmountOfFormula AndAlso Not Me.GeneratedNotice4MomOfInfants4IssueBenefits Then
                        Me.mPrintInEligibleMomNotice = True
                        If mIneligibleMomsList Is Nothing Then
                            mIneligibleMomsList = New ArrayList
                        End If
                        mIneligibleMomsList.Add(MI.StateWicId)
                    End If

                    'reset the generation of the inelibible mom notice flag
                    Me.mGenerateNotice4MomOfInfantReceivingMoreThanMaxAmountOfFormula = False

                End If
            Next

            'Remove all benefits that are greater than the suggested cutoff date to BaseIssuanceFrequency (months) if the issuance is ASOF or it is incremental
            mSuggestedCutoffDate = Me.GetBaseIssuanceFrequencyCutoffDate(memberIssuanceList)

            If isBatchIssuance Then
                For Each MI As MemberIssuance In memberIssuanceList
                    If Not MI.DisplayAsError Then
                        ' Runs backwards so RemoveAt does not shift items not yet visited.
                        For i As Integer = MI.BenefitsIssuanceSet.Count - 1 To 0 Step -1
                            If MI.BenefitsIssuanceSet.Item(i).LDTU > mSuggestedCutoffDate Then
                                MI.BenefitsIssuanceSet.RemoveAt(i)
                            End If
                        Next

                        ' In batch issuance, a member whose sets were all past the cutoff cannot
                        ' receive benefits.
                        If MI.BenefitsIssuanceSet.Count = 0 Then
                            MI.CanAvailBenefits = False
                        End If
                    End If
                Next
            End If

            'Remove all the MI's from the list that have errors or cannot receive benefits
            For i As Integer = memberIssuanceList.Count - 1 To 0 Step -1
                ' Members in error stay in the list for display. Only members without an error who
                ' cannot receive benefits are removed.
                If Not memberIssuanceList(i).DisplayAsError AndAlso Not memberIssuanceList(i).CanAvailBenefits Then
                    memberIssuanceList.RemoveAt(i)
                End If
            Next

            'The sets are no longer used so remove the future FIs from the list.
            mPossibleFISetListItems.Clear()

            Return memberIssuanceList

        Catch ex As Exception
            ' A bare Throw keeps the original stack trace.
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Calculate the PFDTU given the LDTU
    ''' </summary>
    ''' <param name="LDTU">LDTU date</param>
    Public Function CalculatePFDTU(ByVal LDTU As Date) As Date
        Dim PFDTU As Date = Nothing

        Select Case Microsoft.VisualBasic.Month(LDTU)
            ' The PFDTU is the LDTU minus 30 days in months 1, 2, 4, 6, 8, 9 and 11, and minus 29
            ' days in months 5, 7, 10 and 12. For example, 15 Jan gives 16 Dec and 15 May gives 16
            ' Apr.
            Case 1, 2, 4, 6, 8, 9, 11
                PFDTU = DateAdd(DateInterval.Day, -30, LDTU)
            ' March takes 30 days when Year Mod 4 = 0 and 29 otherwise. No other leap-year test is
            ' applied.
            Case 3
                If Microsoft.VisualBasic.Year(LDTU) Mod 4 = 0 Then
                    PFDTU = DateAdd(DateInterval.Day, -30, LDTU)
                Else PFDTU = DateAdd(DateInterval.Day, -29, LDTU)
                End If
            Case Else
                PFDTU = DateAdd(DateInterval.Day, -29, LDTU)
        End Select

        Return PFDTU
    End Function

    ''' <summary>
    ''' Retain package sizes over HH benefits reruns
    ''' </summary>
    Public Sub RetainPackageSizes(ByVal memberIssuanceList As MemberIssuanceList, ByVal hash As Hashtable, ByVal toSet As Boolean)
        Dim chunk As Array
        If toSet Then

            For Each remember As MemberIssuance In memberIssuanceList
                For Each Benefits As BenefitsIssuance In remember.BenefitsIssuanceSet
                    If Not Benefits.OverrideReason = "" Then
                        ' Hashtable.Add throws if the same StateWicId is added twice, so one
                        ' overridden set per member can be stored.
                        hash.Add(remember.StateWicId, Benefits.PackageSize & "," & Benefits.OverrideReason)
                    End If
                Next
                ' Each member's sets are emptied after saving so the benefits can be rebuilt.
                remember.BenefitsIssuanceSet = New BenefitsIssuanceSet
            Next

        Else

            For Each remember As MemberIssuance In memberIssuanceList
                ' Sorting by FDTU ascending makes index 0 the earliest set, which receives the
                ' saved package size and reason.
                remember.BenefitsIssuanceSet.Sort("FDTU", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                If hash.ContainsKey(remember.StateWicId) AndAlso remember.BenefitsIssuanceSet.Count > 0 Then
                    chunk = Split(hash(remember.StateWicId).ToString, ",")
                    remember.BenefitsIssuanceSet(0).PackageSize = chunk(0).ToString
                    remember.BenefitsIssuanceSet(0).OverrideReason = chunk(1).ToString
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Determines the benefits period by wicstatuscode
    ''' </summary>
    ''' <param name="MI">Member Issuance</param>
    ''' <param name="isFirstSet">Notes if it is the first set or not</param>
    ''' <returns>A FISETINFO</returns>
    Public Function DetermineBenefitsPeriod(ByVal MI As MemberIssuance, _
                                            ByVal afterDate As Date, _
                                            ByVal isFirstSet As Boolean) As FISetInfo

        Dim mostRecentSet As FoodInstrumentSetListItem = GetMostRecentSet(isFirstSet, afterDate, MI)
        Dim benefitDateMgr As BenefitDateBase
        ' Monthly rules use BenefitDateMonthly, otherwise rolling-month dates are used. Both read
        ' the current mFDTU, mLDTU and mPrintedFDTU.
        If BusinessRules.GetBenefitsStartOnFirstDayOfMonth Then
            benefitDateMgr = New BenefitDateMonthly(BusinessRules.GetPromptForPFDTUAdjustment())
        Else
            benefitDateMgr = New BenefitDateRollingMonth(BusinessRules.GetPromptForPFDTUAdjustment())
        End If
        benefitDateMgr.Today = Today
        Dim benefitsSetInfo As FISetInfo = benefitDateMgr.DetermineBenefitsPeriod(MI, mostRecentSet, isFirstSet, Me.mFDTU, Me.mLDTU, Me.mPrintedFDTU)
        ' Once set, the cancel flag is never cleared here. A later call cannot undo an earlier
        ' cancel.
        If Not Me.mCancelIssuance Then
            mCancelIssuance = benefitDateMgr.mCancelIssuance
        End If
        Return benefitsSetInfo

    End Function

End Class
