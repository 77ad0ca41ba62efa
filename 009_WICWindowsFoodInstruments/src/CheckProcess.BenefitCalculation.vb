' Works out issuance dates and package sizes for food instruments, and issues a single
' compliance-buy issuance. The partial CheckProcess class shares several fields across these
' methods: the date fields mFDTU, mPrintedFDTU and mLDTU, the set collections, mIssuanceType and
' mEBTHasOutstandingIssuances. AdjustPFDTU uses PFDTUIsWithinACert to decide whether to ask the
' user for a date or to move the date to the certification start. CreateBenefitsForCompliance
' writes the date fields, builds one benefits record and distributes it, then saves and prints
' unless the issuance is EBT. SplitIssuanceLDTU queries outstanding sets through the food
' instrument service agent to shorten an EBT LDTU.
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports WIC.Participant
Imports WS = WIC.Security
Imports WIC.Common
Imports WIC.Common.Enums
Imports WSC = WIC.Common

Partial Public Class CheckProcess

#Region " Get Most Recent Set "
    '********************************************************************************
    'Purpose:	Get the last outstanding set for the participant. If this is the first
    '           set then update the MemberIssuance info object's last set issued date
    '           and last check FDTU.
    ' Inputs:                                                            
    ' Returns:    FoodInstrumentSetListItem
    '*******************************************************************************
    Protected Function GetMostRecentSet(ByVal isFirstSet As Boolean, ByVal afterdate As Date, ByVal MI As MemberIssuance) As FoodInstrumentSetListItem
        ' isFirstSet picks the source collection: mHHIssuedFiSetListItems for the first set,
        ' mPossibleFISetListItems otherwise. Either one is filtered by the member's StateWicId and
        ' afterdate through GetOutstandingSets.
        Dim outstandingFiSetListItems As FoodInstrumentSetListItems
        If (isFirstSet) Then
            outstandingFiSetListItems = mHHIssuedFiSetListItems.GetOutstandingSets(MI.StateWicId, afterdate)
        Else
            outstandingFiSetListItems = mPossibleFISetListItems.GetOutstandingSets(MI.StateWicId, afterdate)
        End If
        If outstandingFiSetListItems.Count > 0 Then
            ' Sorting by LastUseDate in descending order puts the set with the latest last-use
            ' date at index 0, and that set is the one returned.
            outstandingFiSetListItems.Sort("LastUseDate", SortDirection.Descending)

            If (isFirstSet) Then
                ' MI is changed only for the first set, and then it takes its issued date and
                ' printed FDTU from that latest set.
                MI.LastSetIssuedDate = outstandingFiSetListItems(0).IssuedDate
                MI.LastcheckFDTU = outstandingFiSetListItems(0).PrintedFDTU
            End If
            Return outstandingFiSetListItems(0)
        End If
        ' When there is no outstanding set after afterdate, the result is Nothing and MI is left
        ' untouched, so callers must test for Nothing.
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' PFDTU is returned unchanged unless it falls before the member's true certification effective
    ''' date. In that case the result is the effective date if the prompt rule is off. If the rule
    ''' is on, a PFDTU that lies inside some certification opens the dialog and the user's NewPFDTU
    ''' is returned. A PFDTU outside every certification again becomes the effective date.
    ''' </summary>
    Public Function AdjustPFDTU(ByVal PFDTU As Date, ByVal memberIssuance As MemberIssuance) As Date

        Dim certEffectiveDate As Date = memberIssuance.GetTrueCertEffectiveDate()
        If certEffectiveDate > PFDTU Then
            If LocalCache.BusinessRules.GetPromptForPFDTUAdjustment Then


                ' if the PFDTU IS NOT within ANY certification date ranges
                '   then adjust the PFDTU to the cert effective date
                If PFDTUIsWithinACert(PFDTU, memberIssuance) Then

                    Using dlg As New frmMultiplePFDTUDates
                        Dim nameBuilder As New StringBuilder

                        ' Builds a display line such as "00001234 FIRST M. LAST". The WIC id is
                        ' left-padded with zeros to eight characters, and the middle initial and
                        ' its period appear only when the initial is not blank.
                        nameBuilder.Append(memberIssuance.StateWicId.ToString().PadLeft(8, "0"c))
                        nameBuilder.Append(" " & memberIssuance.FirstName & " ")
                        If Len(Trim(memberIssuance.MIddleInitial)) > 0 Then
                            nameBuilder.Append(memberIssuance.MIddleInitial & ". ")
                        End If
                        nameBuilder.Append(memberIssuance.LastName)

                        With dlg
                            .PFDTU = PFDTU
                            .CertEffectiveDate = certEffectiveDate
                            .ParticipantDisplay = nameBuilder.ToString
                            ' ShowDialog blocks until the form closes, and the NewPFDTU it holds
                            ' at that point is returned. The Using block disposes the form after
                            ' the Return.
                            .ShowDialog()
                            Return .NewPFDTU
                        End With
                    End Using
                Else
                    Return certEffectiveDate
                End If
            Else
                Return certEffectiveDate
            End If

        End If
        Return PFDTU
    End Function

    ''' <summary>
    ''' Returns True as soon as any certification's inclusive range from EffectiveDate to its end
    ''' contains pfdtu. No certifications, or none that match, give False.
    ''' </summary>
    Public Function PFDTUIsWithinACert(ByVal pfdtu As Date, ByVal mi As MemberIssuance) As Boolean

        Dim result As Boolean = False

        For Each cert As WIC.FoodInstruments.Certification In mi.Certifications
            Dim certEndDate As Date = cert.EndDate
            ' A TerminationDate equal to the default Date value counts as unset. A set
            ' TerminationDate shortens the range only when it is earlier than EndDate. For
            ' example, an EndDate on the 30th and a TerminationDate on the 15th leave the 20th
            ' outside the range.
            If cert.TerminationDate <> #12:00:00 AM# And cert.TerminationDate < cert.EndDate Then
                certEndDate = cert.TerminationDate
            End If
            If pfdtu >= cert.EffectiveDate And pfdtu <= certEndDate Then
                Return True
            End If
        Next

        Return result
    End Function

