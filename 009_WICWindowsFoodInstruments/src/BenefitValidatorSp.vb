' Turns batch-issue households into printed or recorded WIC benefits, and records why a member's
' benefits could not be issued. ProcessChecksForOnsiteMember drives each household through the
' steps: load and qualify members, determine benefits, trim each member to its batch check count,
' build food instruments, save them with their batch links, then print. Food instruments are built
' by nesting calls: DistributeFoodInstrumentsForHousehold calls CreateFISetsforMemberIssuance,
' which calls CreateFoodInstrumentSetForIssuance, which calls DetermineFICount and ProrateFoodItem
' to fix check counts and item quantities. mIssuanceType is inherited state read at several steps,
' and it changes how checks are counted, saved and limited. UpdateBatchIssueResolution reruns the
' batch preprocessing for one household and writes the results back to the batch participant rows.
Imports WIC.Common
Imports WIC.LocalCache
Imports System.Text
Imports WIC.ServiceAgents
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Shared
Imports System.Linq

Public Class BenefitValidatorSp
    Inherits BenefitvalidatorBase

    ''' <summary>
    ''' Shows the exception to the user, adding a Help Desk reference number only when the exception
    ''' log was saved and returned an ID above zero.
    ''' </summary>
    Public Overrides Sub HandleException(ByVal Ex As System.Exception)
        Dim Msg As String = Ex.Message
        Dim ExceptionID As Integer = 0
        ' A failure while logging is swallowed, so the user still sees the original message with
        ' no reference number.
        Try
            ExceptionID = ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New ExceptionLog(Ex))
        Catch exc As Exception
        End Try

        If ExceptionID > 0 Then
            Msg += ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine
            Msg += "The system encountered an unexpected error.  Please report the reference number to the Help Desk."
            Msg += ControlChars.NewLine & "Reference Number: " & ExceptionID
        End If
        MsgBox(Msg, MsgBoxStyle.OkOnly, "Benefit Validator")

    End Sub

    ''' <summary>
    ''' Shows a ready-made message without logging it anywhere.
    ''' </summary>
    Public Overrides Sub HandleException(ByVal Msg As String)
        MsgBox(Msg, MsgBoxStyle.OkOnly, "Benefit Validator")
    End Sub

    '****************************************************************
    ' Purpose: process checks for onsite case 
    ' Inputs: onsite households, batch id, valid state wic ids, log
    ' Returns: Log -
    ' Notes:
    '****************************************************************
    Public Function ProcessChecksForOnsiteMember(ByVal onSiteListItems As List(Of BenefitvalidatorBase.BatchHH), ByVal BatchID As Integer, ByVal lstValidStateWicIDs As List(Of String), ByVal retLog As WIC.Common.Log) As WIC.Common.Log

        ' Processes one household at a time and adds every success and failure to retLog, which is
        ' also the return value; any error outside a household's own handler is rethrown to the
        ' caller.
        Dim foodInstrumentIssuanceList As FoodInstrumentIssuanceList
        Dim sB As New Text.StringBuilder
        Dim item As LogItem = Nothing
        Dim ht As Hashtable = New Hashtable

        Try

            ' sort onSiteListItems on HouseholdID
            onSiteListItems = (From B In onSiteListItems
                     Order By B.HouseholdID
                     ).ToList()

            ' for each household in onSiteListItems
            For Each batchHH As BenefitvalidatorBase.BatchHH In onSiteListItems

                ' A new printer and a new issued-ID list are made for each household, so a failure
                ' in one household neither prints nor suppresses errors for another.
                Dim checkPrinter As New CheckPrinter
                Dim lstIssuedStateWicIDs As New List(Of String)

                Try

                    ' Check numbering restarts at zero for every household.
                    mCheckNumber = 0
                    ' get participants for HouseholdID
                    Dim memberIssuances As MemberIssuanceList = GetOnsiteMembersInfo(batchHH.HouseholdID)
                    '-- Remove members that do not meet minimum requirements to complete a benefit issuance
                    memberIssuances = GetQualifiedMembers(memberIssuances)

                    ' If no member qualifies, the household is skipped silently: nothing is saved,
                    ' logged or printed for it.
                    If memberIssuances.Count > 0 Then

                        ' determine benefits for memberIssuances
                        DetermineBenefits(memberIssuances, Date.MinValue, False)
                        Dim batchMemberIssuances As MemberIssuanceList = New MemberIssuanceList()

                        ' determine number of checks for each memberIssuance
                        For Each memberIssuance As WIC.FoodInstruments.MemberIssuance In memberIssuances

                            ' determine if memberIssuance should be batch issue prepared
                            Dim batchMember As BenefitvalidatorBase.BatchMember = batchHH.GetMember(memberIssuance.StateWicId)


                            ' Members who qualify for issuance but are not in this batch household
                            ' are left out without any error entry.
                            If batchMember Is Nothing Then Continue For


                            ' Members not flagged for batch issue are logged as errors and are not
                            ' added to batchMemberIssuances, so no food instruments are built for
                            ' them.
                            If memberIssuance.IsCurrentlyBatch = False Then
                                ' not set to batch
                                BatchError(retLog, BatchID, memberIssuance, "Participant not set to batch issue.")

                            Else

                                ' memberIssuance is batch issue
                                batchMemberIssuances.Add(memberIssuance)

                                'reduce checks to batchMember.CheckCount
                                If memberIssuance.BenefitsIssuanceSet.Count > batchMember.CheckCount Then

                                    ' Keeps only the first CheckCount benefit periods; for
                                    ' example, three periods with a CheckCount of 2 keep items 0
                                    ' and 1, and a CheckCount of 0 keeps none.
                                    Dim benefitsIssuanceSet As New BenefitsIssuanceSet

                                    For i As Integer = 0 To batchMember.CheckCount - 1
                                        benefitsIssuanceSet.Add(memberIssuance.BenefitsIssuanceSet.Item(i))
                                    Next
                                    memberIssuance.BenefitsIssuanceSet = benefitsIssuanceSet

                                End If

                                ' An empty set at this point, either from DetermineBenefits or
                                ' from a CheckCount of 0, is logged using the member's messages
                                ' from ErrorList; the member still stays in batchMemberIssuances.
                                If memberIssuance.BenefitsIssuanceSet.Count = 0 Then
                                    BatchError(retLog, BatchID, memberIssuance)
                                End If
                            End If

                        Next

                        ' From here on only batch-flagged members are processed.
                        memberIssuances = batchMemberIssuances

                        ' determine food instruments for each member issuance check
                        foodInstrumentIssuanceList = DistributeFoodInstrumentsForHousehold(memberIssuances)

                        If foodInstrumentIssuanceList.Count > 0 Then

                            ' With EBT issuance the food instruments are neither saved, linked to
                            ' the batch, logged nor prepared for printing.
                            If mIssuanceType <> BenefitvalidatorBase.IssuanceTypeEnum.EBT Then
                                ' The saved list replaces the local one, so the loop below reads
                                ' the FoodInstrumentSetID values from the saved sets.
                                foodInstrumentIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(foodInstrumentIssuanceList, False)

                                For Each fiIssuance As WIC.FoodInstruments.FoodInstrumentIssuance In foodInstrumentIssuanceList
                                    ' save BatchIssueDetail
                                    For Each fiSet As WIC.FoodInstruments.FoodInstrumentSet In fiIssuance.FoodInstrumentSets

                                        ' Links each saved set to this batch, one detail record
                                        ' per set.
                                        Dim batchIssueDetail As New BatchIssueDetail()
                                        batchIssueDetail.BatchIssueID = BatchID
                                        batchIssueDetail.FoodInstrumentSetID = fiSet.FoodInstrumentSetID

                                        ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssueDetail(batchIssueDetail)


                                        ' A member can own several sets, but gets one "Printed
                                        ' Benefit" log line, and its ID is recorded so the error
                                        ' handler below will not report it as failed.
                                        If Not lstIssuedStateWicIDs.Contains(fiSet.StateWicId) Then
                                            lstIssuedStateWicIDs.Add(fiSet.StateWicId)

                                            ' save logItem updates of which benefit are being printed
                                            sB = New Text.StringBuilder
                                            sB.Append("Printed Benefit for State WIC ID ")
                                            sB.Append(fiSet.StateWicId)
                                            sB.Append(".  ")
                                            item = New WIC.Common.LogItem
                                            item.EventText = sB.ToString
                                            retLog.Add(item)
                                        End If

                                    Next
                                Next
                                ' prepare food instruments for each member issuance check for printing

                                checkPrinter.PrepareForPrint(foodInstrumentIssuanceList)
                            End If
                        End If
                    End If

                Catch ex As Exception
                    ' Any failure inside the household is turned into per-member error records
                    ' instead of stopping the batch.
                    Dim Msg As String = ex.Message
                    Dim ExceptionID As Integer = 0
                    Try
                        ExceptionID = ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New ExceptionLog(ex))
                    Catch exc As Exception
                    End Try

                    ' Only members without a saved set get an error record, so a failure partway
                    ' through leaves earlier saved members reported as printed.
                    For Each m As BenefitvalidatorBase.BatchMember In batchHH.Members
                        If Not lstIssuedStateWicIDs.Contains(m.StatewicID) Then
                            ' save batch issue error
                            Dim batchIssueError As New BatchIssueError
                            batchIssueError.BatchIssueID = BatchID
                            batchIssueError.StateWicID = m.StatewicID
                            batchIssueError.ErrorTxt = ex.Message

                            Dim BatchIssueErrorsList As New WIC.FoodInstruments.BatchIssueErrors
                            BatchIssueErrorsList.Add(batchIssueError)
                            ' Each error is saved on its own in a one-item list.
                            ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssueErrors(BatchIssueErrorsList)



                            sB = New Text.StringBuilder()
                            sB.Append("Unable to print Benefit for ")
                            sB.Append(m.StatewicID)
                            sB.Append(".  ")
                            sB.Append(ex.Message)
                            ' The reference number is added only when the exception log was saved.
                            If ExceptionID > 0 Then
                                sB.Append("    Reference Number: ")
                                sB.Append(ExceptionID)
                            End If


                            retLog.Add(New LogItem(sB))
                        End If
                    Next

                End Try

                ' print checks
                If checkPrinter.mChecks IsNot Nothing AndAlso checkPrinter.mChecks.Count > 0 Then
                    ' This runs after the Try block, so checks that were prepared before a failure
                    ' are still printed.
                    checkPrinter.PrintFoodInstruments(False)
                End If

            Next

            ' retLog is the same object passed in, now holding this run's entries.
            Return retLog
        Catch ex As Exception
            Throw
        End Try

    End Function


    ''' <summary>
    ''' Records a batch issue error for one member and adds a matching log line, so the saved error
    ''' and the log always carry the same text.
    ''' </summary>
    Private Sub BatchError(ByRef retLog As WIC.Common.Log, ByVal batchid As Integer, ByVal MI As WIC.FoodInstruments.MemberIssuance, Optional ByVal Msg As String = "")
        Dim BatchIssueError As New WIC.FoodInstruments.BatchIssueError
        BatchIssueError.BatchIssueID = batchid
        BatchIssueError.StateWicID = MI.StateWicId
        BatchIssueError.ErrorTxt = ""
        ' With no message given, the text is built from every ErrorList entry for this member,
        ' each followed by two spaces; for example two messages give "A  B  ".
        If Msg = "" Then
            For Each o As BenefitvalidatorBase.Output In ErrorList
                If o.Statewicid = MI.StateWicId Then
                    BatchIssueError.ErrorTxt += o.ErrorMsg & "  "
                End If
            Next
        Else
            BatchIssueError.ErrorTxt = Msg
        End If
        ' The fallback applies when no message was given and ErrorList has no entry for the
        ' member.
        If BatchIssueError.ErrorTxt = "" Then
            BatchIssueError.ErrorTxt = "Unable to generate checks."
        End If
        Dim issuanceErrors As New WIC.FoodInstruments.BatchIssueErrors
        issuanceErrors.Add(BatchIssueError)
        ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssueErrors(issuanceErrors)

        Dim sB As New Text.StringBuilder
        sB.Append("Unable to print Benefit for State WIC ID ")
        sB.Append(MI.StateWicId)
        sB.Append(". ")
        sB.Append(BatchIssueError.ErrorTxt)
        retLog.Add(New WIC.Common.LogItem(sB))
    End Sub


    ''' <summary>
    ''' Loads the member issuances for one household from the batch preprocessing service, using the
    ''' current user and a last-date-to-use cutoff that lies a configured number of days ahead.
    ''' </summary>
    Public Function GetOnsiteMembersInfo(ByVal householdId As String) As MemberIssuanceList
        'criteria
        Dim date1 As Date = Microsoft.VisualBasic.Today
        ' The cutoff is today plus the look-ahead days; for example with a look-ahead of 5, today
        ' gives a date five days later.
        date1 = date1.AddDays(LocalCache.BusinessRules.BatchIssuanceLdtuLookAheadDays)
        ' The format-and-parse round trip yields a Date at midnight, because Today carries no time
        ' part.
        Dim dateStr As Date = CDate(date1.ToString("yyyy-MM-dd HH:mm:ss"))
        Dim AuthenticationManager As New WIC.Shared.Security.AuthenticationManager()

        Dim _userId As String = AuthenticationManager.CurrentUser.UserId

        Dim participantBatch As ParticipantsForBatch = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipantsForBatchPreprocess("", "", dateStr, 1, 20, "", _userId, 3, householdId, Microsoft.VisualBasic.DateAndTime.Today, "", "")
        Return participantBatch.MemberIssuances

    End Function

    '****************************************************************
    ' Purpose: Distribute food instruments for household
    ' Inputs: memberissuanceList as MemberIssuanceList and bIsPreview as Boolean
    ' Returns: FoodInstrumentIssuanceList
    ' Notes: as FoodInstrumentIssuance for each member
    '        is created to write FoodInstrument records
    '****************************************************************
    Public Function DistributeFoodInstrumentsForHousehold(ByVal memberissuanceList As MemberIssuanceList, Optional ByVal bIsPreview As Boolean = False) As FoodInstrumentIssuanceList
        ' Builds one FoodInstrumentIssuance per member that ends up with at least one food
        ' instrument set; members whose sets come back empty are left out of the result.
        Dim sets As FoodInstrumentSets
        Dim memberIssuance As MemberIssuance
        Dim Participant As WIC.Participant.Participant

        Dim fiIssuanceList As New FoodInstrumentIssuanceList

        Try


            ' Each member's participant record is fetched, even in preview, so that the residency
            ' proof code and the pending-proof flag can be read.
            For Each memberIssuance In memberissuanceList

                Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(memberIssuance.StateWicId)
                ' Preview runs skip every flag update, so building a preview saves nothing to the
                ' participant or member records.
                If (Not bIsPreview) Then
                    'added auto benefits issuance functionality.  When a member is prepared for issuance in the benefits validator - 
                    'if a member has pending proof and hasn't been issued proof - we want to set the applicable flag and save their record - and will print the benefit during this run
                    'this needs to be done so the member will not get another benefit issued the next time they are prepared for issuance (when member proof is in place)
                    If ((memberIssuance.PendingProof) OrElse (Participant.Member.ResidencyProofCode = LocalCache.BusinessRules.GetPendingResidencyProofValue)) AndAlso (Not Participant.Member.PendingProofBenefitIssued) Then
                        ' Setting the flag now means the benefit printed in this run counts as the
                        ' pending-proof issue, so a later preparation will not issue another one.
                        Participant.Member.PendingProofBenefitIssued = True
                        ' Verification is turned off only for this save and turned back on for the
                        ' member object that SaveMember returns.
                        Participant.Member.VerifyEnabled = False
                        ' Only the member part is saved here, and the returned member replaces the
                        ' one held by Participant.
                        Participant.Member = ServiceAgents.Instance.ParticipantServicesAgent.SaveMember(Participant.Member)
                        Participant.Member.VerifyEnabled = True
                    ElseIf (Participant.Member.ResidencyProofCode = LocalCache.BusinessRules.GetPendingResidencyProofValue) AndAlso (Not Participant.Member.PendingProofBenefitIssued) Then
                        'if they are in a state of pending proof and the flag is not set - set it on the participant record
                        Participant.Member.PendingProofBenefitIssued = True
                        Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(Participant)
                    ElseIf ((Not memberIssuance.PendingProof) AndAlso (Participant.Member.PendingProofBenefitIssued = True)) Then
                        'if flag is set on member record, reset flag.  Would only be set on those who first experienced being able to auto issue benefits prior to a change in state proof
                        Participant.Member.PendingProofBenefitIssued = False
                        ' The flag is cleared when this issuance is not pending proof, so a later
                        ' pending-proof period can set it again.
                        Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(Participant)
                    End If
                End If

                ' Returns either all of the member's sets or none of them.
                sets = CreateFISetsforMemberIssuance(memberIssuance)

                If sets.Count > 0 Then
                    Dim fiIssuance As New WIC.FoodInstruments.FoodInstrumentIssuance
                    fiIssuance.FoodInstrumentSets = sets
                    fiIssuance.FirstName = memberIssuance.FirstName
                    fiIssuance.MI = memberIssuance.MIddleInitial
                    fiIssuance.LastName = memberIssuance.LastName

                    ' Name fields are copied onto each issuance so it can be printed without the
                    ' member record.
                    fiIssuanceList.Add(fiIssuance)

                End If

            Next

            ' The rethrow resets the stack trace to this method.
            Return fiIssuanceList
        Catch ex As Exception
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Builds one food instrument set per benefit period of the member and copies the member and
    ''' period details onto each set.
    ''' </summary>
    Private Function CreateFISetsforMemberIssuance(ByVal memberIssuance As MemberIssuance) As FoodInstrumentSets
        Dim sets As New FoodInstrumentSets
        Dim set1 As WIC.FoodInstruments.FoodInstrumentSet

        Try
            ' Each benefit period becomes one set, in the same order as BenefitsIssuanceSet.
            For Each benefitsIssuance As BenefitsIssuance In memberIssuance.BenefitsIssuanceSet
                set1 = New WIC.FoodInstruments.FoodInstrumentSet
                ' This call also fixes the period's check counts and item quantities as a side
                ' effect.
                set1 = CreateFoodInstrumentSetForIssuance(benefitsIssuance, memberIssuance)
                ' If any period yields no food instruments, every set built so far is discarded,
                ' so a member is issued either all of its periods or none of them.
                If set1.FoodInstruments.Count > 0 Then
                    set1.StateWicId = memberIssuance.StateWicId
                    set1.AgencyID = memberIssuance.AgencyId
                    set1.ServiceSiteId = memberIssuance.ClinicId
                    set1.WicStatusCode = memberIssuance.WicStatusCode

                    set1.IssuedDate = benefitsIssuance.IssueDate

                    set1.ParticipationDate = benefitsIssuance.ParticipationDate
                    set1.FirstUseDate = benefitsIssuance.FDTU
                    set1.LastUseDate = benefitsIssuance.LDTU
                    set1.PrintedFDTU = benefitsIssuance.PrintedFDTU
                    set1.PackageSize = benefitsIssuance.PackageSize
                    set1.CycleAdjust = benefitsIssuance.CycleAdjust
                    set1.Added = benefitsIssuance.Added
                    set1.Replacement = benefitsIssuance.Replacement
                    ' Mailed is inherited state, so every set built in one run gets the same flag.
                    If Mailed Then
                        set1.Mailed = "Y"
                    Else
                        set1.Mailed = "N"
                    End If

                    ' New sets are marked "N" for UpdateRecord.
                    set1.UpdateRecord = "N"
                    ' Sorting by CertificationId in descending order puts the highest-numbered
                    ' certification at index 0; the list must hold at least one certification
                    ' whenever a non-compliance-buy period is processed.
                    memberIssuance.Certifications.Sort("CertificationId", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                    ' Compliance buys always get priority "3" with no subpriority, whatever the
                    ' member's certification says.
                    If benefitsIssuance.ComplianceBuy Then
                        set1.Priority = "3"
                        set1.SubPriority = ""
                    Else
                        set1.Priority = memberIssuance.Certifications.Item(0).AssignedPriorityCode
                        set1.SubPriority = memberIssuance.Certifications.Item(0).AssignedSubpriorityCode
                    End If
                    set1.IsComplianceBuy = benefitsIssuance.ComplianceBuy
                    set1.AmountBreastfed = memberIssuance.AmountBreastfeedingCode
                    sets.Add(set1)
                Else
                    sets.Clear()
                    Exit For
                End If

            Next

            ' An empty collection means no period of the member could be issued.
            Return sets
        Catch ex As Exception
            Throw ex
        End Try

    End Function


    '****************************************************************
    ' Purpose: Create single benefit's food instruments
    ' Inputs: WIC.FoodInstruments.BenefitsIssuance, MemberIssuance
    ' Returns: FoodInstrumentSet
    ' Notes: This creates the individual food instruments
    '****************************************************************
    Public Function CreateFoodInstrumentSetForIssuance(ByVal benefitsIssuance As BenefitsIssuance, Optional ByVal memberIssuance As MemberIssuance = Nothing) As FoodInstrumentSet
        ' Builds the food instruments for one benefit period: it fixes the check counts, creates
        ' that many empty instruments, spreads each item across purchase sizes and places it on
        ' checks.
        Dim fis As New FoodInstrumentSet
        Dim bIC As BenefitsIssuanceItem
        Dim multiItemCheckCounter As Integer = 0
        Dim changeContainer As Boolean = False

        Try


            ' Sets MultiItemCheckCount and SingleItemCheckCount on the period, and prorates item
            ' quantities first where the package size calls for it.
            DetermineFICount(benefitsIssuance)

            'Make sure benefits are being printed - a member can have quantity 0 of a benefit based on their cat
            If (benefitsIssuance.MultiItemCheckCount + benefitsIssuance.SingleItemCheckCount) > 0 Then

                ' Creates one instrument per check, multi-item and single-item together, all with
                ' the period's last date to use.
                fis.FoodInstruments = CreateFoodInstruments(benefitsIssuance.MultiItemCheckCount + benefitsIssuance.SingleItemCheckCount, benefitsIssuance.LDTU)
                fis.FirstUseDate = benefitsIssuance.FDTU
                fis.PrintedFDTU = benefitsIssuance.PrintedFDTU
                fis.OverrideReasonCode = benefitsIssuance.OverrideReason
                ' The counter starts at the multi-item check count and is passed along with every
                ' item placed on checks.
                multiItemCheckCounter = benefitsIssuance.MultiItemCheckCount
                For Each bIC In benefitsIssuance.BenefitsIssuanceItems


                    Dim itemPurchaseSizes As ItemPurchaseSizes

                    ' Purchase sizes are looked up by food item, and the lookup may return
                    ' Nothing.
                    itemPurchaseSizes = GetItemPurchaseSizes(bIC.FooditemID)
                    ' Items with distribution rule "5" are spread by the purchase-size object
                    ' itself, and an empty one is created when the lookup found none.
                    If bIC.DistributionRule = "5" Then
                        If itemPurchaseSizes Is Nothing = True Then
                            itemPurchaseSizes = New ItemPurchaseSizes
                        End If
                        itemPurchaseSizes.DistributeAcrossPurchaseSizes(bIC.ItemQuantity, bIC.FooditemID, memberIssuance, False)
                    Else
                        'Try to distribute items.  Clear all items and exit if all items cannot be distributed.
                        changeContainer = DistributeAcrossPurchaseSizes(bIC.ItemQuantity, itemPurchaseSizes, bIC.FooditemID, memberIssuance)
                    End If

                    ' A False value here empties the instrument list and stops, so the whole set
                    ' is treated as not issuable.
                    If Not changeContainer Then
                        fis.FoodInstruments.Clear()
                        Exit For
                    End If

                    ' Places this item's distributed quantities on the set's checks, using the
                    ' period's issue date and both check counts.
                    PlaceItemsOnChecks(fis, bIC, benefitsIssuance.IssueDate, itemPurchaseSizes, benefitsIssuance.MultiItemCheckCount, benefitsIssuance.SingleItemCheckCount, multiItemCheckCounter)
                Next
                ' Compression runs only after every item has been placed.
                fis.CompressCheckItems()

                ' The per-check item limit is checked only for issuance types other than EBT and
                ' direct distribution.
                If mIssuanceType <> BenefitvalidatorBase.IssuanceTypeEnum.EBT And mIssuanceType <> BenefitvalidatorBase.IssuanceTypeEnum.DirectDistribution Then
                    CheckMaximumItemsOnCheck(fis)
                End If
            End If

            ' When both check counts are zero, the set is returned without any food instruments
            ' being created.
            Return fis
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    '****************************************************************
    ' Purpose: determine the number of checks to print
    ' Inputs: WIC.FoodInstruments.BenefitsIssuance
    ' Returns: Nothing
    ' Notes:
    '****************************************************************
    Private Sub DetermineFICount(ByVal benefitsIssuance As BenefitsIssuance)
        ' Works out how many multi-item and single-item checks a benefit period needs, and sets
        ' each item's ItemQuantity along the way.
        Dim bIC As BenefitsIssuanceItem
        Dim checks As Decimal
        Dim hasDirectShipItems As Boolean = False

        Dim checkCount As Integer
        Dim prorateResult As Integer = 0
        Dim singleItemCheckCount As Integer

        Try
            ' The list of items that prorated to zero is reset on every call, so it only describes
            ' the most recent period.
            mProrateErrFoodItems = New ArrayList

            For Each bIC In benefitsIssuance.BenefitsIssuanceItems
                ' With EBT, direct-ship items are forced onto rule "4", so they are counted as
                ' single-item checks.
                If mIssuanceType = BenefitvalidatorBase.IssuanceTypeEnum.EBT AndAlso bIC.DirectShip = True Then
                    bIC.DistributionRule = "4"

                    If Not hasDirectShipItems Then hasDirectShipItems = True
                End If

                'Prorate package size
                If (benefitsIssuance.PackageSize <> "0") AndAlso bIC.CanProrate Then
                    ' Proration sets ItemQuantity; other items are issued at their full prescribed
                    ' quantity.
                    prorateResult = ProrateFoodItem(bIC, benefitsIssuance.PackageSize)

                    ' A zero quantity is recorded as an error unless proration rule 2 zeroed it on
                    ' purpose.
                    If (bIC.ItemQuantity = 0 And prorateResult <> 2) Then
                        If mProrateErrFoodItems Is Nothing Then
                            mProrateErrFoodItems = New ArrayList
                        End If
                        mProrateErrFoodItems.Add(bIC.FooditemID)
                    End If
                Else
                    bIC.ItemQuantity = bIC.PrescribedQuantity
                End If

                ' DistributionRule is a string, so these cases are string comparisons.
                Select Case bIC.DistributionRule

                    ' The "1" To "2" case is a string range compared in text order.
                    Case "1" To "2" 'normal or partial packages

                        If (bIC.MaxQtyOnCheck = 0) Then
                            checks = 0.0
                        Else
                            ' Checks needed equal the quantity divided by the per-check maximum,
                            ' rounded up; for example 9 units with a maximum of 4 give 3 checks.
                            checks = System.Math.Ceiling(bIC.ItemQuantity / bIC.MaxQtyOnCheck)
                        End If


                        ' The multi-item check count is the largest need among all items, not the
                        ' sum.
                        If (checks > checkCount) Then
                            checkCount = CInt(checks)
                        End If

                        'These are all increased month by month (e.g. monthly_increase)
                    Case "3", "5" 'same chk or each items on own chk - rule of 3 used for breastmilk
                        ' Rules "3" and "5" take the item's own check number as the count, and the
                        ' count never falls below 1.
                        If (bIC.CheckNumber > checkCount) Then
                            checkCount = bIC.CheckNumber
                        Else
                            If checkCount = 0 Then
                                'we still need to be able to print breastmilk with check 2 if mom ripped up or lost check 1 et all.
                                'if someone has both formula and bm, they could have gotten formula check 1, usd 1, then ripped up, and the ldtu gets bumped to next period, when it is time for them to get a bm check, we don't need them to get two
                                checkCount = 1
                            End If
                        End If

                    Case "4" 'direct ship
                        ' Direct-ship items always need exactly one check, and other rule "4"
                        ' items use the rounded-up division; a per-check maximum of zero gives no
                        ' checks at all.
                        If (bIC.MaxQtyOnCheck = 0) Then
                            checks = 0.0
                        ElseIf bIC.DirectShip Then
                            checks = 1.0
                        Else
                            checks = System.Math.Ceiling(bIC.ItemQuantity / bIC.MaxQtyOnCheck)
                        End If
                        bIC.RequiredSingleItemChecks = CInt(checks)
                        ' Single-item checks are summed across items, unlike multi-item checks;
                        ' for example two items needing 1 and 3 give 4.
                        singleItemCheckCount += checks
                End Select

            Next
            ' When a voucher count per period is configured, it replaces the computed counts
            ' entirely.
            If (mIssuanceType = BenefitvalidatorBase.IssuanceTypeEnum.Vouchers And LocalCache.BusinessRules.GetVouchersPerPeriod > 0) Then
                benefitsIssuance.MultiItemCheckCount = LocalCache.BusinessRules.GetVouchersPerPeriod
                benefitsIssuance.SingleItemCheckCount = 0
            ElseIf (mIssuanceType = BenefitvalidatorBase.IssuanceTypeEnum.EBT) Then
                If (checkCount > 0) Then
                    benefitsIssuance.MultiItemCheckCount = 1
                Else
                    benefitsIssuance.MultiItemCheckCount = 0
                End If
                If (hasDirectShipItems) Then
                    benefitsIssuance.SingleItemCheckCount = singleItemCheckCount
                Else
                    benefitsIssuance.SingleItemCheckCount = 0
                End If
            Else
                ' Other issuance types use the computed counts unchanged.
                benefitsIssuance.MultiItemCheckCount = checkCount

                benefitsIssuance.SingleItemCheckCount = singleItemCheckCount
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    '****************************************************************
    ' Purpose: prorate package size
    ' Inputs: BenefitsIssuanceItem, String
    ' Returns: the proration rule applied, 0 if none
    ' Notes:
    '****************************************************************
    Public Function ProrateFoodItem(ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal PackageSize As String) As Integer
        ' Sets ItemQuantity to the smallest quantity, from the prorated amount up to the
        ' prescribed amount, that the item's purchase sizes can make exactly.
        Dim prorationQty As Decimal
        Dim packageQty As Integer
        Dim i As Decimal
        Dim foodItem As FoodItem
        Dim prorationRuleSupplemental As Integer = 0
        Dim itemPurchaseSizes As ItemPurchaseSizes

        Try
            itemPurchaseSizes = GetItemPurchaseSizes(BenefitsIssuanceItem.FooditemID)


            ' The prescribed quantity is converted to an Integer before the package size fraction
            ' is applied.
            packageQty = CInt(BenefitsIssuanceItem.PrescribedQuantity)

            ' Package size "1" keeps three quarters, "2" half and "3" a quarter, each rounded up;
            ' for example 10 units give 8, 5 and 3, and any other code keeps all 10.
            Select Case PackageSize
                Case "1" 'full
                    prorationQty = CDec(System.Math.Ceiling(packageQty * 0.75))
                Case "2" 'half
                    prorationQty = CDec(System.Math.Ceiling(packageQty * 0.5))
                Case "3" 'reduced
                    prorationQty = CDec(System.Math.Ceiling(packageQty * 0.25))
                Case Else
                    prorationQty = System.Math.Ceiling(CDec(packageQty))
            End Select

            foodItem = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItem(BenefitsIssuanceItem.FooditemID)
            ' The minimum proration quantity only applies to food items that are flagged to use
            ' it.
            If ((Not foodItem Is Nothing) AndAlso (foodItem.UseMinimumProrationQty)) Then
                If (CDbl(prorationQty) < foodItem.MinimumProrationQty) Then
                    Select Case foodItem.ProrationRule
                        Case 1
                            'If the proration qty is less than the min proration qty, make it min 
                            prorationQty = foodItem.MinimumProrationQty
                        ' Rule 1 raises the quantity to the minimum, and rule 2 drops it to zero.
                        Case 2
                            'If the proration qty is less than the min proration qty, make it 0
                            prorationQty = 0
                    End Select
                    ' The rule number is returned only when the minimum was applied; otherwise the
                    ' result is 0.
                    prorationRuleSupplemental = CInt(foodItem.ProrationRule)
                End If
            End If
            'We need prorate the item base on package size first.
            For i = prorationQty To Int(packageQty) Step 1
                ' Counts upward one unit at a time; for example, if 5 cannot be made from the
                ' purchase sizes but 6 can, ItemQuantity becomes 6. If no quantity up to the
                ' prescribed amount works, ItemQuantity is left as it was.
                If CanDistribute(CInt(i), itemPurchaseSizes) Then
                    BenefitsIssuanceItem.ItemQuantity = i
                    Exit For
                End If
            Next

            ' DetermineFICount uses a return of 2 to tell a deliberate zero apart from a failed
            ' proration.
            Return prorationRuleSupplemental
        Catch ex As Exception
            Throw
        End Try


    End Function

    '****************************************************************
    ' Purpose: update batchissueresolution for HouseholdID
    ' Inputs: AgencyID, ClinicID, HouseholdID 
    ' Returns: none
    ' Notes:
    '****************************************************************
    Public Sub UpdateBatchIssueResolution(AgencyID As String, ClinicID As String, ByVal HouseholdID As String)
        'criteria
        Dim dSet As ds_uspGetParticipantsForBatch
        ' Reruns batch preprocessing for one household within the given agency and clinic, then
        ' replaces the household's batch participant rows with the processed results.
        Dim dt As Date
        Dim d As Date = Microsoft.VisualBasic.Today
        ' Inherited checks from an earlier run are cleared before the household is processed
        ' again.
        Checks.Clear()
        ' Uses the same look-ahead cutoff as GetOnsiteMembersInfo, converted to a midnight Date
        ' the same way.
        d = d.AddDays(LocalCache.BusinessRules.BatchIssuanceLdtuLookAheadDays)
        Dim dateStr As Date = CDate(d.ToString("yyyy-MM-dd HH:mm:ss"))
        Dim AuthenticationManager As New WIC.Shared.Security.AuthenticationManager()

        Dim _userId As String = AuthenticationManager.CurrentUser.UserId
        Dim participantBatch As ParticipantsForBatch = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipantsForBatchPreprocess(AgencyID, ClinicID, dateStr, 1, 20, "", _userId, 3, HouseholdID, Microsoft.VisualBasic.DateAndTime.Today, "", "")
        dt = Now

        dSet = participantBatch.MainDataSet

        With dSet.dtGetParticipantsForBatch
            Dim initialCount As Integer = .Rows.Count

            ' ProcessData and then PostProcess update the data set, so the rows written below
            ' carry their results.
            ProcessData(participantBatch.MemberIssuances, AgencyID, ClinicID)
            PostProcess(dSet.dtGetParticipantsForBatch)

            ' Deletes the household's existing batch rows before writing, so the stored rows come
            ' only from this rerun.
            ServiceAgents.Instance.ParticipantServicesAgent.DeleteParticipantForBatch(HouseholdID, Nothing)

            Dim row As ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchRow
            ' Each row of the data set's first table is written back one at a time.
            For Each row In dSet.Tables(0).Rows
                ServiceAgents.Instance.ParticipantServicesAgent().UpdateParticipantForBatch(row)
            Next

        End With
    End Sub

End Class
