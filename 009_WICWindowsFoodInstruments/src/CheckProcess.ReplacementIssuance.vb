Imports System.Math
Imports System.Text
Imports Wic
Imports Wic.Common
Imports Wic.FoodInstruments
Imports Wic.LocalCache.BusinessRules
Imports Wic.LocalCache

Partial Public Class CheckProcess
#Region "Class Variables"

    'Time Frame
    'Food Item Distributor

#End Region

#Region "Methods"


#Region "Replacement Issuance"

    ''' <summary>
    ''' This rebuilds one benefit issuance per set from today's prescription, distributes and
    ''' validates it, and confirms direct ship items. Only then does it save and print.
    ''' </summary>
    Public Function ReplaceSets(ByVal participant As WIC.Participant.Participant, ByVal FISets As FoodInstrumentSets) As FoodInstrumentIssuanceList
        Try

            Dim FoodInsIssuance As FoodInstrumentIssuance
            Dim certification As Certification
            Dim MemberIssuanceData As New MemberIssuance
            Dim FoodInstrumentIssuanceList As New FoodInstrumentIssuanceList
            Dim newPrintInfoList As New FoodInstrumentPrintInfoList


            ' Setting the enum to Nothing gives it its zero value, so SetBenefitIssuanceItems does
            ' not take its EBT branch for these items. The change stays on the instance after this
            ' call returns.
            If mIssuanceType = CheckProcess.IssuanceTypeEnum.EBT Then
                mIssuanceType = Nothing
            End If

            'Load the FoodInstrumentIssuanceList with the Food Instruments and Food Item informattion required for office printing
            With participant.Member

                MemberIssuanceData.AgencyId = .AgencyId
                MemberIssuanceData.StateWicId = .StateWicId
                MemberIssuanceData.FirstName = .FirstName
                MemberIssuanceData.ClinicId = .ClinicId
                MemberIssuanceData.LastName = .LastName
                MemberIssuanceData.MIddleInitial = .MiddleInitial
                MemberIssuanceData.WicStatusCode = .WicStatusCode
                MemberIssuanceData.DateOfbirth = .DateOfBirth
                ' The certification dates come from participant.Certification, while the id added
                ' below comes from the lowest-id entry. These need not be the same record.
                MemberIssuanceData.CertStartDate = participant.Certification.StartDate
                MemberIssuanceData.CertEndDate = participant.Certification.EndDate
                'Only members who are Children or Infant have a breastfeeding quantity code on their
                'child table. If the member is serving in Parent or Proxy role then the Breastfeeding
                'questions is applicable to any ONE of the infants of the PP's Member's certification.
                Select Case MemberIssuanceData.WicStatusCode
                    Case Enums.WicStatusCode.BreastFeeding
                        MemberIssuanceData.AmountBreastfeedingCode = participant.GetMaximumBreastfeedingAmountOfAllInfants()
                    Case Enums.WicStatusCode.Child, Enums.WicStatusCode.Infant
                        MemberIssuanceData.AmountBreastfeedingCode = participant.Child.AmountBreastfeedingCode
                    Case Else
                        ' Statuses other than breastfeeding, child and infant always get code "4".
                        ' This is the same value used when no answer is given at 269 and 322.
                        MemberIssuanceData.AmountBreastfeedingCode = "4"
                End Select

            End With

            MemberIssuanceData.FoodPrescriptions = participant.FoodPrescriptions
            MemberIssuanceData.BenefitsIssuanceSet = New BenefitsIssuanceSet()


            ' This sort reorders the participant's own Certifications list, and index 0 is the
            ' lowest CertificationId. At least one certification must exist.
            participant.Certifications.Sort("CertificationId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            certification = New Certification()
            certification.CertificationId = participant.Certifications(0).CertificationId
            certification.AssignedPriorityCode = participant.Certifications(0).AssignedPriorityCode
            certification.AssignedSubpriorityCode = participant.Certifications(0).AssignedSubpriorityCode

            MemberIssuanceData.Certifications.Add(certification)

            ' When today is past the set's LastUseDate, neither branch runs. mFDTU and mLDTU then
            ' keep the values from the previous set or from an earlier call.
            For Each FoodInstSet As FoodInstrumentSet In FISets
                'Reset the Temp issued date and Last date of use for every set.
                If date.Today >= FoodInstSet.FirstUseDate AndAlso date.Today <= FoodInstSet.LastUseDate Then
                    mFDTU = date.Today
                    mLDTU = FoodInstSet.LastUseDate
                ElseIf date.Today < FoodInstSet.FirstUseDate Then
                    mFDTU = FoodInstSet.FirstUseDate
                    mLDTU = FoodInstSet.LastUseDate
                End If
                Dim issuance As New BenefitsIssuance()

                With issuance
                    'changes to replace instrument; UAT PIR 956
                    'pprinted fdtu and fdtu should be the same and 
                    'Rule is to get these values from printedfdtu from FIS and not firstusedate
                    If FoodInstSet.PrintedFDTU = Nothing Then
                        .PrintedFDTU = FoodInstSet.FirstUseDate
                    Else
                        .PrintedFDTU = FoodInstSet.PrintedFDTU
                    End If

                    .FDTU = mFDTU

                    .LDTU = mLDTU
                    .IssueDate = Today()
                    .PackageSize = FoodInstSet.PackageSize
                    ' PIR 817 - When the benefit is generated for the extension period then the
                    ' Compliance buy flag should be FALSE
                    .ComplianceBuy = False
                    .Added = FoodInstSet.Added
                    .Replacement = True

                    ' ParticipationDate is the year followed by the two-digit month of
                    ' PrintedFDTU. For example, March gives the suffix "03" and October gives
                    ' "10".
                    Dim TimeFrameDate As Date = .PrintedFDTU
                    Dim part1 As String = TimeFrameDate.Month.ToString
                    If part1.Length = 1 Then
                        part1 = "0" + part1
                    End If
                    .ParticipationDate = TimeFrameDate.Year.ToString + part1

                    ' The prescription is checked from today at the earliest, even if mFDTU still
                    ' holds an earlier date from a previous set.
                    Dim rxCheckDate As Date = mFDTU
                    If rxCheckDate < Date.Today() Then
                        rxCheckDate = Date.Today
                    End If

                    If Not HasValidPrescription(MemberIssuanceData, rxCheckDate, mLDTU, .PrintedFDTU, True) Then

                        If Not mErrMsgSent Then
                            MsgBox(mResourceManager.GetString(10474D), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                        End If
                        ' Returning here abandons every set, including those already built.
                        ' Nothing has been saved yet, because saving happens only after all sets
                        ' pass.
                        Return Nothing
                    End If

                    If Not HasValidAgeCategoryRelatedPrescription(MemberIssuanceData, mFDTU, mLDTU, True) Then
                        Return Nothing
                    End If

                    If CheckRXEndDate(MemberIssuanceData, mFDTU, mLDTU, True) Then
                        Return Nothing
                    End If

                    ' Nothing in this loop assigns mSelectedFoodPrescription. It must already
                    ' refer to the prescription for this time frame when these values are read.
                    .PrescriptionDate = mSelectedFoodPrescription.PrescriptionDate
                    .WicStatusCode = mSelectedFoodPrescription.WicStatusCode

                    'Create the benefits issuance items based on the food packages or food prescriptions.
                    'Always use today's date to create the benefit issuance items. Get current agegroup when possible or most recent agegrop.
                    'Use breastfeeding amount if there.
                    .BenefitsIssuanceItems = SetBenefitIssuanceItems(mSelectedFoodPrescription, MemberIssuanceData.DateOfbirth, MemberIssuanceData.AmountBreastfeedingCode, MemberIssuanceData.IsMotherOfMultiples, .PackageSize, MemberIssuanceData.GetTrueCertEffectiveDate(), MemberIssuanceData.CertEndDate, mFDTU, False)
                    For Each benItem As BenefitsIssuanceItem In .BenefitsIssuanceItems
                        ' This is one service call per benefit item per set. DirectShip is set
                        ' only when exactly one distribution item is mapped. With none, or with
                        ' several, the flag keeps the value SetBenefitIssuanceItems gave it.
                        Dim foodDistItemList As FooddistributionItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(CStr(benItem.FooditemID), False)

                        'the below logic: if one actively mapped food distribution item for the food item allows direct ship then it will allow
                        If foodDistItemList.Count = 1 Then
                            If foodDistItemList(0).AllowDirectShip Then 'if didn't find one with directship allowed then the variable remains false
                                benItem.DirectShip = True
                            End If
                        End If
                    Next
                End With

                MemberIssuanceData.BenefitsIssuanceSet.Add(issuance)
            Next
            'Distribute the FISets when the SET starts in the furture
            FoodInsIssuance = DistributeFoodInstrumentsForMember(MemberIssuanceData)

            Dim ProratedItemErrMsg As New StringBuilder
            Dim FoodItemsNotAddedMsg As New StringBuilder
            Dim ErrFoodInstrumentOccured As Boolean = False
            ' FISets must hold at least one set, because only the first set's items are read here.
            ' Proration and inactive-item checks therefore cover only the items built for the
            ' first time frame.
            For Each CurrentBenefitItem As BenefitsIssuanceItem In MemberIssuanceData.BenefitsIssuanceSet.Item(0).BenefitsIssuanceItems
                If mProrateErrFoodItems.Contains(CurrentBenefitItem.FooditemID) Then
                    Dim CurrFoodItem As FoodItem
                    CurrFoodItem = mFoodInfo.GetFoodItem(CurrentBenefitItem.FooditemID)
                    ProratedItemErrMsg.Append("Benefits will not be added or replaced for participant " & MemberIssuanceData.StateWicId & " " & MemberIssuanceData.LastName & ", " & MemberIssuanceData.FirstName)
                    ProratedItemErrMsg.Append(vbCrLf & "REASON: The system cannot prorate the quantity " & CStr(CurrentBenefitItem.PrescribedQuantity) & " for the """ & CurrFoodItem.Description & """ in the participant's food prescription." & vbCrLf & "Please update the quantity of the food item before issuing benefits for the participant.")
                    If ProratedItemErrMsg.Length > 0 Then
                        MessageBox.Show(ProratedItemErrMsg.ToString, ISSUECHECKSTITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ProratedItemErrMsg.Length = 0
                    End If

                    ErrFoodInstrumentOccured = True
                End If

                Dim purchaseSizes As ItemPurchaseSizes = GetItemPurchaseSizes(CurrentBenefitItem.FooditemID)
                ' Inactive items are gathered into one message that is shown once after the loop.
                ' Each one still marks the issuance as failed.
                Dim strInvalidfooditem As String = CheckForInActiveFoodItemsAcrossPurchaseSizes(purchaseSizes, MemberIssuanceData)
                If strInvalidfooditem.Trim <> "" Then
                    RemoveDuplicateEntries(strInvalidfooditem, FoodItemsNotAddedMsg)
                    ErrFoodInstrumentOccured = True
                End If

            Next

            If FoodItemsNotAddedMsg.Length > 0 Then
                Dim InactiveFooditemErrMsg As String = "Benefits will not be added or replaced for participant " & MemberIssuanceData.StateWicId & " " & MemberIssuanceData.LastName & ", " & MemberIssuanceData.FirstName & vbCrLf & "REASON: Food Prescription contains the following inactive Food Distribution Item(s):" & vbCrLf & FoodItemsNotAddedMsg.ToString

                MessageBox.Show(InactiveFooditemErrMsg, ISSUECHECKSTITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            ' Any item error here skips saving and printing, and the method returns an empty list.
            ' A failed prescription check returns Nothing instead, so callers can tell the two
            ' cases apart.
            If ErrFoodInstrumentOccured Then
            Else
                'PIR 25232 Checked if errors occured while distributing the sets.
                FoodInstrumentIssuanceList.Add(FoodInsIssuance)

                ' Cancelling the dialog clears the list, so nothing is saved or printed, and an
                ' empty list is returned. OK replaces the list with the one the dialog returns.
                If Not FoodInstrumentIssuanceList Is Nothing AndAlso FoodInstrumentIssuanceList.Count > 0 AndAlso FoodInstrumentIssuanceList.HasDirectShipItems Then
                    Dim replaceFIDirectShip As New frmDirectShippedItems(FoodInstrumentIssuanceList, True)
                    replaceFIDirectShip.ShowDialog()
                    Select Case replaceFIDirectShip.DialogResult
                        Case DialogResult.OK
                            FoodInstrumentIssuanceList = replaceFIDirectShip.FoodInstrumentIssuanceList
                        Case Else
                            FoodInstrumentIssuanceList.Clear()
                    End Select
                    replaceFIDirectShip.Dispose()
                End If

                If Not FoodInstrumentIssuanceList Is Nothing AndAlso FoodInstrumentIssuanceList.Count > 0 Then
                    Dim directshipwithdistruleset As Boolean = False
                    'To make sure no direct ship distribution rule is set in case the food item mapped to the food distribution item is regular received any ME issued during replacement flow would be through regular --Bug R 3.1 #926
                    For Each foodInstrumentIssuance As FoodInstrumentIssuance In FoodInstrumentIssuanceList
                        For Each fis As FoodInstrumentSet In foodInstrumentIssuance.FoodInstrumentSets
                            For Each FoodInstrument As FoodInstrument In fis.FoodInstruments
                                If FoodInstrument.DeliverySystemType <> Enums.DeliverySystemType.DirectShipment And FoodInstrument.FoodInstrumentItems.Count > 0 Then
                                    For Each benIssuance As BenefitsIssuance In MemberIssuanceData.BenefitsIssuanceSet
                                        ' A benefit issuance is matched to a distributed set by
                                        ' PrintedFDTU and LDTU, and its item to the instrument by
                                        ' food item. Clearing DirectShip on it makes the
                                        ' redistribution below treat that item as regular issuance.
                                        If benIssuance.PrintedFDTU = fis.PrintedFDTU And benIssuance.LDTU = fis.LastUseDate Then
                                            For Each benItem As BenefitsIssuanceItem In benIssuance.BenefitsIssuanceItems
                                                If benItem.DirectShip AndAlso FoodInstrument.FoodInstrumentItems.Cast(Of FoodInstrumentItem)().Any(Function(item) item.FoodItemId = benItem.FooditemID) Then
                                                    benItem.DirectShip = False
                                                    directshipwithdistruleset = True
                                                End If
                                            Next
                                        End If
                                    Next
                                End If

                            Next
                        Next
                    Next

                    ' Redistribution rebuilds the whole member's issuance from the changed flags.
                    ' The direct ship dialog is not shown again for the rebuilt list.
                    If directshipwithdistruleset Then
                        FoodInstrumentIssuanceList.Clear()
                        FoodInsIssuance = DistributeFoodInstrumentsForMember(MemberIssuanceData)
                        FoodInstrumentIssuanceList.Add(FoodInsIssuance)
                    End If

                    ' The saved list replaces the local one, and printing and the return value use
                    ' the saved copy.
                    FoodInstrumentIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(FoodInstrumentIssuanceList, False)
                    PrepareForPrint(FoodInstrumentIssuanceList)
                    PrintFoodInstruments(False)
                End If
            End If
            Return FoodInstrumentIssuanceList
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Each package item becomes one benefit item at its suggested quantity, with no time-frame
    ''' distribution. The distribution rule and check number are copied from the food item, and the
    ''' calculator uses breastfeeding code "4".
    ''' </summary>
    Public Function ConvertFoodPackageItemsToBenefitsIssuanceItems(ByVal WicStatus As String, ByVal AgeCatId As Integer, ByVal FoodPackageItems As FoodPackageItems) As BenefitsIssuanceItems
        Dim FoodItems As BenefitsIssuanceItems = New BenefitsIssuanceItems
        Try

            Dim ExistingMember As New CalculatorInputData(WicStatus, CStr(AgeCatId), CStr(4), False, False)
            Dim PrescribedFoodPackage As New FoodPrescription
            PrescribedFoodPackage.PrescriptionDate = Date.Today()
            PrescribedFoodPackage.FoodPrescriptionItems = New FoodPrescriptionItems
            For Each FoodPackItem As FoodPackageItem In FoodPackageItems
                Dim FoodPrescriptionItem As New FoodPrescriptionItem
                FoodPrescriptionItem.FoodItemId = FoodPackItem.FoodItemId
                FoodPrescriptionItem.ItemQuantity = FoodPackItem.SuggestedQuantity
                PrescribedFoodPackage.FoodPrescriptionItems.Add(FoodPrescriptionItem)
            Next

            For Each FoodPrecriptionItem As FoodPrescriptionItem In PrescribedFoodPackage.FoodPrescriptionItems

                Dim NewBenIssItem As New BenefitsIssuanceItem
                Dim foodItem As FoodItem = mFoodInfo.GetFoodItem(FoodPrecriptionItem.FoodItemId)
                'PIR 22621
                NewBenIssItem.FooditemID = FoodPrecriptionItem.FoodItemId
                NewBenIssItem.ItemQuantity = FoodPrecriptionItem.ItemQuantity
                NewBenIssItem.PrescribedQuantity = NewBenIssItem.ItemQuantity
                Dim itemCalc As New FoodItemCalculator2(ExistingMember, foodItem.FoodItemId, PrescribedFoodPackage.FormulaQty, PrescribedFoodPackage.HasBabyFood)
                NewBenIssItem.MaxQtyOnCheck = CType(itemCalc.MaxQtyOnCheck, Integer)
                NewBenIssItem.DistributionRule = foodItem.DistributionRuleCode
                NewBenIssItem.CheckNumber = CType(foodItem.CheckNumber, Integer)
                NewBenIssItem.BaseFoodcategoryId = foodItem.BaseFoodCategoryId
                'food items should be distributed regardless of the distribution rule, since the
                'actual foodprescription does contains the item, so this is to reduce the food item
                'types when issuing checks or vouchers which depend upon the distribution rule;
                'twinkles/groceries/espature/etc not mapped in the ME could be ignored due to this for certain participant categories.
                'For all other signatures call base finder function and dont do fancy stuff
                'It is inportant to distribute all the food items

                NewBenIssItem.CanProrate = foodItem.CanBeProrated
                FoodItems.Add(NewBenIssItem)
                foodItem = Nothing
            Next
            Return FoodItems
        Catch ex As Exception
            Throw
        End Try
    End Function


    ''' <summary>
    ''' This builds one benefit item per prescription item. The quantity is the share distributed to
    ''' the check starting at CheckFDTU within the adjusted time frame. mFoodItemDistributor is
    ''' replaced on every call.
    ''' </summary>
    Public Function SetBenefitIssuanceItems(ByVal foodPrescription As FoodPrescription, ByVal dateOfBirth As Date, ByVal BfAmount As String, ByVal MotherOfMultiples As Boolean, ByVal PackageSize As String, ByVal TimeFrameStartDate As Date, ByVal TimeFrameEndDate As Date, ByVal CheckFDTU As Date, Optional ByVal IsInvalidStateWidID As Boolean = False) As BenefitsIssuanceItems
        Dim FoodItems As BenefitsIssuanceItems = New BenefitsIssuanceItems
        Try
            Dim ExistingMemberDataBeforeLookBack As CalculatorInputData

            If IsInvalidStateWidID Then
                'This is for the PP who will be loosing the PC role, in which case there will be no state wic id.
                'This is the first step in the flow,so store the constant 4 as BFAMount if and only if the proxy
                'made no changes to the question and accepted the default answer which is blank, in which case
                'we store the constant 4.
                If BfAmount = "" Then BfAmount = CStr(4)
                ' Without a state WIC id, the calculator is built from the passed status, birth
                ' date and breastfeeding amount. Otherwise the participant is fetched and those
                ' arguments are not used for the calculator input.
                ExistingMemberDataBeforeLookBack = New CalculatorInputData(foodPrescription.WicStatusCode, dateOfBirth,
                                                                           foodPrescription.PrescriptionDate, BfAmount,
                                                                           MotherOfMultiples, False)
            Else
                Dim Participant As WIC.Participant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(foodPrescription.StateWicId)
                ExistingMemberDataBeforeLookBack = New CalculatorInputData(Participant, foodPrescription.PrescriptionDate,
                                                                           CType(Nothing, CalculatorInputData), CType(Nothing, dsuspGetFoodItemLimitInfo.FoodLimitsDataTable))
            End If
            ExistingMemberDataBeforeLookBack.LoadFoodLimits(Nothing, 0)
            ' The start and end dates are passed ByRef and may be narrowed here. This must run
            ' before the distributor is created so that it uses the infant's age window.
            AdjustTimeframeToFitInfantsAgeCat(ExistingMemberDataBeforeLookBack.WicStatusCodeAdjusted, ExistingMemberDataBeforeLookBack.AgeCategoryIdAdjusted, dateOfBirth, TimeFrameStartDate, TimeFrameEndDate, ExistingMemberDataBeforeLookBack.MinAgeAdjusted)
            'Distribute the distribution items for the tfStartDate and TimeframeEnddate
            mFoodItemDistributor = New FoodItemDistributor(TimeFrameStartDate, TimeFrameEndDate)
            For Each FoodPrecriptionItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems

                Dim NewBenIssItem As New BenefitsIssuanceItem
                Dim foodItem As FoodItem = mFoodInfo.GetFoodItem(FoodPrecriptionItem.FoodItemId)
                'PIR 22621
                Dim itemCalc As New FoodItemCalculator2(ExistingMemberDataBeforeLookBack, FoodPrecriptionItem.FoodItemId, foodPrescription.FormulaQty, foodPrescription.HasBabyFood)
                NewBenIssItem.MaxQtyOnCheck = CType(itemCalc.MaxQtyOnCheck, Integer)
                'When the below method determinedistribution is called, it will calculate the distrubition of the quantities based on the latest 
                'Inputs.
                mFoodItemDistributor.DetermineDistribution(FoodPrecriptionItem.ItemQuantity, ExistingMemberDataBeforeLookBack, foodItem.FoodItemId, foodPrescription.FormulaQty, foodPrescription.HasBabyFood)
                'Get the distributed quantity for the food item for the check's FDTU.
                NewBenIssItem.ItemQuantity = mFoodItemDistributor.GetDistributionQtyForCheck(CheckFDTU, False)
                ' PrescribedQuantity is the distributed share for this check, not the full
                ' prescription quantity, except for rule "5" below.
                NewBenIssItem.PrescribedQuantity = NewBenIssItem.ItemQuantity
                NewBenIssItem.FooditemID = FoodPrecriptionItem.FoodItemId
                'DE:958-940,942

                If mIssuanceType = CheckProcess.IssuanceTypeEnum.DirectDistribution Or mIssuanceType = CheckProcess.IssuanceTypeEnum.EBT Then
                    ' Direct distribution and EBT always use rule "3", except that EBT keeps rule
                    ' "5" when the food item itself has rule "5".
                    NewBenIssItem.DistributionRule = "3"
                    If mIssuanceType = CheckProcess.IssuanceTypeEnum.EBT AndAlso foodItem.DistributionRuleCode = "5" Then
                        NewBenIssItem.DistributionRule = "5"
                    End If

                    NewBenIssItem.CheckNumber = 1
                    'this will be ignored since it is direct shipment, hence it is always one  /* this is not applicable for EBT since balance benefit uses this value for Benefit Balance */
                    'This is to remove the bug that could occur in the future when a direct ship inflight issuance occurs
                    NewBenIssItem.MaxQtyOnCheck = CType(NewBenIssItem.ItemQuantity, Integer)
                ElseIf mIssuanceType = CheckProcess.IssuanceTypeEnum.Vouchers And GetVouchersPerPeriod() > 0 Then

                    'We must always split the issuance of a pn food item into two vouchers
                    'Food Items with Distribution rule 4 are issued with Distribution rule 1
                    If foodItem.DistributionRuleCode = "4" Then
                        NewBenIssItem.DistributionRule = "1"
                    Else
                        NewBenIssItem.DistributionRule = foodItem.DistributionRuleCode
                    End If
                    ' The branch condition guarantees vouchersPerPeriod > 0, so the division below
                    ' cannot divide by zero.
                    Dim vouchersPerPeriod As Integer = GetVouchersPerPeriod()

                    ' The food item's check number is capped at the number of vouchers per period.
                    NewBenIssItem.CheckNumber = CInt(IIf(foodItem.CheckNumber <= vouchersPerPeriod, foodItem.CheckNumber, vouchersPerPeriod))

                    ' The "/" operator divides in floating point, and the cap only rises. For
                    ' example, quantity 8 with 2 vouchers and a cap of 3 gives a cap of 4. A half
                    ' rounds to even, so 4.5 becomes 4.
                    If FoodPrecriptionItem.ItemQuantity / vouchersPerPeriod > NewBenIssItem.MaxQtyOnCheck Then
                        NewBenIssItem.MaxQtyOnCheck = CType(FoodPrecriptionItem.ItemQuantity / vouchersPerPeriod, Integer)
                    End If

                Else
                    NewBenIssItem.DistributionRule = foodItem.DistributionRuleCode
                    NewBenIssItem.CheckNumber = CType(foodItem.CheckNumber, Integer)


                End If

                NewBenIssItem.BaseFoodcategoryId = foodItem.BaseFoodCategoryId
                'food items should be distributed regardless of the distribution rule, since the
                'actual foodprescription does contains the item, so this is to reduce the food item
                'types when issuing checks or vouchers which depend upon the distribution rule;
                'twinkles/groceries/espature/etc not mapped in the ME could be ignored due to this for certain participant categories.
                'For all other signatures call base finder function and dont do fancy stuff
                'It is inportant to distribute all the food items
                NewBenIssItem.CanProrate = foodItem.CanBeProrated
                'RT 948 Start
                'Reset the quantity to the foodPrescriptionItem.ItemQuantity
                'After they have created the item issue qty Available and rule
                'Again call the Finder function with the forced distribution rule of overflow
                'This variable will be set to the FoodItem that overflow is to be directed to.
                If NewBenIssItem.DistributionRule = "5" Then
                    ' Rule "5" items keep the full prescription quantity instead of the
                    ' distributed share. This applies whichever branch assigned the rule.
                    NewBenIssItem.ItemQuantity = FoodPrecriptionItem.ItemQuantity
                    NewBenIssItem.PrescribedQuantity = FoodPrecriptionItem.ItemQuantity
                End If
                'RT 948 End
                FoodItems.Add(NewBenIssItem)
            Next

            Return FoodItems

        Catch ex As Exception
            Throw
        End Try

    End Function

#End Region

#Region " Functions "
    'This method adjusts the timeframe so that it fits the infant's age category.
    'For Ex: if infant is 2 months old and the cert time frame is 3/1/2008-1/10/2009
    '1/10/2009 will be adjusted as 2/08/2009 for the infant
    Public Sub AdjustTimeframeToFitInfantsAgeCat(ByVal WicStatus As String, ByVal AgeCategoryID As String, ByVal DateOfBirth As Date, ByRef TimeframeStartDate As Date, ByRef TimeFrameEndDate As Date, ByVal MinAgeInMonths As Integer)
        ' Only infants are adjusted. Minimum ages 6, 4, 2, 1 and 0 each clamp the window to a band
        ' measured from the birth date. Any other minimum age leaves the dates unchanged.
        If WicStatus = Wic.Common.Enums.WicStatusCode.Infant Then

            Select Case MinAgeInMonths
                ' For minimum age 6, the window is clamped to start no earlier than six months
                ' after birth and end no later than the first birthday.
                Case 6
                    If DateOfBirth.AddMonths(6) > TimeframeStartDate Then TimeframeStartDate = DateOfBirth.AddMonths(6)
                    If DateOfBirth.AddYears(1) < TimeFrameEndDate Then TimeFrameEndDate = DateOfBirth.AddYears(1)
                Case 4
                    If DateOfBirth.AddMonths(4) > TimeframeStartDate Then TimeframeStartDate = DateOfBirth.AddMonths(4)
                    If DateOfBirth.AddMonths(6) < TimeFrameEndDate Then TimeFrameEndDate = DateOfBirth.AddMonths(6)
                Case 2, 1
                    If DateOfBirth.AddMonths(1) > TimeframeStartDate Then TimeframeStartDate = DateOfBirth.AddMonths(1)
                    If DateOfBirth.AddMonths(4) < TimeFrameEndDate Then TimeFrameEndDate = DateOfBirth.AddMonths(4)
                ' For minimum age 0, only the end is clamped to one month after birth, and the
                ' start is kept.
                Case 0
                    If DateOfBirth.AddMonths(1) < TimeFrameEndDate Then TimeFrameEndDate = DateOfBirth.AddMonths(1)
            End Select

        End If
    End Sub


    ''' <summary>
    ''' Any value not listed here falls back to "C".
    ''' </summary>
    Public Function GetIssuanceTypeCode() As String
        If mIssuanceType = CheckProcess.IssuanceTypeEnum.Checks Then
            Return "C"
        ElseIf mIssuanceType = CheckProcess.IssuanceTypeEnum.Vouchers Then
            Return "V"
        ElseIf mIssuanceType = CheckProcess.IssuanceTypeEnum.DirectDistribution Then
            Return "D"
        ElseIf mIssuanceType = CheckProcess.IssuanceTypeEnum.EBT Then
            Return "E"
        Else
            Return "C"
        End If
    End Function

#End Region


End Class