#Region "Benefit calculation"
    '********************************************************************************
    ' Purpose:	Get the Package Size
    '              
    ' Return : String Package Size
    '*******************************************************************************
    Public Function GetPackageSize(ByVal theFDTU As Date, ByVal theLDTU As Date, ByVal theWicStatus As String) As String
        ' The result is a code string, not a number. The day count is matched against
        ' business-rule limits for each WIC status: up to the first limit gives "3", up to the
        ' second "2", up to the third "1", and beyond the third "0". Infants have only two limits,
        ' giving "2" and "1". A status not listed keeps the "0" default.
        Dim packageSize As String = "0"
        Dim participationDays As Integer
        Try
            ' DateDiff counts calendar days, so an FDTU equal to the LDTU gives 0 and an LDTU
            ' before the FDTU gives a negative count. For example, with child limits of 10, 20 and
            ' 25, a child with 15 days falls in the second range and gets "2".
            participationDays = DateDiff(DateInterval.Day, theFDTU, theLDTU)
            If theWicStatus = WicStatusCode.Infant Then
                Select Case participationDays
                    ' Select Case takes the first case that matches, so the limits must increase.
                    ' A later limit that is below an earlier one leaves its range empty.
                    Case 0 To BusinessRules.GetMaxDaysHalfPackageForInfant
                        packageSize = "2"
                    Case BusinessRules.GetMaxDaysHalfPackageForInfant + 1 To _
                          BusinessRules.GetMaxDaysThreeQuarterPackageForInfant
                        packageSize = "1"
                    ' This empty case catches the values at or below the limit that the earlier
                    ' ranges missed, which means negative day counts, and those keep "0".
                    Case Is <= BusinessRules.GetMaxDaysThreeQuarterPackageForInfant
                    Case Else
                        packageSize = "0"
                End Select
            ElseIf theWicStatus = WicStatusCode.Child Then
                Select Case participationDays
                    Case 0 To BusinessRules.GetMaxDaysQuarterPackageForChild
                        packageSize = "3"
                    Case BusinessRules.GetMaxDaysQuarterPackageForChild + 1 To _
                          BusinessRules.GetMaxDaysHalfPackageForChild
                        packageSize = "2"
                    Case BusinessRules.GetMaxDaysHalfPackageForChild + 1 To _
                          BusinessRules.GetMaxDaysThreeQuarterPackageForChild
                        packageSize = "1"
                    Case Is <= BusinessRules.GetMaxDaysThreeQuarterPackageForChild
                    Case Else
                        packageSize = "0"
                End Select
            ElseIf theWicStatus = WicStatusCode.Pregnant Then
                Select Case participationDays
                    Case 0 To BusinessRules.GetMaxDaysQuarterPackageForPregnant
                        packageSize = "3"
                    Case BusinessRules.GetMaxDaysQuarterPackageForPregnant + 1 To _
                          BusinessRules.GetMaxDaysHalfPackageForPregnant
                        packageSize = "2"
                    Case BusinessRules.GetMaxDaysHalfPackageForPregnant + 1 To _
                          BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant
                        packageSize = "1"
                    Case Is <= BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant
                    Case Else
                        packageSize = "0"
                End Select
            ElseIf theWicStatus = WicStatusCode.BreastFeeding Then
                Select Case participationDays
                    Case 0 To BusinessRules.GetMaxDaysQuarterPackageForBreastfeeding
                        packageSize = "3"
                    Case BusinessRules.GetMaxDaysQuarterPackageForBreastfeeding + 1 To _
                          BusinessRules.GetMaxDaysHalfPackageForBreastfeeding
                        packageSize = "2"
                    Case BusinessRules.GetMaxDaysHalfPackageForBreastfeeding + 1 To _
                          BusinessRules.GetMaxDaysThreeQuarterPackageForBreastfeeding
                        packageSize = "1"
                    Case Is <= BusinessRules.GetMaxDaysThreeQuarterPackageForBreastfeeding
                    Case Else
                        packageSize = "0"
                End Select
            ElseIf theWicStatus = WicStatusCode.NonBreastFeeding Then
                Select Case participationDays
                    Case 0 To BusinessRules.GetMaxDaysQuarterPackageForNonBreastfeeding
                        packageSize = "3"
                    Case BusinessRules.GetMaxDaysQuarterPackageForNonBreastfeeding + 1 To _
                           BusinessRules.GetMaxDaysHalfPackageForNonBreastfeeding
                        packageSize = "2"
                    Case BusinessRules.GetMaxDaysHalfPackageForNonBreastfeeding + 1 To _
                           BusinessRules.GetMaxDaysThreeQuarterPackageForNonBreastfeeding
                        packageSize = "1"
                    ' Non-breastfeeding has no empty case, so a negative count matches no case
                    ' here and also keeps "0".
                    Case Is > BusinessRules.GetMaxDaysThreeQuarterPackageForNonBreastfeeding
                        packageSize = "0"
                End Select
            End If
        Catch ex As Exception
            Throw
        End Try
        Return packageSize
    End Function
