Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess

Partial Public Class CheckProcess

#Region "GetQualifiedMembers"

    ''' <summary>
    ''' Processes the selected members and performs edit checks to see if they qualify for issuance.
    ''' </summary>
    ''' <param name="householdMembers">Selected members to be issued.</param>
    ''' <returns>MemberIssuanceList of members who qualify for issuance.</returns>
    Public Function GetQualifiedMembers(ByVal householdMembers As MemberIssuanceList, _
                                        Optional ByVal bypassLDTUCheck As Boolean = False, _
                                        Optional ByVal showMsgBoxes As Boolean = False) As MemberIssuanceList

        Dim newMemberIssuanceList As New MemberIssuanceList
        Dim curIssuanceFlg As Boolean = True

        Try

            'Tie Returned issuances to this Check
            LoadHHIssuanceInfo(householdMembers)

            For Each curMemberIssuance As MemberIssuance In householdMembers

                ' The flag is reset for each member so one failure does not carry over to the
                ' next.
                curIssuanceFlg = True

                Dim displayErrors As Boolean
                ' displayErrors is only read in dialog mode. It only gates the termination and
                ' no-certification messages, not the later checks.
                If showMsgBoxes Then
                    'We don't need to worry about kids under 5 check not eligible warning if adult category code check is "eligible"  
                    Dim childAge As Integer = DateDiff(DateInterval.Month, curMemberIssuance.DateOfbirth, Date.Today)
                    ' With the rule off, every member sees those messages. With it on, only
                    ' children younger than 60 months do.
                    If LocalCache.BusinessRules.GetDspChildrenUnder5ChecksNotEligibleMsgs() = False Then
                        displayErrors = True
                    Else
                        If curMemberIssuance.WicStatusCode = Enums.WicStatusCode.Child AndAlso childAge < 60 Then
                            displayErrors = True
                        Else
                            displayErrors = False
                        End If
                    End If
                End If

                '#19 If member is terminated or not in a valid certification do not include
                Dim hasNoCert As Boolean = False
                Dim hasCertTermed As Boolean = False

                ' A termination date of today already counts as terminated. Because of ElseIf, a
                ' terminated member is never also reported as lacking a certification.
                If curMemberIssuance.IsTerminated OrElse _
                    (curMemberIssuance.Certifications.Count > 0 AndAlso curMemberIssuance.Certifications.CurrentCert.TerminationDate <> Nothing AndAlso _
                    curMemberIssuance.Certifications.CurrentCert.TerminationDate <= Date.Today) Then

                    hasCertTermed = True

                    If showMsgBoxes Then
                        If displayErrors Then
                            MsgBox(mResourceManager.GetString("BC10463").Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                        End If
                    Else
                        curMemberIssuance.ErrorText = "Certification has been terminated (" & curMemberIssuance.TermReason & ")."
                    End If

                    curIssuanceFlg = False

                ElseIf curMemberIssuance.Certifications.Count = 0 OrElse _
                        (curMemberIssuance.Certifications.Count > 0 AndAlso Not curMemberIssuance.Certifications.CurrentCert.IsValid) OrElse _
                        curMemberIssuance.CertEndDate = Nothing Then

                    hasNoCert = True

                    If showMsgBoxes Then
                        If displayErrors Then
                            MsgBox(mResourceManager.GetString("BC10454").Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)   'BC10454
                        End If
                    Else
                        curMemberIssuance.ErrorText = "Not in a valid certification."
                    End If


                    curIssuanceFlg = False
                End If

                ' A certification failure skips every check below. Otherwise the clinic, LDTU and
                ' homeless checks all run even after an earlier one has failed. In list mode
                ' ErrorText then holds the last failing reason, and in dialog mode several
                ' messages can appear for one member.
                If Not (hasCertTermed OrElse hasNoCert) Then
                    'If the member has no ErrorFlag for Certification, continue checking ...

                    '#22 If member's clinic != ss.clinic do not include unless member is GETTING transferred
                    If (Not mServiceSite Is Nothing AndAlso mServiceSite.ServiceSiteId.Length > 0) Then
                        If (curMemberIssuance.ClinicId <> ApplicationManager.CurrentStaffMember.Location.ClinicId OrElse _
                            curMemberIssuance.AgencyId <> ApplicationManager.CurrentStaffMember.Location.AgencyId) Then

                            If showMsgBoxes Then
                                MsgBox("Benefits will not be issued for participant " & curMemberIssuance.StateWicId & " " & curMemberIssuance.LastName & ", " & _
                                    curMemberIssuance.FirstName & vbCrLf & "Reason: Participant is not currently assigned to this clinic. " & vbCrLf & _
                                    "To issue benefits please transfer the participant.", MsgBoxStyle.Information, ISSUECHECKSTITLE)
                            Else
                                curMemberIssuance.ErrorText = "Not currently assigned to this clinic. To issue benefits please transfer the participant."
                            End If

                            curIssuanceFlg = False
                        End If
                    End If

                    '#5 If member's certification's LDTU is > LDB then issue future bennies
                    If Not bypassLDTUCheck AndAlso curMemberIssuance.LastcheckLDTU <> Nothing AndAlso DateDiff(DateInterval.Day, Date.Today, curMemberIssuance.LastcheckLDTU) > LocalCache.BusinessRules.GetAllowFutureBenefitsWithinDays() Then
                        'went from Month to day so can start issuing early for dates less than  the month

                        'if this member has previously received benefits then we'll ask about issuing 
                        'future benefits.  Otherwise the logic is pushed down into IssueBenefits, and we do it
                        'silently.

                        'get member's previous benefits.  The trick here's getting all of the potential 
                        '* Current CERT and its benefit sets -- already added into householdmembers
                        '* Previous CERTS and their benefit sets


                        If mHHIssuedFiSetListItems.GetCountOfFiSetsForCert(curMemberIssuance.StateWicId, curMemberIssuance.CertStartDate) > 0 OrElse _
                                (mHHIssuedFiSetListItems.GetCountOfFiSetsForCert(curMemberIssuance.StateWicId, curMemberIssuance.CertStartDate) = 0 AndAlso mHasVoidedFoodInstruments) Then

                            If showMsgBoxes Then
                                ' The literal "27" in the resource text is swapped for the
                                ' configured day count.
                                MsgBox(mResourceManager.GetString("BC10464").Replace("27", BusinessRules.GetAllowFutureBenefitsWithinDays()).Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                            Else
                                curMemberIssuance.ErrorText = "The difference between the Last Date to Use and current system date is not " & LocalCache.BusinessRules.GetAllowFutureBenefitsWithinDays().ToString & " days or less."
                            End If

                            curIssuanceFlg = False
                        End If
                    End If

                    '#23 If member's abstract info indicate homeless, date got homless to today >30 do not include - must go to abstract to verify info
                    If curMemberIssuance.Homeless Then
                        ' An unset HomelessVerifiedDate is the minimum Date, so the difference
                        ' exceeds 30 and blocks issuance.
                        If DateDiff(DateInterval.Day, curMemberIssuance.HomelessVerifiedDate, Date.Today) > 30 Then
                            If showMsgBoxes Then
                                MsgBox(mResourceManager.GetString("BC10046").Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                            Else
                                curMemberIssuance.ErrorText = "Currently marked as homeless. To issue benefits, please go to the Demographics tab and verify the homeless status."
                            End If

                            curIssuanceFlg = False
                        End If
                    End If

                    '#10 Check to see if high risk.  If member is high risk then check that they have a high enough 
                    '* educational encounter level, per system settings - by default only changeable in db
                    If curIssuanceFlg AndAlso IsHighRisk(curMemberIssuance) Then
                        Dim countOfContacts As Integer = BusinessRules.GetMinimumEducationContactsCount()
                        ' A configured count of zero or less turns off the education-contact
                        ' requirement.
                        If countOfContacts > 0 AndAlso Not AreRequiredContactsPresent(curMemberIssuance, countOfContacts) Then
                            If showMsgBoxes Then
                                MsgBox(mResourceManager.GetString("BC10455").Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)   'BC10455
                            Else
                                curMemberIssuance.ErrorText = "High Risk and needs an Individual Education Contact."
                            End If

                            curIssuanceFlg = False
                        End If
                    End If

                    'Check certain requirement (including breastfeding requirement)
                    'that qualifies the curMemberIssuance for certain type of issuance if any.
                    If curIssuanceFlg Then curIssuanceFlg = GetQualifiedMembersCheckBFVerifiedDate(curMemberIssuance, showMsgBoxes)

                    'Do not issue if the Food Package III Verified Date is set and is not today
                    If curIssuanceFlg AndAlso curMemberIssuance.FoodPackage3VerifiedDate <> Nothing AndAlso _
                        curMemberIssuance.FoodPackage3VerifiedDate <> Date.Today Then
                        If showMsgBoxes Then
                            Dim foodPackageCheckMsg As String = "Benefits will not be issued for participant " & "STATEWICID LASTNAME, FIRSTNAME #NL# REASON: The participant is currently marked as Requiring Food Package III." _
                                                   & "#NL# Please go to the Health Information tab and verify the Food Package III status." _
                                                   & "#NL# Benefits cannot be issued until the Food Package III status is verified."
                            MsgBox(foodPackageCheckMsg.Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName).Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                        Else
                            curMemberIssuance.ErrorText = "Currently marked as Requiring Food Package III. To issue benefits, please go to the Health Information tab and verify the Food Package III status."
                        End If

                        curIssuanceFlg = False
                    End If

                    ' An open waiting-list entry blocks issuance. A closed entry blocks only when
                    ' the removal reason is "1"; other reasons pass.
                    If curIssuanceFlg AndAlso curMemberIssuance.WaitListBeginDate <> Nothing Then
                        If curMemberIssuance.WaitListEndDate = Nothing Then
                            If showMsgBoxes Then
                                MsgBox(mResourceManager.GetString("BC10459").Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE) 'BC10459
                            Else
                                curMemberIssuance.ErrorText = "Is on the Waiting List."
                            End If

                            curIssuanceFlg = False
                        ElseIf curMemberIssuance.ReasonRemovedCode = "1" Then 'Do not issue benefits to applicants whose listing has been deleted from the waiting list
                            ''deleted from the waiting list 
                            If showMsgBoxes Then

                                MsgBox(mResourceManager.GetString("BC10460").Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)  'BC10460
                            Else
                                curMemberIssuance.ErrorText = "Was deleted from the Waiting List."
                            End If

                            curIssuanceFlg = False
                        End If
                    End If

                    'Check if a infant’s/child’s mother has already received the maximum Formula amount this month
                    If curIssuanceFlg AndAlso curMemberIssuance.WicStatusCode = Enums.WicStatusCode.BreastFeeding Then
                        ' This calls the service once for each breastfeeding member who has passed
                        ' the earlier checks.
                        If ServiceAgents.Instance.ParticipantServicesAgent().IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(curMemberIssuance.StateWicId, curMemberIssuance.CertificationId) Then
                            If showMsgBoxes Then
                                Dim msg As String = "Benefits will not be issued for participant " & "STATEWICID LASTNAME, FIRSTNAME #NL# REASON: Her infant is getting more than the maximum amount of formula."
                                MsgBox(msg.Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName).Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                            Else
                                curMemberIssuance.ErrorText = "Fully breastfed and cannot receive benefits becasue her infant is getting more than the maximum amount of formula."
                            End If

                            curIssuanceFlg = False
                        End If
                    End If

                    If curIssuanceFlg Then
                        Dim rxStartDate As Date
                        Dim rxEndDate As Date
                        Dim foodPrescriptions As FoodPrescriptions

                        ' Children use the start date from GetChildRXStartDate; all others use the
                        ' certification start date.
                        If curMemberIssuance.WicStatusCode = Enums.WicStatusCode.Child Then
                            rxStartDate = GetChildRXStartDate(curMemberIssuance)
                        Else
                            rxStartDate = curMemberIssuance.CertStartDate
                        End If
                        rxEndDate = curMemberIssuance.CertEndDate


                        foodPrescriptions = GetValidFoodPrescriptions(curMemberIssuance.FoodPrescriptions, rxStartDate, rxEndDate)

                        If foodPrescriptions.Count = 0 Then
                            ' The fully-breastfed infant case under 6 months gets its own reason.
                            ' Every other member without a valid prescription gets the generic
                            ' one.
                            If curMemberIssuance.AmountBreastfeedingCode = "1" _
                                AndAlso curMemberIssuance.WicStatusCode = "I" _
                                AndAlso DateDiff(DateInterval.Month, curMemberIssuance.DateOfbirth, Date.Today) < 6 Then
                                If showMsgBoxes Then

                                    MsgBox("Benefits will not be issued for participant " & "STATEWICID LASTNAME FIRSTNAME #NL# REASON: Participant is Fully Breastfed and cannot receive benefits until they are 6 months old.".Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                                Else
                                    curMemberIssuance.ErrorText = "Fully breastfed and cannot receive benefits until they are 6 months old."
                                End If
                            Else
                                If showMsgBoxes Then
                                    MsgBox(mResourceManager.GetString("BC10457").Replace(STATEWICID, curMemberIssuance.StateWicId).Replace(LASTNAME, curMemberIssuance.LastName & ", ").Replace(FIRSTNAME, curMemberIssuance.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                                Else
                                    curMemberIssuance.ErrorText = "Needs a Food Prescription that is effective for the current certification."
                                End If
                            End If

                            curIssuanceFlg = False
                        End If
                    End If
                End If

                'special case where the hasValidCertification and/or CanAvailBenefits is not true 
                'we are still displaying the participant on the list (on GUI).
                If (Not curIssuanceFlg AndAlso Not showMsgBoxes) Then
                    curMemberIssuance.DisplayAsError = True
                End If

                '#25 If baby is exclusively breast feeding then set the flag.  This will prevent the 
                ' system from issuing a Formula and Juice.
                If curIssuanceFlg OrElse curMemberIssuance.DisplayAsError Then

                    Dim _member As MemberIssuance
                    _member = curMemberIssuance

                    If curMemberIssuance.AmountBreastfeedingCode = "1" Then
                        _member.ExclusivelyBreastfed = True
                    End If

                    _member.AgeInMonths = CInt(GetAgeWithTypes(curMemberIssuance.DateOfbirth, Date.Today)(2))
                    _member.HasValidCertification = Not (hasCertTermed OrElse hasNoCert)
                    _member.CanAvailBenefits = curIssuanceFlg
                    newMemberIssuanceList.Add(_member)
                End If

            Next

            Return newMemberIssuanceList

        Catch ex As Exception
            ' The exception is rethrown unchanged and nothing is handled here.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' This function is used to check certain requirement (including breastfeeding requirement)
    ''' that qualifies the member for certain type of issuance if any.
    ''' </summary>
    ''' <param name="member"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetQualifiedMembersCheckBFVerifiedDate(ByVal member As MemberIssuance, ByVal showMsgBoxes As Boolean) As Boolean

        ' Status codes other than child, infant and pregnant always pass this check.
        Select Case member.WicStatusCode
            Case Enums.WicStatusCode.Child, Enums.WicStatusCode.Infant
                ' A currently breastfed child or infant needs the breastfeeding status verified
                ' today.
                If member.IsCurrentlyBreastfed AndAlso member.BFVerifiedDate <> Date.Today Then
                    If showMsgBoxes Then
                        MsgBox(mResourceManager.GetString("BC10456").Replace(STATEWICID, member.StateWicId).Replace(LASTNAME, member.LastName).Replace(FIRSTNAME, member.FirstName).Replace(NEWLINE, vbCrLf), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                    Else
                        member.ErrorText = mResourceManager.GetString("BC5126")
                    End If

                    Return False
                End If

            Case Enums.WicStatusCode.Pregnant
                ' The pregnancy is fetched from the service for each pregnant member reaching this
                ' check.
                Dim pregnancy As Pregnancy = ServiceAgents.Instance.ParticipantServicesAgent().GetPregnancy(member.PregnancyId)

                If pregnancy.IsCurrentlyBreastfeedingInfant OrElse pregnancy.IsCurrentlyBreastfeedingChild Then
                    If pregnancy.BFVerifiedPregnancy <> Date.Today Then
                        If showMsgBoxes Then
                            ' The shared message names a child, so the word is replaced with
                            ' "Pregnancy" for this case.
                            MsgBox(mResourceManager.GetString("BC10456").Replace(STATEWICID, member.StateWicId).Replace(LASTNAME, member.LastName).Replace(FIRSTNAME, member.FirstName).Replace(NEWLINE, vbCrLf).Replace("Child", "Pregnancy"), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                        Else
                            member.ErrorText = mResourceManager.GetString("BC5126").Replace("Child", "Pregnancy")
                        End If

                        Return False
                    End If
                End If
        End Select
        Return True
    End Function

#End Region


    ''' <summary>
    ''' Returns the food prescription item that is currently active on the prescriptionDate and matches the foodItemId
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <param name="prescriptionDate"></param>
    ''' <param name="foodItemId"></param>
    ''' <returns></returns>
    ''' <remarks>good for GUI processing</remarks>
    Public Shared Function GetExistingSpecialRxItem(ByVal participant As Participant.Participant, ByVal prescriptionDate As Date, ByVal foodItemId As Integer) As FoodPrescriptionItem
        ' This sorts the participant's own collection in place, so callers see it newest-first
        ' afterwards.
        participant.FoodPrescriptions.Sort("PrescriptionDate", SortDirection.Descending)
        For Each fp As FoodPrescription In participant.FoodPrescriptions
            ' The loop does not stop at the newest prescription on or before the date. If no item
            ' there matches, older prescriptions are searched too.
            If fp.PrescriptionDate <= prescriptionDate Then
                'We now have the latest FP
                For Each fpItem As FoodPrescriptionItem In fp.FoodPrescriptionItems
                    Dim matchedFoodItem As FoodItem
                    Dim fi As New FoodInfo
                    matchedFoodItem = fi.GetFoodItem(fpItem.FoodItemId)
                    ' The item's special Rx window is inclusive at both ends. For example, an end
                    ' date equal to prescriptionDate still matches.
                    If matchedFoodItem.FoodItemId = foodItemId And fpItem.SpecialRxStartDate <= prescriptionDate And fpItem.SpecialRxEndDate >= prescriptionDate Then
                        Return fpItem
                    End If
                Next
            End If
        Next
        ' Nothing means no current prescription item matches this food on the date.
        Return Nothing  'didn't find a matching special rx
    End Function

    ''' <summary>
    ''' Returns the Base Issuance Frequency Cut Off Date
    ''' </summary>
    ''' <param name="memberIssuanceList"></param>
    ''' <returns>Date i.e. Cutoff Date if there is one; if NO cutoff should happen Date.MaxValue will be returned</returns>
    ''' <remarks>uses mPossibleFISetListItems</remarks>
    Public Function GetBaseIssuanceFrequencyCutoffDate(ByVal memberIssuanceList As MemberIssuanceList) As Date

        Dim cutOffDate As Date

        Try

            ' Date.MaxValue is also returned when there are no possible sets or no member
            ' qualifies.
            cutOffDate = Date.MaxValue 'flag to indicate no cut-off

            'has to have potential FIsets
            If mPossibleFISetListItems.Count > 0 Then

                'Find # of FI Sets Remaining for this each participant (i.e. current cert)
                'Order FI Sets from earliest to latest expiration (last use date) and select the earliest date
                'Count # of Month with available benefits -> Get Month count for that # of FI set that remain -> earliest month is cut-off point, therefore, anything after that earliest month should be kick-out.

                Dim minMonthNeeded As Integer = 1
                Dim frequencyMonthNeeded As New List(Of Integer)

                Dim memberQualify As New MemberIssuanceList

                For Each loopMemberIssuance As MemberIssuance In memberIssuanceList

                    'CHECK if T/C/B/? frequency is good for this month
                    If DateDiff(DateInterval.Day, Date.Today, loopMemberIssuance.CertificationDueDate) >= LocalCache.BusinessRules.GetAllowFutureBenefitsWithinDays Then

                        ' Sorting ascending puts the earliest printed first-date-to-use at index
                        ' 0.
                        loopMemberIssuance.BenefitsIssuanceSet.Sort("PrintedFDTU", SortDirection.Ascending)
                        If loopMemberIssuance.BenefitsIssuanceSet.Count > 0 Then

                            'if Potential start months is equal to cert start month
                            If Month(loopMemberIssuance.BenefitsIssuanceSet(0).PrintedFDTU) = Month(loopMemberIssuance.GetTrueCertEffectiveDate) And Year(loopMemberIssuance.BenefitsIssuanceSet(0).PrintedFDTU) = Year(loopMemberIssuance.GetTrueCertEffectiveDate) And LocalCache.BusinessRules.GetCreateInitialMonthToMonthBenefit = True Then
                                ' The initial month-to-month benefit adds one extra month. For
                                ' example, 2 additional sets gives 4 months needed here instead of
                                ' 3.
                                frequencyMonthNeeded.Add(GetAdditionalSetCount(loopMemberIssuance, False) + 2)
                            Else
                                frequencyMonthNeeded.Add(GetAdditionalSetCount(loopMemberIssuance, False) + 1)
                            End If
                            memberQualify.Add(loopMemberIssuance)

                        End If

                    End If

                Next

                If frequencyMonthNeeded.Count = 0 Then
                    Return cutOffDate
                End If

                If frequencyMonthNeeded.Count > 0 Then
                    minMonthNeeded = frequencyMonthNeeded.Min()
                End If

                'count # of month with T/C/B -> cut off date -- must be one month
                'get memberIssuance back
                Dim minMonthFrequncyMemberIssuance As New List(Of MemberIssuance)

                For Each curMemberIssuance As MemberIssuance In memberQualify
                    Dim curMonth As Integer = 0

                    ' T counts as 3 months, B as 2, and any other code as 1. This value, not the
                    ' set count above, is what must equal minMonthNeeded.
                    Select Case curMemberIssuance.IssuanceFrequency
                        Case "T"
                            curMonth = 3
                        Case "B"
                            curMonth = 2
                        Case Else
                            curMonth = 1
                    End Select

                    'CHECK that potential benefit month is not really cert start month
                    curMemberIssuance.BenefitsIssuanceSet.Sort("PrintedFDTU", SortDirection.Ascending)
                    ' Index 0 exists because memberQualify only holds members whose benefit set
                    ' count was above zero.
                    If Month(curMemberIssuance.BenefitsIssuanceSet(0).PrintedFDTU) = Month(curMemberIssuance.GetTrueCertEffectiveDate) And Year(curMemberIssuance.BenefitsIssuanceSet(0).PrintedFDTU) = Year(curMemberIssuance.GetTrueCertEffectiveDate) And LocalCache.BusinessRules.GetCreateInitialMonthToMonthBenefit = True Then
                        curMonth += 1
                    End If

                    If curMonth = minMonthNeeded Then
                        minMonthFrequncyMemberIssuance.Add(curMemberIssuance)
                    End If

                Next


                Dim newOutStandingSet As New FoodInstrumentSetListItems

                ' If no member's frequency months equal minMonthNeeded, the outstanding set stays
                ' empty and the cut-off stays Date.MaxValue.
                If minMonthFrequncyMemberIssuance.Count = 1 Then

                    newOutStandingSet = mPossibleFISetListItems.GetOutstandingSets(minMonthFrequncyMemberIssuance(0).StateWicId, Date.MinValue)

                ElseIf minMonthFrequncyMemberIssuance.Count > 1 Then

                    ' Seeding with Date.MaxValue makes any real certification start date replace
                    ' it.
                    Dim minCertStartDateMbr As New MemberIssuance
                    minCertStartDateMbr.CertStartDate = Date.MaxValue
                    For Each chkMemberIssuance As MemberIssuance In minMonthFrequncyMemberIssuance

                        ' The strict comparison keeps the first member in list order when
                        ' certification start dates tie.
                        If chkMemberIssuance.CertStartDate < minCertStartDateMbr.CertStartDate Then
                            minCertStartDateMbr = chkMemberIssuance
                        End If

                    Next

                    newOutStandingSet = mPossibleFISetListItems.GetOutstandingSets(minCertStartDateMbr.StateWicId, Date.MinValue)

                    minCertStartDateMbr = Nothing
                End If

                If newOutStandingSet.Count > 0 Then

                    'sort by Expire date
                    newOutStandingSet.Sort("LastUseDate", SortDirection.Ascending)
                    'if the earliest date remains on the first, we'd to drop it off
                    If newOutStandingSet.Count > 1 Then
                        ' Only the first two sets are compared. When both were printed in the same
                        ' month number, the earlier-expiring one is dropped so that month is
                        ' counted once.
                        If newOutStandingSet(0).PrintedFDTU.Month = newOutStandingSet(1).PrintedFDTU.Month Then
                            newOutStandingSet.RemoveAt(0)
                        End If
                    End If

                    'set out off date
                    If minMonthNeeded > 0 Then

                        ' Example with minMonthNeeded = 3: if 2 sets remain, the cut-off is the
                        ' last set's LastUseDate; if 5 remain, it is the third set's LastUseDate.
                        If newOutStandingSet.Count < minMonthNeeded Then
                            cutOffDate = newOutStandingSet(newOutStandingSet.Count - 1).LastUseDate
                        Else
                            cutOffDate = newOutStandingSet(minMonthNeeded - 1).LastUseDate
                        End If

                    End If
                End If
            End If

            Return cutOffDate

        Catch ex As Exception
            Throw
        End Try

    End Function

End Class
