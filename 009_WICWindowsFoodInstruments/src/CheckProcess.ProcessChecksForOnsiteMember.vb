' Runs on-site benefit issuance for households and reports the outcome as log text. It works for a
' single on-site list item or for a whole on-site group, and for each household the steps are:
' load members, keep the qualified ones, call DetermineBenefits, call
' DistributeFoodInstrumentsForHousehold, then issue. EBT issuance either resolves an already
' pending issuance or goes through the modal EBT dialog. Paper issuance saves the instruments,
' prepares them for print, prints them and links them to a captured signature. The supporting
' helpers check that a member's prescription age category matches the first date to use, choose
' the issuance type from the service site's flags, and print a notice letter to a mother. The
' class fields mIssuanceType, mFDTU, mSelectedFoodPrescription, mAgeCategories, mErrMsgSent,
' mUsrClinicID and mUsrAgencyID carry state between these methods.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Shared
Imports WIC.Shared.StoreList
Imports WIC.Windows.Common

Imports System.Diagnostics
Imports System.Text
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class CheckProcess

#Region "Process Checks"

       ''' <summary>
       ''' ProcessChecksForOnSiteMember
       ''' </summary>
       ''' <param name="onSiteListItem"></param>
       ''' <returns></returns>
       ''' <remarks></remarks>
       Public Function ProcessChecksForOnsiteMember(ByVal onSiteListItem As WIC.Participant.OnSiteListItem) As WIC.Common.LogItem
           ' The Catch only rethrows with a bare Throw, so any exception from the service agents
           ' or dialogs reaches the caller with its original stack trace.
           Try
               ' EventText is assigned only on the EBT path, so after paper issuance, or when no
               ' member qualifies, the caller receives a LogItem whose EventText was never set
               ' here.
               Dim onSiteLogitem As New WIC.Common.LogItem()
               Dim foodInstrumentsIssued As FoodInstrumentIssuanceList
               Dim messageBuilder As System.Text.StringBuilder = Nothing
               ' This single-item overload loads members through GetMembersInfos for the
               ' household, whereas the group overload uses GetOnsiteMembersInfo.
               Dim membersInfo As MemberIssuanceList = Me.GetMembersInfos(onSiteListItem.HouseholdId)
               ' Keyed by HouseholdId, this table holds the FoodInstrumentSignatureId captured for
               ' that household, and an entry is added only when the signature dialog returns OK.
               Dim issueSignatures As New Hashtable

               '--Get all active members within this HOH 
               membersInfo = GetQualifiedMembers(membersInfo, False, True)

               ' If no member qualifies, nothing is determined, distributed or issued, and the
               ' empty log item is returned.
               If membersInfo.Count > 0 Then
                   'If the rules or CAPP return a member with a reason code then stop issuance process
                   Me.DetermineBenefits(membersInfo, Date.MinValue, True, True)
                   'If any member Issuance has an error code then display message below

                   foodInstrumentsIssued = Me.DistributeFoodInstrumentsForHousehold(membersInfo, False)


                   'Determine if any checks/vouhers are to be generated
                   If foodInstrumentsIssued.Count > 0 Then

                       ''The users clicked on the Issue button in the Deliver OnSite Checks tab,
                       ''so issue the checks/vouchers
                       If Me.mIssuanceType = IssuanceTypeEnum.EBT Then

                           ' The return code comes either from resolving a pending issuance or
                           ' from the EBT dialog, and the Select below turns it into log text and
                           ' the item's success flag.
                           Dim sendEBTIssuanceReturnCode As WIC.Common.Utilities.EBTIssuanceReturnCode
                           ' A nonzero pending count for the StateWicId means an earlier EBT
                           ' issuance is still pending, so it is resolved with the user's clinic
                           ' and agency ids instead of building a new one, and the dialog is not
                           ' shown.
                           If ServiceAgents.Instance.FoodInstrumentServiceAgent.EBTIssuanceIsHouseholdPendingByStateWICID(onSiteListItem.StateWicId) <> 0 Then
                               sendEBTIssuanceReturnCode = ServiceAgents.Instance.ParticipantServicesAgent.ResolveEBTPendting(onSiteListItem.HouseholdId, Me.mUsrClinicID, Me.mUsrAgencyID)
                           Else

                               ' The form receives both the original issuance list and the
                               ' milk-aggregated list.
                               Dim frmEbt As New WIC.Windows.FoodInstruments.frmEBTIssuance

                               frmEbt.EBTIssuanceMode = WIC.Common.Utilities.EBTBenefitMessageMode.OnSiteIssuance
                               frmEbt.OrginalFIIssuanceList = foodInstrumentsIssued
                               frmEbt.AggregatedFIIssuanceList = AggregateMilkToGallons(foodInstrumentsIssued)
                               ' EBTIssuance is built from the form's AggregatedFIIssuanceList, so
                               ' the aggregated list must be assigned on the line above before
                               ' this line reads it back.
                               frmEbt.EBTIssuance = New WIC.FoodInstruments.EBTIssuance(ConvertFIIssuanceListToEBTIssuanceAggregatedTable(frmEbt.AggregatedFIIssuanceList))

                               ' ShowDialog is modal, so SendReturnCode is read only after the
                               ' user closes the form, and it is read before Dispose.
                               frmEbt.ShowDialog()
                               sendEBTIssuanceReturnCode = frmEbt.SendReturnCode
                               frmEbt.Dispose()
                           End If
                           'Iterate over all issuances and determine if any errors have been returned
                           Dim anAnswer As DialogResult = System.Windows.Forms.DialogResult.No
                           ' The text names every qualified member, so for members 111 and 222 a
                           ' success reads "EBT Issuance for 111 222 was Successful."
                           messageBuilder = New StringBuilder
                           messageBuilder.Append("EBT Issuance for")
                           For Each issuance As WIC.FoodInstruments.MemberIssuance In membersInfo
                               messageBuilder.Append(" " + issuance.StateWicId)
                           Next
                           ' Only Success sets EBTIssuanceSuccessful to True. Any return code not
                           ' listed falls into Case Else and is logged as canceled.
                           Select Case sendEBTIssuanceReturnCode
                               Case WIC.Common.Utilities.EBTIssuanceReturnCode.CommunicationError
                                   onSiteListItem.EBTIssuanceSuccessful = False

                                   messageBuilder.Append(" failed due to a Communication Error,")
                                   messageBuilder.Append(" and has been flagged as Pending.")

                                   ' Only a communication error asks a Yes/No question, and
                                   ' anAnswer stays No for every other code. In this overload a
                                   ' Yes only appends the stopped note to the log text, and
                                   ' nothing else in this method stops.
                                   anAnswer = MsgBox("A Communication Error has occurred while issuing to State WIC ID " + onSiteListItem.StateWicId + ". Would you like to stop issuing to the remainder of the OnSite Group?", MsgBoxStyle.YesNo, "Issue to OnSite Group")

                               Case WIC.Common.Utilities.EBTIssuanceReturnCode.DTError
                                   onSiteListItem.EBTIssuanceSuccessful = False
                                   messageBuilder.Append(" failed due to a DT Error.")
                                   MsgBox("A DT Error has occurred while issuing to " + onSiteListItem.StateWicId + ".", MsgBoxStyle.Exclamation, "Issue to OnSite Group")

                               Case WIC.Common.Utilities.EBTIssuanceReturnCode.UnknownError
                                   onSiteListItem.EBTIssuanceSuccessful = False
                                   messageBuilder.Append(" failed due to a Unknown Error.")
                                   MsgBox("An Unknown Error has occurred while issuing to " + onSiteListItem.StateWicId + ".", MsgBoxStyle.Exclamation, "Issue to OnSite Group")

                               Case WIC.Common.Utilities.EBTIssuanceReturnCode.Success
                                   messageBuilder.Append(" was Successful.")
                                   onSiteListItem.EBTIssuanceSuccessful = True

                               Case Else
                                   messageBuilder.Append(" was Canceled.")
                                   onSiteListItem.EBTIssuanceSuccessful = False

                           End Select
                           If anAnswer = DialogResult.Yes Then
                               messageBuilder.Append(" Processing of OnSite Group stopped!")
                           End If
                           ' The finished sentence becomes the item's EventText, which is the only
                           ' output of the EBT path besides the success flag.
                           onSiteLogitem.EventText = messageBuilder.ToString
                           messageBuilder = Nothing
                       Else
                           'Issue non EBT Issuance
                           foodInstrumentsIssued = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(foodInstrumentsIssued, False)
                           'Get Barcode instances
                           Me.PrepareForPrint(foodInstrumentsIssued)
                           'Print FI's
                           Me.PrintFoodInstruments(False)
                           'prompt for the signature
                           If Not issueSignatures.Contains(onSiteListItem.HouseholdId) Then
                               ' The dialog gets the saved issuances and the list item's
                               ' StateWicId. If the user cancels, no signature id is stored for
                               ' the household.
                               Dim dlg As New frmCaptureSignature

                               dlg.FoodInstrumentIssuanceList = foodInstrumentsIssued
                               dlg.StateWicId = onSiteListItem.StateWicId
                               If dlg.ShowDialog = DialogResult.OK Then
                                   issueSignatures.Add(onSiteListItem.HouseholdId, dlg.Signature.FoodInstrumentSignatureId)
                               End If
                               dlg.Dispose()
                           Else
                               ' One signature object is reused for every set, and its id is set
                               ' again from the table before each save because the save returns an
                               ' object that replaces sig.
                               Dim sig As New WIC.FoodInstruments.FoodInstrumentSignature

                               '-- Linking the Checks to the signature
                               For Each FoodInstrumentIssuance As WIC.FoodInstruments.FoodInstrumentIssuance In foodInstrumentsIssued
                                   For Each FoodInstrumentSet As WIC.FoodInstruments.FoodInstrumentSet In FoodInstrumentIssuance.FoodInstrumentSets
                                       ' The Hashtable returns an Object, so the stored id is
                                       ' converted to Int32 before it is assigned.
                                       sig.FoodInstrumentSignatureId = Convert.ToInt32(issueSignatures.Item(onSiteListItem.HouseholdId))
                                       sig = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentSignature(FoodInstrumentSet.FoodInstrumentSetID, sig)
                                   Next
                               Next
                           End If
                       End If
                   End If
               End If
               '-- Return Error message to main screen	
               Return onSiteLogitem

           Catch ex As Exception
               ' The exception is rethrown unchanged.
               Throw
           End Try
       End Function

       ''' <summary>
       ''' ProcessChecksForOnsiteMember
       ''' </summary>
       ''' <param name="onSiteListItems"></param>
       ''' <returns></returns>
       ''' <remarks></remarks>
       Public Function ProcessChecksForOnsiteMember(ByVal onSiteListItems As WIC.Participant.OnSiteListItems) As WIC.Common.Log
           ' The Catch only rethrows, so an exception for one household ends the whole group run
           ' and the log collected so far is not returned.
           Try
               ' The returned Log gets one LogItem per household issued through EBT, while paper
               ' issuances add no entry.
               Dim onSiteLogitem As New WIC.Common.Log()
               Dim foodInstrumentsIssued As FoodInstrumentIssuanceList
               Dim messageBuilder As System.Text.StringBuilder = Nothing
               Dim membersInfo As MemberIssuanceList
               ' A fresh LogItem is created per EBT household and cleared after it is added.
               Dim groupLogItem As LogItem = Nothing
               ' Created once before the loop, so entries persist across households for the whole
               ' group run.
               Dim issueSignatures As New Hashtable

               '-----Sort onSiteListItems by OnPremisesDateTime column
               onSiteListItems.Sort("OnPremisesDateTime", SortDirection.Ascending)

               ''populate checks in and error message in group
               Dim aHouseholdArray As New ArrayList

               ''Loops thru household in onsite list
               '' If OnsiteListItems contains  mutiple member from same, picks the 1st member 
               ''Process/issuebenefits is performed at the household level for 
               ''1st member from the same household irrespective of count
               Dim anAnswer As DialogResult
               ' Items arrive sorted by OnPremisesDateTime ascending, so the earliest arrival from
               ' each household is the one processed. For items A(H1), B(H1) and C(H2), A issues
               ' for H1, B is skipped and C issues for H2.
               For Each onSiteListItem As WIC.Participant.OnSiteListItem In onSiteListItems
                   ' ContinueFlag becomes False only when the household id was already seen
                   ' earlier in this loop.
                   Dim ContinueFlag As Boolean

                   ContinueFlag = True

                   ' The empty-list test only separates the first iteration, and both branches
                   ' record the id, so the outcome equals a plain Contains test followed by Add.
                   If aHouseholdArray IsNot Nothing AndAlso aHouseholdArray.Count > 0 Then
                       If aHouseholdArray.Contains(onSiteListItem.HouseholdId) Then
                           ContinueFlag = False
                       Else
                           aHouseholdArray.Add(onSiteListItem.HouseholdId)
                       End If
                   Else
                       aHouseholdArray.Add(onSiteListItem.HouseholdId)
                   End If

                   If ContinueFlag Then

                       '--Get onsite members within this HOH 
                       membersInfo = Me.GetOnsiteMembersInfo(onSiteListItem.HouseholdId)

                       '--Get all active members within this HOH 
                       membersInfo = GetQualifiedMembers(membersInfo, False, True)

                       ' A household with no qualified on-site member adds nothing to the log and
                       ' the loop moves on.
                       If membersInfo.Count > 0 Then
                           'If the rules or CAPP return a member with a reason code then stop issuance process
                           Me.DetermineBenefits(membersInfo, Date.MinValue, True, True)

                           'If any member Issuance has an error code then display message below
                           foodInstrumentsIssued = Me.DistributeFoodInstrumentsForHousehold(membersInfo, False)


                           'Determine if any checks/vouhers are to be generated
                           If foodInstrumentsIssued.Count > 0 Then

                               ''The users clicked on the Issue button in the Deliver OnSite Checks tab,
                               ''so issue the checks/vouchers
                               If Me.mIssuanceType = IssuanceTypeEnum.EBT Then

                                   Dim sendEBTIssuanceReturnCode As WIC.Common.Utilities.EBTIssuanceReturnCode
                                   ' As in the single-item overload, a pending household is
                                   ' resolved without showing the EBT dialog.
                                   If ServiceAgents.Instance.FoodInstrumentServiceAgent.EBTIssuanceIsHouseholdPendingByStateWICID(onSiteListItem.StateWicId) <> 0 Then
                                       sendEBTIssuanceReturnCode = ServiceAgents.Instance.ParticipantServicesAgent.ResolveEBTPendting(onSiteListItem.HouseholdId, Me.mUsrClinicID, Me.mUsrAgencyID)
                                   Else
                                       Dim frmEbt As New WIC.Windows.FoodInstruments.frmEBTIssuance

                                       frmEbt.EBTIssuanceMode = WIC.Common.Utilities.EBTBenefitMessageMode.OnSiteIssuance

                                       frmEbt.OrginalFIIssuanceList = foodInstrumentsIssued
                                       frmEbt.AggregatedFIIssuanceList = AggregateMilkToGallons(foodInstrumentsIssued)
                                       frmEbt.EBTIssuance = New WIC.FoodInstruments.EBTIssuance(ConvertFIIssuanceListToEBTIssuanceAggregatedTable(frmEbt.AggregatedFIIssuanceList))

                                       frmEbt.ShowDialog()
                                       sendEBTIssuanceReturnCode = frmEbt.SendReturnCode
                                       frmEbt.Dispose()
                                   End If

                                   ' The answer is reset for each household, so a No from an
                                   ' earlier household does not carry over and only this
                                   ' household's communication error can stop the run.
                                   anAnswer = System.Windows.Forms.DialogResult.No
                                   messageBuilder = New StringBuilder
                                   ' Unlike the single-item overload, this text names only the
                                   ' list item's StateWicId, not each member.
                                   messageBuilder.Append("EBT Issuance for ")
                                   messageBuilder.Append(onSiteListItem.StateWicId)

                                   Select Case sendEBTIssuanceReturnCode
                                       Case WIC.Common.Utilities.EBTIssuanceReturnCode.CommunicationError
                                           onSiteListItem.EBTIssuanceSuccessful = False

                                           messageBuilder.Append(" failed due to a Communication Error,")
                                           messageBuilder.Append(" and has been flagged as Pending.")

                                           ' Answering Yes ends the loop after this household's
                                           ' log entry is added, so later households in the sorted
                                           ' group are not processed.
                                           anAnswer = MsgBox("A Communication Error has occurred while issuing to State WIC ID " + onSiteListItem.StateWicId + ". Would you like to stop issuing to the remainder of the OnSite Group?", MsgBoxStyle.YesNo, "Issue to OnSite Group")

                                       Case WIC.Common.Utilities.EBTIssuanceReturnCode.DTError
                                           onSiteListItem.EBTIssuanceSuccessful = False
                                           messageBuilder.Append(" failed due to a DT Error.")

                                           MsgBox("A DT Error has occurred while issuing to " + onSiteListItem.StateWicId + ".", _
                                                  MsgBoxStyle.Exclamation, "Issue to OnSite Group")

                                       Case WIC.Common.Utilities.EBTIssuanceReturnCode.UnknownError
                                           onSiteListItem.EBTIssuanceSuccessful = False
                                           messageBuilder.Append(" failed due to a Unknown Error.")

                                           MsgBox("An Unknown Error has occurred while issuing to " + onSiteListItem.StateWicId + ".", _
                                                   MsgBoxStyle.Exclamation, "Issue to OnSite Group")

                                       Case WIC.Common.Utilities.EBTIssuanceReturnCode.Success
                                           messageBuilder.Append(" was Successful.")
                                           onSiteListItem.EBTIssuanceSuccessful = True

                                       Case Else
                                           messageBuilder.Append(" was Canceled.")
                                           onSiteListItem.EBTIssuanceSuccessful = False

                                   End Select
                                   ' A new LogItem is added to the Log for this household whatever
                                   ' the return code.
                                   groupLogItem = New LogItem
                                   groupLogItem.EventText = messageBuilder.ToString
                                   onSiteLogitem.Add(groupLogItem)
                                   messageBuilder = Nothing
                                   groupLogItem = Nothing

                                   ' Leaving the loop here still returns the log collected so far.
                                   If anAnswer = System.Windows.Forms.DialogResult.Yes Then Exit For

                               Else
                                   'Issue non EBT Issuance
                                   foodInstrumentsIssued = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(foodInstrumentsIssued, False)
                                   'Get Barcode instances
                                   Me.PrepareForPrint(foodInstrumentsIssued)
                                   'Print FI's
                                   Me.PrintFoodInstruments(False)

                                   'prompt for the signature
                                   If Not issueSignatures.Contains(onSiteListItem.HouseholdId) Then
                                       ' On OK, the captured signature id is stored under the
                                       ' household id in the table shared across the loop.
                                       Dim dlg As New frmCaptureSignature

                                       dlg.FoodInstrumentIssuanceList = foodInstrumentsIssued
                                       dlg.StateWicId = onSiteListItem.StateWicId
                                       If dlg.ShowDialog = DialogResult.OK Then
                                           issueSignatures.Add(onSiteListItem.HouseholdId, dlg.Signature.FoodInstrumentSignatureId)
                                       End If
                                       dlg.Dispose()
                                   Else
                                       ' The stored signature id is linked to each food instrument
                                       ' set of every saved issuance, one save call per set.
                                       Dim sig As New WIC.FoodInstruments.FoodInstrumentSignature

                                       '-- Linking the Checks to the signature
                                       For Each FoodInstrumentIssuance As WIC.FoodInstruments.FoodInstrumentIssuance In foodInstrumentsIssued
                                           For Each FoodInstrumentSet As WIC.FoodInstruments.FoodInstrumentSet In FoodInstrumentIssuance.FoodInstrumentSets
                                               sig.FoodInstrumentSignatureId = Convert.ToInt32(issueSignatures.Item(onSiteListItem.HouseholdId))
                                               sig = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentSignature(FoodInstrumentSet.FoodInstrumentSetID, sig)
                                           Next
                                       Next
                                   End If
                               End If
                           End If
                       End If
                   End If
               Next
               '-- Return Error message to main screen	
               Return onSiteLogitem

           Catch ex As Exception
               ' The exception is rethrown unchanged.
               Throw
           End Try
       End Function

       ''' <summary>
       ''' Validates that a food prescription for the member's age category is available
       ''' for the benefit period. If not, shows a warning or flags the member issuance with an error.
       ''' </summary>
       ''' <param name="MemberIssuance"></param>
       ''' <param name="FDTU"></param>
       ''' <param name="LDTU"></param>
       ''' <param name="ShowWarning"></param>
       ''' <returns>Boolean</returns>
       ''' <remarks></remarks>
       Private Function HasValidAgeCategoryRelatedPrescription(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date, Optional ByVal ShowWarning As Boolean = True) As Boolean

           ' A period is valid without a prescription lookup when the infant turns child within it
           ' or is a fully breastfed infant under six months. Otherwise a prescription must exist,
           ' and the age categories at its date and at FDTU must match on id, MinAge and MaxAge.
           Dim prescriptionAgeCategory As AgeCategory
           Dim selectAgeCategory As AgeCategory
           Dim validAmount As Boolean
           Dim selectedAgeCategory As String = String.Empty

           prescriptionAgeCategory = New AgeCategory
           selectAgeCategory = New AgeCategory
           validAmount = False

           ''If person is infant NeedsChildPKG with FDTU  and LDTU are on or before FT
           ''  Benefit set would be generated with the child pkg code
           If InfantNeedsChildPKG(MemberIssuance, FDTU, LDTU) Or IsInfantFBFSixMonthOld(MemberIssuance, mFDTU) Then
               ' Or does not short-circuit, so both checks always run. The six-month check is
               ' passed the mFDTU field rather than the FDTU parameter.
               validAmount = True
           Else
               ''Else verify if prescriptionDate and FDTU are same AgeCategory
               ''For this check
               ''   lookup prescription record for current line that match the LDTU  
               ''   And determine the age of participant at prescriptiondate
               mSelectedFoodPrescription = GetCurrentPrescription(MemberIssuance, FDTU, LDTU)
               ' The found prescription is kept in the mSelectedFoodPrescription field and is
               ' overwritten on each call that reaches the lookup. When no prescription is found,
               ' the result is invalid.
               If Not mSelectedFoodPrescription Is Nothing Then
                   prescriptionAgeCategory = GetAgeCategoryBasedOnSpecificDate(MemberIssuance, mSelectedFoodPrescription.PrescriptionDate)

                   ''Calculate the age of participant at FDtU 
                   selectAgeCategory = GetAgeCategoryBasedOnSpecificDate(MemberIssuance, FDTU)

                   ' If either category id is blank, the method shows an information box and exits
                   ' early returning False. That skips the warning or error block below, so no
                   ' ErrorText is set and mErrMsgSent is left unchanged.
                   If (prescriptionAgeCategory.AgeCategoryId.Trim.Length = 0 Or _
                       selectAgeCategory.AgeCategoryId.Trim.Length = 0) Then

                       MsgBox("Can't compare agecategory at prescriptiondate and check FDTU.", _
                       MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, ISSUECHECKSTITLE)
                       Exit Function

                   ElseIf ((prescriptionAgeCategory.AgeCategoryId = selectAgeCategory.AgeCategoryId) AndAlso prescriptionAgeCategory.MinAge = selectAgeCategory.MinAge AndAlso _
                       prescriptionAgeCategory.MaxAge = selectAgeCategory.MaxAge) Then

                       ' A prescription written while the member was in category X with range 0 to
                       ' 5 stays valid if FDTU still falls in X with the same 0 to 5 range. If the
                       ' member has moved to another category, the result is invalid.
                       validAmount = True

                   Else
                       validAmount = False

                   End If

               Else 'else for mSelectedFoodPrescription = null
                   validAmount = False
               End If

           End If
           'If there is no valid prescription then warn the user or flag the member issuance with the error text.
           If (Not validAmount) Then
               ' This block runs whenever the result is invalid. It looks up a readable
               ' description of the member's category as of FDTU for the message.
               Dim matchingAgeCategories As AgeCategories
               Dim ageFilters As New Filters

               matchingAgeCategories = New AgeCategories

               ' The age category table is loaded from local reference data once and kept in
               ' mAgeCategories for later calls.
               If mAgeCategories Is Nothing Then
                   mAgeCategories = New AgeCategories
                   CurrentLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.AgeCategory, WIC.Common.Mapping.AgeCategoryMapping.GetMappings(), CType(mAgeCategories, BusinessObjectCollection), Nothing, False)
               End If


               ' The category as of FDTU supplies both the status code and the id for the
               ' description lookup.
               Dim ageCategoryAsOfModifiedDate As AgeCategory = GetAgeCategoryBasedOnSpecificDate(MemberIssuance, FDTU)

               ageFilters.Add(New Filter("WicStatusCode", OperatorType.Equal, ageCategoryAsOfModifiedDate.WicStatusCode), ComparerType.And)
               ageFilters.Add(New Filter("AgeCategoryId", OperatorType.Equal, ageCategoryAsOfModifiedDate.AgeCategoryId), ComparerType.And)
   
               matchingAgeCategories = CType(mAgeCategories.Search(ageFilters), AgeCategories)
   
               ' The first match's description is wrapped in parentheses, so description D appears
               ' as "( D )". If the lookup is Nothing, the text stays empty.
               If Not matchingAgeCategories Is Nothing Then
                   selectedAgeCategory = "( " & matchingAgeCategories(0).Description & " )"
               End If

               ' With ShowWarning set, a dialog appears only while mErrMsgSent is False, and then
               ' it is set True so later invalid members show no further box. Without ShowWarning,
               ' the member is flagged with DisplayAsError and ErrorText and no dialog appears.
               If ShowWarning Then
                   If mErrMsgSent = False Then
                       MsgBox("Benefits will not be issued for participant " _
                           & MemberIssuance.StateWicId & " " _
                           & MemberIssuance.LastName & ", " _
                           & MemberIssuance.FirstName _
                           & vbCrLf & "Reason: " & "There is no appropriate food prescription available" _
                           & " for age category  " _
                           & selectedAgeCategory _
                           & " to generate the benefit set for " _
                           & FDTU.ToString("MM/dd/yyyy") _
                           & "-" & LDTU.ToString("MM/dd/yyyy") _
                           & ". ", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Issue benefits")
                       mErrMsgSent = True
                   End If
               Else
                   MemberIssuance.DisplayAsError = True
                   MemberIssuance.ErrorText = "There is no appropriate food prescription available" _
                       & " for age category " _
                       & selectedAgeCategory _
                       & " to generate the benefit set for " _
                       & FDTU.ToString("MM/dd/yyyy") _
                       & "-" & LDTU.ToString("MM/dd/yyyy") _
                       & "."

               End If
           End If
           ' False means benefits should not be generated for this period. The caller also sees
           ' either a dialog or the error flag on the member.
           Return validAmount
       End Function

       ''' <summary>
       ''' This is a thin wrapper that passes the member's WIC status code and date of birth to the
       ''' participant utility for the given date.
       ''' </summary>
       Private Function GetAgeCategoryBasedOnSpecificDate(ByVal issuance As MemberIssuance, ByVal asOfDate As Date) As AgeCategory
           Return Participant.ParticipantUtils.GetAgeCategoryBasedOnSpecificDate(issuance.WicStatusCode, issuance.DateOfbirth, asOfDate)
       End Function

       ''' <summary>
       ''' Verify If infant needs child package code
       ''' </summary>
       ''' <param name="MemberIssuance"></param>
       ''' <param name="FDTU"></param>
       ''' <param name="LDTU"></param>
       ''' <returns></returns>
       ''' <remarks></remarks>
       Private Function InfantNeedsChildPKG(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date) As Boolean
           ' The member's status is computed at both ends of the period. The result is True only
           ' when the member is Infant at FDTU and Child at LDTU, which means the benefit period
           ' spans the change.
           Dim FDTUWithAge As String = String.Empty
           Dim LDTUWitAge As String = String.Empty
           ''Calcualte age as of FDTU
           FDTUWithAge = GetWicStatusAsOfDate(MemberIssuance.WicStatusCode, MemberIssuance.DateOfbirth, FDTU)
           LDTUWitAge = GetWicStatusAsOfDate(MemberIssuance.WicStatusCode, MemberIssuance.DateOfbirth, LDTU)
           ''If they are infant on FDTU  then and become children on LDTU then return true
           If FDTUWithAge = WIC.Common.Enums.WicStatusCode.Infant AndAlso LDTUWitAge = WIC.Common.Enums.WicStatusCode.Child Then
               Return True
           End If
           Return False
       End Function

       ''' <summary>
       ''' Verify if a fully breastfed infant is still younger than six months as of FDTU
       ''' </summary>
       ''' <param name="MemberIssuance"></param>
       ''' <param name="FDTU"></param>
       ''' <returns></returns>
       ''' <remarks></remarks>
       Private Function IsInfantFBFSixMonthOld(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date) As Boolean

           ' Only infants whose AmountBreastfeedingCode is "1" can qualify, and every other member
           ' returns False.
           If (MemberIssuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant AndAlso _
               MemberIssuance.AmountBreastfeedingCode = "1") Then

               Dim LogicalLDTU As Date
               ' The cutoff is the date of birth plus six calendar months. DateAdd clamps to the
               ' month's end, so a birth on the 31st of August gives a cutoff at the end of
               ' February.
               LogicalLDTU = DateAdd(DateInterval.Month, CDbl(6), MemberIssuance.DateOfbirth)

               ' The check is True only when FDTU falls strictly before the cutoff. For a member
               ' born on the 10th, a cutoff on the 10th six months later gives -1 for an FDTU on
               ' the 9th, which is True, and 0 for an FDTU on the 10th, which is False.
               If DateDiff(DateInterval.Day, LogicalLDTU, FDTU) < 0 Then
                   Return True
               End If
               Return False
           End If
           Return False
       End Function

       ''' <summary>
       ''' Method to determine if Health Care personnel can issue vouchers, checks, EBT or 
       ''' list for service site based on service site information 
       ''' </summary>
       ''' <param name="AgencyId"></param>
       ''' <param name="ClinicId"></param>
       ''' <returns></returns>
       ''' <remarks>
       ''' </remarks>
       Public Function GetIssuanceTypeFromServiceSite(ByVal AgencyId As String, ByVal ClinicId As String) As IssuanceTypeEnum
           ' Look up the current clinic's info from the local list of service sites
           ' and init the associated properties on the form
           Dim siteFilters As Filters
           ' The service site is looked up in local reference data by both agency id and service
           ' site id.
           Dim foundSites As ServiceSites
           Dim site As ServiceSite

           foundSites = New ServiceSites
           siteFilters = New Filters

           ' Filter on the agency and service site and get the service site instance
           siteFilters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId), ComparerType.And)
           siteFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, ClinicId), ComparerType.And)

           CurrentLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), CType(foundSites, BusinessObjectCollection), siteFilters, False)

           ' There better be one!

           If foundSites.Count = 0 Then
               ' Finding no matching site is treated as a configuration error and throws instead
               ' of returning a default.
               Throw New Exception("Cannot find service site using AgencyId of '" & AgencyId & "' and ClinicId of '" & ClinicId & "'")
           End If

           ' Only the first match is used if several rows share the same agency and site ids.
           site = foundSites.Item(0)
           foundSites = Nothing

           ' The flags are tested in the fixed order Checks, Vouchers, EBT, then
           ' DirectDistribution, so a site allowing both vouchers and EBT returns Vouchers. A site
           ' with no flag set falls back to Checks.
           If site.CanIssueChecks Then
               Return IssuanceTypeEnum.Checks
           ElseIf site.CanIssueVouchers Then
               Return IssuanceTypeEnum.Vouchers
           ElseIf site.CanIssueEbt Then
               Return IssuanceTypeEnum.EBT
           ElseIf site.CanIssueDistributionLists Then
               Return IssuanceTypeEnum.DirectDistribution
           Else
               Return IssuanceTypeEnum.Checks
           End If
       End Function

       ''' <summary>
       ''' Builds one notice item for the mother from her participant record, her agency and clinic
       ''' reference data and her race/ethnicity description. It then prints the letter on the
       ''' workstation's report printer.
       ''' </summary>
       Public Sub PrintNoticeForMotherOfInfantReceivingMoreThanMaxAmountOfFormula(ByVal MotherStatewicID As String)
           Dim motherParticipant As New WIC.Participant.Participant
           Dim terminationList As New WIC.Participant.TerminationNoticeListItems

           Try
               ''Get information about the mother
               motherParticipant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(MotherStatewicID)

               ''Prepre to prnt a termination notice to the mother           

               ' prepare letter
               Dim noticeItem As New Participant.TerminationNoticeListItem
               With noticeItem
                   Dim removeFromClinicFilters As Filters
                   Dim removeFromLocalReferenceData As LocalCache.LocalReferenceData

                   ' One LocalReferenceData instance serves all three lookups below.
                   removeFromLocalReferenceData = New LocalCache.LocalReferenceData
                   removeFromClinicFilters = New Filters

                   ' This is filtering Clinic by Agency id, but the filter name on the app server is agencyid
                   removeFromClinicFilters.Add(New Filter("AgencyId", OperatorType.Equal, motherParticipant.Member.AgencyId), ComparerType.And)

                   Dim removeFromAgencies As New Agencies
                   Dim removeFromClinics As New Clinics

                   removeFromLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), CType(removeFromAgencies, BusinessObjectCollection), removeFromClinicFilters, False)

                   ' This is filtering Clinic by Clinic id, but the filter name on the app server is servicesiteid
                   removeFromClinicFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, motherParticipant.Member.ClinicId), ComparerType.And)

                   removeFromLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ClinicMapping.GetMappings(), CType(removeFromClinics, BusinessObjectCollection), removeFromClinicFilters, False)

                   ' Agency and clinic fields are filled only when both lookups found a row.
                   ' Otherwise those letter fields are left unset.
                   If removeFromAgencies.Count > 0 AndAlso removeFromClinics.Count > 0 Then
                       .AgencyAddress = removeFromClinics.Item(0).Address
                       .AgencyCity = removeFromClinics.Item(0).City
                       ' The agency name is the clinic name after its first hyphen, trimmed, so
                       ' "12 - North Clinic" becomes "North Clinic". Without a hyphen, IndexOf
                       ' gives -1, the start becomes 0 and the whole name is kept.
                       .AgencyName = removeFromClinics.Item(0).ClinicName.Substring(removeFromClinics.Item(0).ClinicName.IndexOf("-") + 1, Len(removeFromClinics.Item(0).ClinicName) - (removeFromClinics.Item(0).ClinicName.IndexOf("-") + 1)).Trim()
                       .AgencyState = removeFromClinics.Item(0).StateCode
                       .AgencyZipCode = WIC.Common.Utilities.FormatZip(removeFromClinics.Item(0).ZipCode.Trim)
                       .FairHearingOfficerName = removeFromAgencies.Item(0).FairHearingOfficerName
                       .FairHearingOfficerTelephone = WIC.Common.Utilities.FormatTelePhone(removeFromClinics.Item(0).Telephone.Trim)
                   End If

                   removeFromAgencies = Nothing
                   removeFromClinics = Nothing

                   '--Populate Address/city/zipcode in Letter
                   .CertificationId = motherParticipant.Certification.CertificationId
                   .Gender = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.Gender, motherParticipant.Member.GenderCode, False)
                   .HouseholdId = motherParticipant.Member.HouseholdId
                   .LastName = motherParticipant.Member.LastName
                   .FirstName = motherParticipant.Member.FirstName
                   .MailAddress = motherParticipant.Household.MailAddress
                   .MailCity = motherParticipant.Household.MailCity
                   .MailState = motherParticipant.Household.MailState
                   .MailZip = WIC.Common.Utilities.FormatZip(motherParticipant.Household.MailZip.Trim)
                   .MiddleInitial = motherParticipant.Member.MiddleInitial

                   '-- get long description for race ethnicity combination.
                   removeFromClinicFilters = New Filters
                   Dim raceEthnicitys As New WIC.Common.RaceEthnicityListItems

                   removeFromClinicFilters.Add(New Filter("WICRACEETHNICITYCD", OperatorType.Equal, motherParticipant.Member.RaceEthnicityCode), ComparerType.And)

                   removeFromLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.RaceEthnicity, _
                         WIC.Common.Mapping.RaceEthnicityListItemMapping.GetMappings(), _
                         CType(raceEthnicitys, BusinessObjectCollection), removeFromClinicFilters, False)

                   ' RaceEthnicity is left unset when no description matches the member's code.
                   If raceEthnicitys.Count > 0 Then
                       .RaceEthnicity = raceEthnicitys.Item(0).WicRaceDescription
                   End If

                   raceEthnicitys = Nothing

                   .StateWicId = motherParticipant.Member.StateWicId
                   .Telephone = WIC.Common.Utilities.FormatPhone(motherParticipant.Household.Telephone1.Trim)
               End With

               ' The letter is printed from a list holding exactly this one notice.
               terminationList.Add(noticeItem)

               '' Print the letter
               Dim printerName As String = String.Empty
               Dim bin As Integer
               Dim setting As New WIC.Shared.Settings.PrinterSetting

               ' The report printer comes from the workstation's default printer settings. A
               ' missing setting throws before anything is printed.
               setting = CType(Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report), WIC.Shared.Settings.PrinterSetting)
               If setting Is Nothing Then
                   Throw New ApplicationException("No printer has been specified for this workstation.")
               Else
                   printerName = setting.PrinterName
               End If
               ' The tray kind for the report printer type is passed to PrintLetter as the bin.
               bin = Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)

               Dim letter As New WIC.Participant.NotificationForMotherOfInfantReceivingMoreThanMaxAmountOfFormulaMergeReport(terminationList)

               ' The Spanish version is chosen only when LanguagePreferenceCode equals "A", and
               ' every other code gets the default letter.
               letter.IsSpanish = (motherParticipant.Household.LanguagePreferenceCode = "A")
               letter.PrintLetter(printerName, bin, Application.StartupPath)
               letter = Nothing


           Catch ex As Exception
               ' Printing and lookup errors are rethrown to the caller after the Finally block
               ' runs.
               Throw

           Finally
               ' The Finally block clears both references whether printing succeeded or threw.
               motherParticipant = Nothing
               terminationList = Nothing
           End Try
       End Sub

#End Region

End Class
