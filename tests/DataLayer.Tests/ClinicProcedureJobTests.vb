Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' The participant/clinic side's procedures: P6 printing the waiting list's queued activation notices
''' (uspSaveMembers), F1's peer counselor referral (uspPeerCounselorReferralItemsSave) and a nutrition assessment
''' contact's Copy Answer (uspNutritionAssessmentGetPreviousAnswers), P12's receipt confirmation of a batch-issued set
''' (uspUpdateBatchIssueDetail) and F5's EBT issuance tying its issuance numbers to the saved sets
''' (uspUpdateEBTIssuanceCrossRef).
''' </summary>
Public Class ClinicProcedureJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' ExecuteScalar gives Nothing when no row matches and DBNull for a NULL column; both become an
    ''' empty string, so assertions compare plain text.
    ''' </summary>
    Private Function Scalar(sql As String) As String
        Dim value = mServer.NewHelper().ExecuteScalar(sql)
        Return If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
    End Function

    <Fact>
    Public Sub PrintingTheQueuedActivationNoticesUnqueuesThem()
        AddHousehold("10055001")
        AddMember("20055001", "10055001", "Ann", Today.AddYears(-30), "P")
        Dim agent = Instance.ParticipantServicesAgent()
        Dim entry As New WaitingList
        entry.StateWicId = "20055001" : entry.AddedDate = Date.Now : entry.Priority = "1" : entry.HasVocdocument = False
        entry.ModifyUserId = ApplicationManager.CurrentStaffMember.Identity.Name
        ' After this save and the delete with True below, the activation list holds one item, and
        ' that queued notice is what SaveMembers must clear.
        agent.SaveWaitingList(entry)
        ' The delete is keyed on the AddedDate read back from the stored list, not on the value
        ' set in memory above.
        agent.DeleteWaitingList("20055001", agent.GetWaitingListItems()(0).AddedDate, True)
        Assert.Equal(1, agent.GetWaitingListActivationListItems(String.Empty).Count)

        agent.SaveMembers()

        ' Printing empties the activation list and leaves the member's queued flag at N.
        Assert.Equal(0, agent.GetWaitingListActivationListItems(String.Empty).Count)
        Assert.Equal("N", Scalar("SELECT REINSTATENOTICEQUEUED FROM MEMBER WHERE STATEWICID = '20055001'"))
    End Sub

    ''' <summary>As frmPeerCounselorReferral builds the referral it saves (add: no original date; edit: the old one).</summary>
    Private Shared Function Referral(wicId As String, originalDate As Date, referralDate As Date, ParamArray reasons() As String) As PeerCounselorReferral
        ' The original date goes in first and is copied into the original keys before the new date
        ' replaces it. For an add, Nothing gives Date.MinValue as the original key; for an edit,
        ' the original key is the old date.
        Dim r As New PeerCounselorReferral
        r.ReferralDate = originalDate
        r.ModifyUserId = WIC.Common.Utilities.GetModifyUserID
        WIC.Common.modDBHelper.CopyCurrentKeysToOriginalKeys(r)
        r.ReferralDate = referralDate
        For Each reason In reasons
            Dim item As New PeerCounselorReferralItem
            ' Each item carries the new referral date and one reason id. The member id on the
            ' referral itself is set only after the items are built.
            item.StateWicId = wicId : item.ReferralDate = referralDate : item.RefDictExternalID = reason
            r.PeerCounselorReferralItems.Add(item)
        Next
        r.StateWicId = wicId
        Return r
    End Function

    <Fact>
    Public Sub APeerCounselorReferralIsSavedWithItsReasonsAndAnEditReplacesIt()
        AddHousehold("10055002")
        AddMember("20055002", "10055002", "Bea", Today.AddYears(-25), "P")
        Dim agent = Instance.ParticipantServicesAgent()
        ' A fixed date is used so the edit below can pass it back as the original key.
        Dim first As New Date(2026, 11, 2)

        agent.SavePeerCounselorReferral(Referral("20055002", Nothing, first, "1", "2"))
        Dim saved = agent.GetPeerCounselorReferrals("20055002")
        Assert.Equal(1, saved.Count)
        Assert.Equal(first, saved(0).ReferralDate.Date)
        ' Reason ids are trimmed and sorted, so stored padding and item order don't affect the
        ' comparison.
        Assert.Equal({"1", "2"}, saved(0).PeerCounselorReferralItems.Cast(Of PeerCounselorReferralItem)().Select(Function(i) i.RefDictExternalID.Trim()).OrderBy(Function(x) x))

        ' Editing with the first date as the original key still leaves one referral, now dated a
        ' week later and holding only reason 2.
        agent.SavePeerCounselorReferral(Referral("20055002", first, first.AddDays(7), "2"))
        saved = agent.GetPeerCounselorReferrals("20055002")
        Assert.Equal(1, saved.Count)
        Assert.Equal(first.AddDays(7), saved(0).ReferralDate.Date)
        Assert.Equal({"2"}, saved(0).PeerCounselorReferralItems.Cast(Of PeerCounselorReferralItem)().Select(Function(i) i.RefDictExternalID.Trim()))
    End Sub

    <Fact>
    Public Sub CopyAnswerOffersTheHouseholdsEarlierShortAnswersToThatQuestion()
        AddHousehold("10055003")
        AddMember("20055003", "10055003", "Cy", Today.AddYears(-3), "C")
        AddMember("20055004", "10055003", "Di", Today.AddYears(-2), "C")
        AddHousehold("10055004")
        AddMember("20055005", "10055004", "Ed", Today.AddYears(-2), "C")
        ' These rows create two text-answer questions, 55011 and 55012, both in interview 5501.
        Exec("INSERT INTO InterviewQuestion (InterviewID, InterviewQuestionID, AnswerType, InterviewTextID) VALUES (5501, 55011, 'T', 5501)")
        Exec("INSERT INTO InterviewQuestion (InterviewID, InterviewQuestionID, AnswerType, InterviewTextID) VALUES (5501, 55012, 'T', 5502)")
        Dim n = 0
        ' Traced against the call below (household 10055003, member 20055004, today, interview
        ' 5501), three answers are left out. These are member 20055004's own answer from today,
        ' the answer from household 10055004, and the answer to question 55012. Only member
        ' 20055003's answer to 55011 remains.
        For Each a In {New With {.Wic = "20055003", .Day = Today.AddDays(-20), .Q = 55011, .Text = "Water from the tap"},
                       New With {.Wic = "20055003", .Day = Today.AddDays(-20), .Q = 55012, .Text = "Twice a day"},
                       New With {.Wic = "20055004", .Day = Today, .Q = 55011, .Text = "Bottled water"},
                       New With {.Wic = "20055005", .Day = Today.AddDays(-5), .Q = 55011, .Text = "Well water"}}
            n += 1
            ' n runs from 1 to 4, so the contact, its short answer and its item share the id 5500
            ' + n (5501 to 5504), and the item's {0} points at both.
            Exec("INSERT INTO NutritionAssessmentContact (NutritionAssessmentContactID, StateWICID, ContactDate, RFAssigned) VALUES ({0}, '{1}', '{2:yyyy-MM-dd}', 'N')", 5500 + n, a.Wic, a.Day)
            Exec("INSERT INTO InterviewShortAnswer (InterviewShortAnswerID, Description) VALUES ({0}, '{1}')", 5500 + n, a.Text)
            Exec("INSERT INTO NutritionAssessmentContactItem (NutritionAssessmentContactItemID, NutritionAssessmentContactID, InterviewAgencyID, InterviewID, InterviewQuestionID, InterviewShortAnswerID) VALUES ({0}, {0}, 1, 5501, {1}, {0})", 5500 + n, a.Q)
        Next

        Dim answers = Instance.ParticipantServicesAgent().GetPreviousNutritionAssessmentAnswers("10055003", "20055004", Today, 5501)

        Assert.Equal({"Water from the tap"}, answers.Cast(Of WIC.Common.InterviewShortAnswer)().Select(Function(a) a.Description))
    End Sub

    <Fact>
    Public Sub ACategoryChangedInTheCertificationScriptIsKeptOnTheMemberWithHerChildOrWomanRows()
        AddHousehold("10055005")
        AddMember("20055006", "10055005", "Flo", Today.AddYears(-2), "P")
        AddMember("20055007", "10055005", "Gia", Today.AddYears(-24), "P")
        Dim agent = Instance.ParticipantServicesAgent()

        agent.CreateChildOrWoman("C", "20055006", Today.AddYears(-2), "F", "", "")
        agent.CreateChildOrWoman("B", "20055007", Today.AddYears(-24), "F", "Gia", "Lee")

        ' The inner join to CHILD returns no row if no child row was created, and Scalar's empty
        ' string would then fail the check. "C|N" shows the status together with a smoking flag of
        ' N.
        Assert.Equal("C|N", Scalar("SELECT m.WICSTATUS || '|' || IFNULL(c.HOUSEHOLDSMOKING, '') FROM MEMBER m JOIN CHILD c ON c.STATEWICID = m.STATEWICID WHERE m.STATEWICID = '20055006'"))
        ' This expects status B with exactly one WOMAN row, one PREGNANCY row and one POSTPARTUM
        ' row for the member.
        Assert.Equal("B|1|1|1", Scalar("SELECT WICSTATUS || '|' || (SELECT COUNT(*) FROM WOMAN WHERE STATEWICID = '20055007') || '|' || (SELECT COUNT(*) FROM PREGNANCY WHERE STATEWICID = '20055007') || '|' || (SELECT COUNT(*) FROM POSTPARTUM WHERE STATEWICID = '20055007') FROM MEMBER WHERE STATEWICID = '20055007'"))
    End Sub

    <Fact>
    Public Sub TheReceiptOfABatchIssuedSetIsScannedConfirmedAndForgotten()
        ' The detail row starts with only its two keys.
        Exec("INSERT INTO BatchIssueDetail (BatchIssueID, FoodInstrumentSetID) VALUES (5501, 5501)")
        Dim agent = Instance.FoodInstrumentServiceAgent()
        Dim scanned As New Date(2026, 12, 1, 10, 30, 0)

        ' After the S call and the C call, the scan time and the received date are both stored;
        ' the D call below then clears AddedDttm but leaves ReceivedDate.
        agent.UpdateBatchIssueDetail(5501, 5501, "clinic1", "S", Nothing, scanned)
        agent.UpdateBatchIssueDetail(5501, 5501, "clinic1", "C", New Date(2026, 12, 3), Nothing)
        ' substr cuts the stored text to the minute and to the day, so seconds and time parts
        ' don't matter. IFNULL in the next query turns the cleared column into an empty field.
        Assert.Equal("2026-12-01 10:30|2026-12-03", Scalar("SELECT substr(AddedDttm, 1, 16) || '|' || substr(ReceivedDate, 1, 10) FROM BatchIssueDetail WHERE BatchIssueID = 5501"))

        agent.UpdateBatchIssueDetail(5501, 5501, "clinic1", "D", Nothing, Nothing)
        Assert.Equal("|2026-12-03", Scalar("SELECT IFNULL(AddedDttm, '') || '|' || substr(ReceivedDate, 1, 10) FROM BatchIssueDetail WHERE BatchIssueID = 5501"))
    End Sub

    <Fact>
    Public Sub AddBenefitsToTheNewHouseholdFindsTheItemsRecoveredByItsHouseholdChange()
        For Each d In {New With {.Id = 1, .Fi = 5501, .Type = "3", .Change = 5501, .Qty = 2},
                       New With {.Id = 2, .Fi = 5502, .Type = "3", .Change = 5501, .Qty = 1},
                       New With {.Id = 3, .Fi = 5501, .Type = "1", .Change = 0, .Qty = 4},
                       New With {.Id = 4, .Fi = 5503, .Type = "3", .Change = 5502, .Qty = 3}}
            Exec("INSERT INTO FOODINSTRUMENTITEMDETAIL (DETAILITEMID, FOODINSTRUMENTID, FOODCATEGORYCD, FOODSUBCATEGORYCD, DISTRIBUTIONITEMID, ITEMQUANTITY, TRANSACTIONTYPEID, HOUSEHOLDCHANGEEBTID, FOODINSTRUMENTSETID) VALUES ({0}, {1}, '02', '001', 1, {2}, '{3}', {4}, 5501)", d.Id, d.Fi, d.Qty, d.Type, d.Change)
        Next

        Dim rows = New ParticipantManager().GetFoodInstrumentItemDetails("5501", "3").Tables(0).Rows

        ' All four rows belong to set 5501. Rows 1 and 2 have transaction type 3 and household
        ' change 5501, row 3 is type 1, and row 4 has change 5502. Only instrument 5501 with
        ' quantity 2 and instrument 5502 with quantity 1 come back, in that order.
        Assert.Equal({"5501:2", "5502:1"}, rows.Cast(Of DataRow)().Select(Function(r) r("FoodInstrumentId").ToString() & ":" & CInt(r("ItemQuantity"))))
        Assert.Equal("02", rows(0)("FoodCategoryCd").ToString())
    End Sub

    <Fact>
    Public Sub AnEbtIssuanceNumberIsTiedToTheSetSavedForIt()
        ' The insert leaves EBTISSUANCENBR to the table, and MAX then reads back the number it
        ' received.
        Exec("INSERT INTO EBTISSUANCECROSSREF (FOODINSTRUMENTSETID, CREATEUSERID) VALUES (0, 'setup')")
        Dim number = CInt(Scalar("SELECT MAX(EBTISSUANCENBR) FROM EBTISSUANCECROSSREF"))
        Dim agent = Instance.FoodInstrumentServiceAgent()
        ' The placeholder row is taken as the first incomplete entry for that number; giving it
        ' set 5502 and saving completes it.
        Dim incomplete = agent.GetIncompleteEBTIssuanceCrossrefs(number.ToString())
        incomplete(0).FoodInstrumentSetId = 5502

        agent.SaveEBTIssuanceCrossrefs(incomplete)

        Assert.Equal("5502", Scalar("SELECT FOODINSTRUMENTSETID FROM EBTISSUANCECROSSREF WHERE EBTISSUANCENBR = " & number))
    End Sub

End Class
