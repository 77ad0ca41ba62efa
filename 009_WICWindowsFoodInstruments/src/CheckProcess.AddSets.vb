' Builds WIC benefit issuances for one participant from the current food prescription. Both
' methods copy member and certification data into a MemberIssuance and set the shared fields
' mPrintedFDTU, mFDTU, mLDTU and mSelectedFoodPrescription. They then build one or two
' BenefitsIssuance records, pass them to DistributeFoodInstrumentsForMember, and check the first
' set for proration errors and inactive food items. AddEBTSets stops there and returns the list.
' AddSets goes on to let the user confirm direct ship items, then saves, prints and records the
' new set id on the first certification. Nothing means a prescription check rejected the request;
' an empty list means a validation error or a cancelled direct ship dialog.
Imports WIC.FoodInstruments
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments.frmFoodPackageAssignment
Imports WIC.Windows.FoodInstruments.FoodInstrumentHelper
Imports WIC.Windows.Common.Presentation
Imports WIC.DRALENIAForms
Imports WIC.Common
Imports WIC.Windows.Reporting.Corlibmisc
Imports System.Text
Imports WIC.Common.Enums
Imports WIC.Interface
Imports System.Web.Services

Partial Public Class CheckProcess

#Region "Member Variables"
#End Region


    ''' <summary>
    ''' Create enbtire package in EBT system.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <param name="printedFirstIssuanceFDTU"></param>
    ''' <param name="firstIssuanceFDTU"></param>
    ''' <param name="firstIssuanceLDTU"></param>
    ''' <param name="firstPackageSize"></param>
    ''' <param name="secondIssuanceFDTU"></param>
    ''' <param name="secondIssuanceLDTU"></param>
    ''' <param name="secondPackageSize"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AddEBTSets(ByVal participant As Participant.Participant, ByVal printedFirstIssuanceFDTU As DateTime, ByVal firstIssuanceFDTU As DateTime, ByVal firstIssuanceLDTU As DateTime, ByVal firstPackageSize As String, ByVal secondIssuanceFDTU As DateTime, ByVal secondIssuanceLDTU As DateTime, ByVal secondPackageSize As String) As FoodInstrumentIssuanceList
        ' The caller must handle three outcomes: Nothing when a prescription check rejects the
        ' request, an empty list when the validation after distribution finds an error, and a
        ' one-element list otherwise.
        Dim issuanceList As New FoodInstrumentIssuanceList
        Try
            Dim firstCert As Certification
            Dim mbrIssuance As New MemberIssuance
            Dim distributedIssuance As FoodInstrumentIssuance
            Dim printInfoList As New FoodInstrumentPrintInfoList
            Dim sb As StringBuilder
            Dim sbDuplicates As StringBuilder
            Dim isError As Boolean
            Dim prorateItem As FoodItem

            Dim mbr = participant.Member
            'Copy all the participant properties into the member issuance class.
            mbrIssuance.AgencyId = mbr.AgencyId
            mbrIssuance.StateWicId = mbr.StateWicId
            mbrIssuance.FirstName = mbr.FirstName
            mbrIssuance.ClinicId = mbr.ClinicId
            mbrIssuance.LastName = mbr.LastName
            mbrIssuance.MIddleInitial = mbr.MiddleInitial
            mbrIssuance.WicStatusCode = mbr.WicStatusCode
            mbrIssuance.DateOfbirth = mbr.DateOfBirth
            ' The certification dates come from participant.Certification, while the certification
            ' added to mbrIssuance below is the one with the lowest id.
            mbrIssuance.CertStartDate = participant.Certification.StartDate
            mbrIssuance.CertEndDate = participant.Certification.EndDate
            mbr = Nothing

            mbrIssuance.FoodPrescriptions = participant.FoodPrescriptions

            ' These class fields describe the span of this call and are set before the checks
            ' below, which receive them as arguments.
            mPrintedFDTU = printedFirstIssuanceFDTU
            mFDTU = firstIssuanceFDTU

            'Get the last use date of first and second issuance ldtu figured out
            If secondIssuanceLDTU > Nothing Then
                mLDTU = secondIssuanceLDTU
            Else
                mLDTU = firstIssuanceLDTU
            End If

            mbrIssuance.BenefitsIssuanceSet = New BenefitsIssuanceSet

            'Sort certifications 
            participant.Certifications.Sort("CertificationId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            ' Only the id and the two priority codes are copied into a new Certification, so
            ' mbrIssuance carries no other data of that certification.
            firstCert = New Certification
            firstCert.CertificationId = participant.Certifications(0).CertificationId
            firstCert.AssignedPriorityCode = participant.Certifications(0).AssignedPriorityCode
            firstCert.AssignedSubpriorityCode = participant.Certifications(0).AssignedSubpriorityCode
            mbrIssuance.Certifications.Add(firstCert)

            'Copy the prescriptions from the Participant Prescriptions
            'only if there is a valid Prescription
            mSelectedFoodPrescription = GetCurrentPrescription(mbrIssuance, mPrintedFDTU, mLDTU)
            If mSelectedFoodPrescription Is Nothing Then
                Throw New Exception("There must be a valid food prescription to issue benefits.")
            End If


            ' A True from CheckRXEndDate, or a False from HasValidAgeCategoryRelatedPrescription,
            ' ends the call with Nothing rather than an empty list.
            If CheckRXEndDate(mbrIssuance, mFDTU, mLDTU, True) Then
                Return Nothing
            End If

            If Not HasValidAgeCategoryRelatedPrescription(mbrIssuance, mFDTU, mLDTU, True) Then
                Return Nothing
            End If

            If secondIssuanceLDTU > Nothing Then

                Dim prevMonth As String
                Dim prevMonthInInteger As Integer
                Dim participationDate As String

                ' The participation date is yyyymm of the first issuance's first use date: 5 March
                ' 2008 gives month "3", padded to "03", then "200803". Both sets in this branch
                ' share it.
                prevMonthInInteger = firstIssuanceFDTU.Month
                prevMonth = prevMonthInInteger.ToString

                'if the number is single digit pad it with '0', therefore we get 
                '01 for Janaury and yyyymm (200803) for March 2008, for example
                If prevMonth.Length = 1 Then
                    prevMonth = "0" + prevMonth
                End If

                participationDate = firstIssuanceFDTU.Year.ToString + prevMonth

                'AddFirstIssuanceSet
                Dim firstBenefitsIssuance As New BenefitsIssuance
                With firstBenefitsIssuance
                    .PrintedFDTU = firstIssuanceFDTU

                    'if the firstIssuanceFDTU is a past date , then change it to today's date
                    If firstIssuanceFDTU < Today Then
                        .FDTU = Today
                    Else
                        .FDTU = firstIssuanceFDTU
                    End If

                    .LDTU = firstIssuanceLDTU
                    .IssueDate = Microsoft.VisualBasic.DateAndTime.Today
                    .PackageSize = firstPackageSize
                    .ComplianceBuy = False
                    .Added = True
                    .ParticipationDate = participationDate
                    .PrescriptionDate = mSelectedFoodPrescription.PrescriptionDate
                    .WicStatusCode = mSelectedFoodPrescription.WicStatusCode
                    'Populate the list of food packages from the food prescriptions
                    .BenefitsIssuanceItems = SetBenefitIssuanceItems(mSelectedFoodPrescription, mbrIssuance.DateOfbirth, mbrIssuance.AmountBreastfeedingCode, mbrIssuance.IsMotherOfMultiples, .PackageSize, mbrIssuance.GetTrueCertEffectiveDate, mbrIssuance.CertEndDate, mFDTU, False)
                    ''If an issuance item is marked Direct Ship in the Food Dist.Items table, it  will be marked 
                    ''Direct Ship in this method

                    For Each firstIssuanceBenifitItem As BenefitsIssuanceItem In .BenefitsIssuanceItems
                        Dim distItems As FooddistributionItems
                        distItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(firstIssuanceBenifitItem.FooditemID, False)
                        ' An item is marked direct ship only when its food item has exactly one
                        ' distribution item row and that row allows direct ship; zero or several
                        ' rows leave it unmarked. The items of this set were built with mFDTU, the
                        ' unadjusted first use date.
                        If distItems.Count = 1 AndAlso distItems(0).AllowDirectShip = True Then
                            firstIssuanceBenifitItem.DirectShip = True
                        End If
                    Next
                End With
                ' The first set goes in at index 0, and the validation after distribution inspects
                ' only that index.
                mbrIssuance.BenefitsIssuanceSet.Add(firstBenefitsIssuance)

                'AddSecondIssuanceSet
                Dim secondBenefitsIssuance As New BenefitsIssuance
                With secondBenefitsIssuance
                    ' The second set keeps its given dates unchanged, and its items are built for
                    ' secondIssuanceFDTU.
                    .PrintedFDTU = secondIssuanceFDTU
                    .FDTU = secondIssuanceFDTU
                    .LDTU = secondIssuanceLDTU
                    .IssueDate = Microsoft.VisualBasic.DateAndTime.Today
                    .PackageSize = secondPackageSize
                    .ComplianceBuy = False
                    .Added = True
                    .ParticipationDate = participationDate
                    .PrescriptionDate = mSelectedFoodPrescription.PrescriptionDate
                    .WicStatusCode = mSelectedFoodPrescription.WicStatusCode
                    'Populate the list of food packages from the food prescriptions
                    .BenefitsIssuanceItems = SetBenefitIssuanceItems(mSelectedFoodPrescription, mbrIssuance.DateOfbirth, mbrIssuance.AmountBreastfeedingCode, mbrIssuance.IsMotherOfMultiples, .PackageSize, mbrIssuance.GetTrueCertEffectiveDate, mbrIssuance.CertEndDate, secondIssuanceFDTU, False)
                    ''If an issuance item is marked Direct Ship in the Food Dist.Items table, it  will be marked 
                    ''Direct Ship in this method
                    For Each secondIssuanceBenifitItem As BenefitsIssuanceItem In .BenefitsIssuanceItems
                        Dim distItems As FooddistributionItems
                        distItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(secondIssuanceBenifitItem.FooditemID, False)
                        If distItems.Count = 1 AndAlso distItems(0).AllowDirectShip = True Then
                            secondIssuanceBenifitItem.DirectShip = True
                        End If
                    Next
                End With
                mbrIssuance.BenefitsIssuanceSet.Add(secondBenefitsIssuance)

                'Nullify all the benefit issuance objects
                firstBenefitsIssuance = Nothing
                secondBenefitsIssuance = Nothing
            Else
                'Get the prescription Data
                Dim freshIssuance As New BenefitsIssuance
                ' In the single-set path mLDTU equals firstIssuanceLDTU, and FDTU is not moved
                ' forward to today.
                With freshIssuance
                    .PrintedFDTU = mPrintedFDTU
                    .FDTU = mFDTU
                    .LDTU = mLDTU
                    .IssueDate = Microsoft.VisualBasic.DateAndTime.Today
                    .PackageSize = firstPackageSize
                    .ComplianceBuy = False
                    .Added = True
                    ' Here the participation date comes from the printed first use date, whereas
                    ' the two-set path uses firstIssuanceFDTU.
                    Dim pdte As DateTime = .PrintedFDTU
                    Dim prevMonth As String = pdte.Month.ToString
                    If prevMonth.Length = 1 Then
                        prevMonth = "0" & prevMonth
                    End If
                    .ParticipationDate = pdte.Year.ToString & prevMonth
                    .PrescriptionDate = mSelectedFoodPrescription.PrescriptionDate
                    .WicStatusCode = mSelectedFoodPrescription.WicStatusCode
                    'Populate the list of food packages from the food prescriptions
                    .BenefitsIssuanceItems = SetBenefitIssuanceItems(mSelectedFoodPrescription, mbrIssuance.DateOfbirth, mbrIssuance.AmountBreastfeedingCode, mbrIssuance.IsMotherOfMultiples, firstPackageSize, mbrIssuance.GetTrueCertEffectiveDate, mbrIssuance.CertEndDate, mFDTU, False)
                    ''If an issuance item is marked Direct Ship in the Food Dist.Items table, it  will be marked 
                    ''Direct Ship in this method
                    For Each freshIssuanceBenifitItem As BenefitsIssuanceItem In .BenefitsIssuanceItems
                        Dim distItems As FooddistributionItems
                        distItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(freshIssuanceBenifitItem.FooditemID, False)
                        If distItems.Count = 1 AndAlso distItems(0).AllowDirectShip = True Then
                            freshIssuanceBenifitItem.DirectShip = True
                        End If
                    Next
                End With
                mbrIssuance.BenefitsIssuanceSet.Add(freshIssuance)
            End If

            ' Distribution runs on all sets before validation, so its result is computed even when
            ' the checks below discard it.
            distributedIssuance = Me.DistributeFoodInstrumentsForMember(mbrIssuance)

            sb = New StringBuilder
            sbDuplicates = New StringBuilder
            isError = False
            ' A package size of "0" skips both the proration and the inactive item checks, so
            ' isError stays False and the issuance is added.
            If mbrIssuance.BenefitsIssuanceSet(0).PackageSize <> "0" Then
                For Each benIssuanceItem As BenefitsIssuanceItem In mbrIssuance.BenefitsIssuanceSet(0).BenefitsIssuanceItems
                    'Check for proration errors
                    If Not mProrateErrFoodItems Is Nothing AndAlso mProrateErrFoodItems.Count > 0 AndAlso mProrateErrFoodItems.Contains(benIssuanceItem.FooditemID) Then
                        prorateItem = mFoodInfo.GetFoodItem(benIssuanceItem.FooditemID)
                        sb.Append("Benefits will not be added or replaced for participant " & mbrIssuance.StateWicId & " " & mbrIssuance.LastName & ", " & mbrIssuance.FirstName)
                        sb.Append(vbCrLf & "REASON: The system cannot prorate the quantity " & benIssuanceItem.PrescribedQuantity & " for the """ & prorateItem.Description & """ in the participant's food prescription." & vbCrLf & "Please update the quantity of the food item before issuing benefits for the participant.")
                        If sb.Length > 0 Then
                            MessageBox.Show(sb.ToString, ISSUECHECKSTITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                        isError = True
                    End If
                    'check to ensure the food items are active
                    Dim itemList As ItemPurchaseSizes = Me.GetItemPurchaseSizes(benIssuanceItem.FooditemID)
                    Dim sReturn As String = CheckForInActiveFoodItemsAcrossPurchaseSizes(itemList, mbrIssuance)
                    If sReturn.Trim <> "" Then
                        RemoveDuplicateEntries(sReturn, sbDuplicates)
                        isError = True
                    End If
                Next

                ' One message lists all the inactive item findings gathered from every item of the
                ' first set.
                If sbDuplicates.Length > 0 Then
                    Dim msg As String = "Benefits will not be added for participant " & mbrIssuance.StateWicId & " " & mbrIssuance.LastName & ", " & mbrIssuance.FirstName & vbCrLf &
                    "REASON: Food Prescription contains the following inactive Food Distribution Item(s):" & vbCrLf & sbDuplicates.ToString
                    MessageBox.Show(msg, ISSUECHECKSTITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            ' Any error leaves issuanceList empty. This method does not save or print, so the
            ' caller handles whatever is returned.
            If Not isError Then
                issuanceList.Add(distributedIssuance)
            End If

        Catch ex As Exception
            ' Throw without an argument rethrows the caught exception with its original stack
            ' trace.
            Throw
        End Try

        Return issuanceList

    End Function

    ''' <summary>
    ''' issue one set of WIC Checks.
    ''' </summary>
    ''' <param name="participant"></param>
    ''' <returns></returns>
    Public Function AddSets(ByVal participant As Participant.Participant, ByVal PrintedFirstUseDate As DateTime, ByVal FirstUseDate As DateTime, ByVal LastUseDate As DateTime, ByVal PackageSize As String) As FoodInstrumentIssuanceList

        ' The outcomes are the same as in AddEBTSets, plus an empty list when the direct ship
        ' dialog is not confirmed.
        Dim issuanceList As New FoodInstrumentIssuanceList

        Try
            Dim mbrIssuance As New MemberIssuance
            Dim firstCert As Certification
            Dim printInfoList As New FoodInstrumentPrintInfoList
            Dim distributedIssuance As FoodInstrumentIssuance
            Dim sb As StringBuilder
            Dim sbDuplicates As StringBuilder
            Dim isError As Boolean
            Dim prorateItem As FoodItem

            Dim mbr = participant.Member
            'Copy all the participant properties into the member issuance class.
            mbrIssuance.AgencyId = mbr.AgencyId
            mbrIssuance.StateWicId = mbr.StateWicId
            mbrIssuance.FirstName = mbr.FirstName
            mbrIssuance.ClinicId = mbr.ClinicId
            mbrIssuance.LastName = mbr.LastName
            mbrIssuance.MIddleInitial = mbr.MiddleInitial
            mbrIssuance.WicStatusCode = mbr.WicStatusCode
            mbrIssuance.DateOfbirth = mbr.DateOfBirth
            mbrIssuance.CertStartDate = participant.Certification.StartDate
            mbrIssuance.CertEndDate = participant.Certification.EndDate
            'Calculate the food amount for all the infants

            Select Case mbrIssuance.WicStatusCode

                Case Enums.WicStatusCode.BreastFeeding

                    mbrIssuance.AmountBreastfeedingCode = participant.GetMaximumBreastfeedingAmountOfAllInfants()


                Case Enums.WicStatusCode.Child, Enums.WicStatusCode.Infant

                    'for CHILD and INFANT the amount 4, 5 and 6 
                    mbrIssuance.AmountBreastfeedingCode = participant.Child.AmountBreastfeedingCode


                Case Else

                    ' For rest take the max amount
                    'For PREGNANT MOTHER and POSTPARTUM the amount is set to 4   
                    mbrIssuance.AmountBreastfeedingCode = "4"
            End Select
            mbr = Nothing

            mbrIssuance.FoodPrescriptions = participant.FoodPrescriptions
            mPrintedFDTU = PrintedFirstUseDate
            mFDTU = FirstUseDate
            mLDTU = LastUseDate

            ' An EBT issuance type is switched to Checks and is not switched back, so
            ' mIssuanceType stays Checks on this instance after the call.
            If mIssuanceType = IssuanceTypeEnum.EBT Then
                mIssuanceType = IssuanceTypeEnum.Checks
            End If

            mbrIssuance.BenefitsIssuanceSet = New BenefitsIssuanceSet

            'Sort certifications 
            participant.Certifications.Sort("CertificationId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            firstCert = New Certification
            firstCert.CertificationId = participant.Certifications(0).CertificationId
            firstCert.AssignedPriorityCode = participant.Certifications(0).AssignedPriorityCode
            firstCert.AssignedSubpriorityCode = participant.Certifications(0).AssignedSubpriorityCode
            mbrIssuance.Certifications.Add(firstCert)

            'Get the prescription Data
            Dim freshIssuance As New BenefitsIssuance
            ' The dates are set before the prescription checks because freshIssuance.PrintedFDTU
            ' is passed to HasValidPrescription below.
            With freshIssuance
                .PrintedFDTU = mPrintedFDTU
                .FDTU = mFDTU
                .LDTU = mLDTU
                .IssueDate = Microsoft.VisualBasic.DateAndTime.Today
                .PackageSize = PackageSize
                .ComplianceBuy = False
                .Added = True
                Dim pdte As DateTime = .PrintedFDTU
                Dim prevMonth As String = pdte.Month.ToString
                If prevMonth.Length = 1 Then
                    prevMonth = "0" & prevMonth
                End If
                .ParticipationDate = pdte.Year.ToString & prevMonth
            End With

            'Copy the prescriptions from the Participant Prescriptions
            'only if there is a valid Prescription
            mSelectedFoodPrescription = GetCurrentPrescription(mbrIssuance, mFDTU, mLDTU)
            ' Here the prescription is looked up from mFDTU rather than the printed date. The two
            ' checks that return Nothing run before the missing prescription check throws.
            If CheckRXEndDate(mbrIssuance, mFDTU, mLDTU, True) Then
                Return Nothing
            End If

            If Not HasValidAgeCategoryRelatedPrescription(mbrIssuance, mFDTU, mLDTU, True) Then
                Return Nothing
            End If
            If mSelectedFoodPrescription Is Nothing Then
                Throw New Exception("There must be a valid food prescription to issue benefits.")
            End If

            ' The validity check starts no earlier than today: an mFDTU of 1 March checked on 10
            ' March uses 10 March, while mFDTU and the issuance's FDTU stay 1 March.
            Dim startDate As DateTime = mFDTU
            If startDate < Date.Today Then
                startDate = Date.Today
            End If
            If Not HasValidPrescription(mbrIssuance, startDate, mLDTU, freshIssuance.PrintedFDTU, True) Then
                ' The generic resource message is shown only when mErrMsgSent is not set; either
                ' way the call returns Nothing.
                If Not mErrMsgSent Then
                    MsgBox(mResourceManager.GetString(10474), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                End If
                Return Nothing
            End If

            ' The prescription date and status are copied only after every prescription check has
            ' passed.
            freshIssuance.PrescriptionDate = mSelectedFoodPrescription.PrescriptionDate
            freshIssuance.WicStatusCode = mSelectedFoodPrescription.WicStatusCode
            'Populate the list of food packages from the food prescriptions
            freshIssuance.BenefitsIssuanceItems = SetBenefitIssuanceItems(mSelectedFoodPrescription, mbrIssuance.DateOfbirth, mbrIssuance.AmountBreastfeedingCode, mbrIssuance.IsMotherOfMultiples, PackageSize, mbrIssuance.GetTrueCertEffectiveDate, mbrIssuance.CertEndDate, mFDTU, False)
            ''If an issuance item is marked Direct Ship in the Food Dist.Items table, it  will be marked 
            ''Direct Ship in this method

            For Each freshIssuanceBenifitItem As BenefitsIssuanceItem In freshIssuance.BenefitsIssuanceItems
                Dim distItems As FooddistributionItems
                distItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodDistributionItemsForFoodItem(freshIssuanceBenifitItem.FooditemID, False)
                ' The direct ship rule is the same as in AddEBTSets: exactly one distribution item
                ' row that allows direct ship.
                If distItems.Count = 1 AndAlso distItems(0).AllowDirectShip = True Then
                    freshIssuanceBenifitItem.DirectShip = True
                End If
            Next

            If mIssuanceType = IssuanceTypeEnum.EBT Then
                Throw New Exception("EBT system does not support this functionality: CheckProcess.AddSets")
            Else
                ' The single set is added at index 0, which the validation below reads through
                ' BenefitsIssuanceSet(0).
                mbrIssuance.BenefitsIssuanceSet.Add(freshIssuance)
            End If

            ' Distribution runs before validation, so its result is built even when an error
            ' discards it.
            distributedIssuance = Me.DistributeFoodInstrumentsForMember(mbrIssuance)


            sb = New StringBuilder
            sbDuplicates = New StringBuilder
            isError = False
            ' As in AddEBTSets, a package size of "0" bypasses all item checks.
            If freshIssuance.PackageSize <> "0" Then
                For Each benIssuanceItem As BenefitsIssuanceItem In mbrIssuance.BenefitsIssuanceSet(0).BenefitsIssuanceItems
                    'Check for proration errors
                    If Not mProrateErrFoodItems Is Nothing AndAlso mProrateErrFoodItems.Count > 0 AndAlso mProrateErrFoodItems.Contains(benIssuanceItem.FooditemID) Then
                        prorateItem = mFoodInfo.GetFoodItem(benIssuanceItem.FooditemID)
                        sb.Append("Benefits will not be added or replaced for participant " & mbrIssuance.StateWicId & " " & mbrIssuance.LastName & ", " & mbrIssuance.FirstName)
                        sb.Append(vbCrLf & "REASON: The system cannot prorate the quantity " & benIssuanceItem.PrescribedQuantity & " for the """ & prorateItem.Description & """ in the participant's food prescription." & vbCrLf & "Please update the quantity of the food item before issuing benefits for the participant.")
                        If sb.Length > 0 Then
                            MessageBox.Show(sb.ToString, ISSUECHECKSTITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                        isError = True
                    End If
                    'check to ensure the food items are active
                    Dim itemList As ItemPurchaseSizes = Me.GetItemPurchaseSizes(benIssuanceItem.FooditemID)
                    Dim sReturn As String = CheckForInActiveFoodItemsAcrossPurchaseSizes(itemList, mbrIssuance)
                    If sReturn.Trim <> "" Then
                        RemoveDuplicateEntries(sReturn, sbDuplicates)
                        isError = True
                    End If
                Next

                If sbDuplicates.Length > 0 Then
                    Dim msg As String = "Benefits will not be added or replaced for participant " & mbrIssuance.StateWicId & " " & mbrIssuance.LastName & ", " & mbrIssuance.FirstName & vbCrLf &
                    "REASON: Food Prescription contains the following inactive Food Distribution Item(s):" & vbCrLf & sbDuplicates.ToString
                    MessageBox.Show(msg, ISSUECHECKSTITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            ' Only an error-free issuance reaches the direct ship dialog, saving and printing.
            If isError = True Then
            Else
                issuanceList.Add(distributedIssuance)

                If issuanceList IsNot Nothing Then
                    ' When any item is direct ship, the user must confirm in the dialog. OK
                    ' replaces the list with the form's list, and any other result clears it, so
                    ' nothing is saved or printed.
                    If issuanceList.Count > 0 AndAlso issuanceList.HasDirectShipItems Then
                        Dim directShipForm As New frmDirectShippedItems(issuanceList, True)
                        directShipForm.ShowDialog()
                        Select Case directShipForm.DialogResult
                            Case DialogResult.OK
                                issuanceList = directShipForm.FoodInstrumentIssuanceList
                            Case Else
                                issuanceList.Clear()
                        End Select
                    End If
                    If issuanceList IsNot Nothing AndAlso issuanceList.Count > 0 Then
                        ' The list returned by the save replaces the local one, and
                        ' PrepareForPrint must receive the saved list before PrintFoodInstruments
                        ' runs.
                        issuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(issuanceList, False)
                        PrepareForPrint(issuanceList)
                        PrintFoodInstruments(False)
                    End If
                End If
            End If

            ' The certification is updated only after a successful save, and this needs the first
            ' issuance to hold at least one food instrument set.
            If issuanceList IsNot Nothing AndAlso issuanceList.Count > 0 Then
                ' The certification with the lowest id is fetched again from the service, so
                ' AddSetId is written onto a fresh copy rather than the one held by participant.
                Dim cert As Participant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(participant.Certifications(0).CertificationId)
                'load the addsetId from the issuance list for the participant
                cert.AddSetId = issuanceList(0).FoodInstrumentSets(0).FoodInstrumentSetID
                ServiceAgents.Instance.ParticipantServicesAgent.SaveCertification(cert)
            End If

        Catch ex As Exception
            Throw
        End Try

        ' Unlike AddEBTSets, the returned list has already been saved and printed.
        Return issuanceList
    End Function

End Class