#End Region

#Region " Create Benefits for Compliance Buy "
    ''' <summary>
    ''' Issues a compliance buy as a one-member issuance built from the ComplianceBuy's fields. The
    ''' first food prescription supplies the prescription date, the status and the items, so
    ''' FoodPrescriptions must not be empty.
    ''' </summary>
    Public Function CreateBenefitsForCompliance(ByVal complianceBuy As ComplianceBuy) As FoodInstrumentIssuanceList

        Try
            Dim memberInfo As New MemberIssuance
            Dim benefits As BenefitsIssuance
            Dim fiIssuance As FoodInstrumentIssuance
            Dim issuedFoodInstrumentIssuancesList As New FoodInstrumentIssuanceList
            Dim printInfoList As New FoodInstrumentPrintInfoList

            With memberInfo
                .AgencyId = complianceBuy.AgencyId
                .StateWicId = complianceBuy.StateWicId
                .FirstName = complianceBuy.FirstName
                .ClinicId = complianceBuy.ServiceSiteId
                .LastName = complianceBuy.LastName
                .WicStatusCode = complianceBuy.WicStatusCode
                .DateOfbirth = complianceBuy.DateOfBirth
                .BenefitsIssuanceSet = New BenefitsIssuanceSet
            End With
            ' These are class fields, so this call overwrites any dates left from an earlier
            ' issuance on the same CheckProcess.
            mFDTU = complianceBuy.FirstDateToUse
            mPrintedFDTU = mFDTU
            'ldtu calculation
            If BusinessRules.GetBenefitsStartOnFirstDayOfMonth Then
                ' Steps back one day at a time to the first of the month. Only the printed FDTU
                ' moves, and the real FDTU stays in mFDTU.
                While DatePart(DateInterval.Day, mPrintedFDTU) <> 1
                    mPrintedFDTU = DateAdd(DateInterval.Day, -1, mPrintedFDTU)
                End While
                ' The LDTU is usually the last day of the printed month. For February the code
                ' gives the first of March when the year is divisible by 4 and the second of March
                ' otherwise.
                If Month(mPrintedFDTU) = 2 Then 'Febuary case
                    If Year(mPrintedFDTU) Mod 4 <> 0 Then 'non leap year
                        mLDTU = mPrintedFDTU.AddMonths(1).AddDays(1)
                    Else 'leap year
                        mLDTU = mPrintedFDTU.AddMonths(1)
                    End If
                Else 'non  febuary case
                    mLDTU = mPrintedFDTU.AddMonths(1).AddDays(-1)
                End If
            Else
                ' Without the first-of-month rule, the LDTU is the day before the same day number
                ' in the next month. DateSerial rolls month 13 into the next year and carries
                ' overflowing days forward, so an FDTU on the 31st of January first becomes the
                ' 2nd or 3rd of March.
                mLDTU = DateSerial(Year(mFDTU), Month(mFDTU) + 1, mFDTU.Day).AddDays(-1)
            End If

            benefits = (New BenefitsIssuance)
            With benefits
                .PrintedFDTU = mPrintedFDTU
                .FDTU = mFDTU
                .LDTU = mLDTU
                .IssueDate = Today
                .PackageSize = "0"
                .ComplianceBuy = True
                Dim tempPD As Date
                Dim months As String
                ' ParticipationDate is the yyyyMM of the month before the day after the LDTU. For
                ' example, an LDTU on the last day of March gives the first of April, and one
                ' month earlier is the first of March, so the month part is "03".
                tempPD = DateAdd(DateInterval.Month, -1, DateAdd(DateInterval.Day, 1, .LDTU))
                months = tempPD.Month.ToString()
                If months.Length = 1 Then months = "0" & months
                .ParticipationDate = tempPD.Year.ToString() & months
                .PrescriptionDate = complianceBuy.FoodPrescriptions(0).PrescriptionDate
                .WicStatusCode = complianceBuy.FoodPrescriptions(0).WicStatusCode
                ' AmountBreastfeedingCode and IsMotherOfMultiples are never assigned on memberInfo
                ' here, so they are passed with whatever values a new MemberIssuance holds.
                .BenefitsIssuanceItems = SetBenefitIssuanceItems(complianceBuy.FoodPrescriptions(0), memberInfo.DateOfbirth, memberInfo.AmountBreastfeedingCode, memberInfo.IsMotherOfMultiples, .PackageSize, mPrintedFDTU, mLDTU, mFDTU, True)
            End With
            memberInfo.BenefitsIssuanceSet.Add(benefits)
            fiIssuance = DistributeFoodInstrumentsForMember(memberInfo)
            fiIssuance.IsComplianceBuy = True
            ' Only the first set gets the compliance buy id, so the distribution step must produce
            ' at least one set.
            fiIssuance.FoodInstrumentSets(0).ComplianceBuyID = complianceBuy.ComplianceBuyId
            fiIssuance.VendorID = complianceBuy.VendorId
            issuedFoodInstrumentIssuancesList.Add(fiIssuance)

            ' For non-EBT issuances the list is saved through the service agent, and the list it
            ' returns replaces the local one before printing. For EBT the list is returned without
            ' being saved or printed here.
            If (mIssuanceType <> IssuanceTypeEnum.EBT) Then
                issuedFoodInstrumentIssuancesList = Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(issuedFoodInstrumentIssuancesList, False)
                PrepareForPrint(issuedFoodInstrumentIssuancesList)
                PrintFoodInstruments(False)
                Return issuedFoodInstrumentIssuancesList
            Else
                Return issuedFoodInstrumentIssuancesList
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

#Region " EBT Methods "
    '********************************************************************************
    '  Purpose: Get the split LDTU for the next issuance
    '********************************************************************************
    Public Function SplitIssuanceLDTU(ByVal hhID As String, ByVal stateWicId As String, ByVal nextFDTU As Date, ByVal nextLDTU As Date) As Date
        ' The result starts as nextLDTU. It is shortened only when a qualifying household member
        ' still has outstanding sets from nextFDTU onward.
        Dim LDTU As Date = nextLDTU
        Dim issuedMembers As MemberIssuanceList
        Dim fis As FoodInstrumentSetListItems
        Dim prev_LDTU As Date
        Dim mi As MemberIssuanceList
        Dim issuedmi As MemberIssuance
        Dim lastmi As MemberIssuance
        Try
            fis = New FoodInstrumentSetListItems
            mi = New MemberIssuanceList
            issuedMembers = New MemberIssuanceList
            mi = GetMembersInfos(hhID)
            For Each issuedmi In mi
                ' A member qualifies when its last check LDTU is on or after nextFDTU and it has
                ' no outstanding sets after its certification end date.
                fis = Instance.FoodInstrumentServiceAgent.GetOutstandingSets(issuedmi.StateWicId, issuedmi.CertEndDate, False)
                If issuedmi.LastcheckLDTU >= nextFDTU AndAlso fis.Count <= 0 Then
                    issuedMembers.Add(issuedmi)
                End If
            Next
            fis = New FoodInstrumentSetListItems

            If issuedMembers.Count > 0 Then ' there are issued participants with issuance
                ' Sorting by LastcheckLDTU in ascending order selects the member whose last check
                ' ends first, and that member's outstanding sets supply the candidate date.
                issuedMembers.Sort("LastcheckLDTU", SortDirection.Ascending)
                lastmi = issuedMembers(0)
                ' get outstanding foods for the earliest LastcheckLDTU participant
                fis = Instance.FoodInstrumentServiceAgent.GetOutstandingSets(lastmi.StateWicId, nextFDTU, False)
                If fis.Count > 0 Then
                    fis.Sort("LastUseDate", SortDirection.Ascending)

                    ' The earliest LastUseDate among those sets becomes the split LDTU. The flag
                    ' set on the next lines is not cleared if the check below restores nextLDTU.
                    prev_LDTU = fis(0).LastUseDate
                    LDTU = prev_LDTU
                    mEBTHasOutstandingIssuances = True

                    fis = Nothing
                    ' If the member being issued has outstanding sets from today onward and the
                    ' earliest LastUseDate among them is on or after the candidate, the split is
                    ' dropped and nextLDTU is returned.
                    fis = Instance.FoodInstrumentServiceAgent.GetOutstandingSets(stateWicId, Date.Today, False)
                    If fis.Count > 0 Then
                        fis.Sort("LastUseDate", SortDirection.Ascending)
                        If fis(0).LastUseDate >= prev_LDTU Then LDTU = nextLDTU
                    End If
                End If
            End If
            fis = Nothing
            mi = Nothing
            issuedMembers = Nothing
        Catch ex As Exception
            Throw
        End Try
        Return LDTU
    End Function
#End Region

End Class
