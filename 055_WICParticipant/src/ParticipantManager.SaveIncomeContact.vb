' Saves a participant's income screening and spreads it across the household inside one database
' transaction. SaveIncomeContact totals the entered income into annual, weekly and monthly
' amounts, saves the contact with its income and adjunctive items, then calls the stored procedure
' dbo.uspSaveIncomeContact with different @pCode values to update household-level rows. When the
' participant has income items, household-wide adjunctive items or pending proof, each other
' household member whose agency and clinic are not "88" gets a copy of the contact and items, with
' a cert start date taken from that member's certification history and checked with IsPseudoCert.
' A member or the participant left with no adjunctive items and flagged not financially eligible
' has a certification terminated. Any exception rolls back the whole transaction, and the
' connection is closed on every path.
#Region " Imports "
Imports System.ServiceModel
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Participant.Mapping
Imports WIC.MHS.DataAccess
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Breastfeeding
Imports WIC.CaseloadMgmt
Imports WIC.Local.Cache
Imports WIC.ClinicMgmt.Local.Cache
Imports WIC.Charting
Imports WIC.Utilities
Imports System.Threading.Thread
#End Region

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region " Declarations "
#End Region

    ''' <summary>
    ''' Returns the same IncomeContact instance that was passed in, after changing it: the three
    ''' amounts are recomputed, OriginalScreenDate and CertStartDate may be set, and adjunctive
    ''' items from other members may be added to its collection. isInvokedFromCGS decides whether
    ''' CertStartDate is reset and is passed on to every TerminateCertification call.
    ''' </summary>
    Public Function SaveIncomeContact(ByVal incomeContact As IncomeContact, ByVal isInvokedFromCGS As Boolean) As IncomeContact

        Dim incomeContactOut As New IncomeContact()
        Dim anyEligibleHouseholdMember As Boolean = False
        Dim anyEligibleContactFoodItems As Boolean = False
        Dim isDataAdded As Boolean = False
        Dim anyEligibleRIQuestions As Boolean = False
        Dim copyRIQuestionItems As Boolean = False
        Dim isDataCopied As Boolean

        Dim incomeItemFreq As IncomeItem
        Dim currentIncomeItem As IncomeItem
        Dim newIncomeContact As IncomeContact
        ' Replaced for each household member by the contact loaded for that member's latest screen
        ' date, so the initial empty instance matters only if no member is processed.
        Dim dsExistingContact As New dsAdjEligibilityContact
        ' One SqlCommand is reused for every call to dbo.uspSaveIncomeContact below; each use
        ' clears its parameters first and picks the branch of the procedure with @pCode.
        Dim cmd As SqlClient.SqlCommand = Nothing
        Try
            Dim prevCertEndDate As Date
            Dim viewFreq As Integer
            ' The business rule says which period the entered amounts are in; only the values 52,
            ' TwelveMonths and 1 are handled below, and any other value leaves the amounts as the
            ' caller sent them.
            viewFreq = CInt(WebReferenceData.BusinessRules.GetBusinessRuleValue("INCOMEVIEWFREQ"))

            ' Every save, load and stored-procedure call below runs inside this transaction, so a
            ' failure anywhere rolls back the participant's records and those of every household
            ' member together.
            DBHelper.BeginTrans()

            ' Need to delete all income records added in the same screening date before adding the new ones. This fixes defect 5224
            DeleteAllExistingIncomeRecords(incomeContact.StateWicId, incomeContact.ScreenDate)

            ' Sums FrequencyAmount over all income items; with no items the sum stays 0 and every
            ' derived amount becomes 0 (unless viewFreq matches none of the handled values).
            Dim cellAmount As Decimal = 0.0
            If CBool(Not incomeContact.IncomeItems Is Nothing) Then
                Dim amountItem As IncomeItem
                For Each amountItem In incomeContact.IncomeItems
                    cellAmount += amountItem.FrequencyAmount
                Next
            End If

            ' Example: items of 100 and 50 give cellAmount 150; with viewFreq 52 the sum is taken
            ' as weekly, so annual is 7800, weekly 150 and monthly 7800 / 12 = 650.
            If viewFreq = 52 Then
                incomeContact.AnnualAmount = cellAmount * 52
                incomeContact.WeeklyAmount = cellAmount
                incomeContact.MonthlyAmount = (cellAmount * 52) / 12

            Else
                ' With the monthly view the same 150 gives annual 1800, monthly 150 and weekly
                ' 1800 / 52, about 34.62; with viewFreq 1 it is taken as annual, giving monthly
                ' 12.5 and weekly about 2.88.
                If viewFreq = TwelveMonths Then
                    incomeContact.AnnualAmount = cellAmount * 12
                    incomeContact.WeeklyAmount = (cellAmount * 12) / 52
                    incomeContact.MonthlyAmount = cellAmount
                Else
                    If viewFreq = 1 Then
                        incomeContact.AnnualAmount = cellAmount
                        incomeContact.WeeklyAmount = cellAmount / 52
                        incomeContact.MonthlyAmount = cellAmount / 12
                    End If
                End If
            End If

            ' An unset Date compares equal to Nothing, so a first screening uses its own screen
            ' date as the original one.
            If incomeContact.OriginalScreenDate = Nothing Then
                incomeContact.OriginalScreenDate = incomeContact.ScreenDate
            End If

            ' prevCertEndDate is still unset here, so the assignment below clears CertStartDate
            ' rather than copying any real date.
            prevCertEndDate = Nothing

            If Not isInvokedFromCGS Then
                Dim flag7569_FoodItemAdd As Boolean = False
                With incomeContact
                    ' The start date is kept only when the first income item already has a nonzero
                    ' LineItemId and was screened today; any other case, including no items,
                    ' clears it.
                    If .IncomeItems IsNot Nothing AndAlso .IncomeItems.Count > 0 _
                        AndAlso .IncomeItems(0).LineItemId <> 0 AndAlso .IncomeItems(0).ScreenDate = Date.Today Then
                        flag7569_FoodItemAdd = True
                    End If

                    If Not flag7569_FoodItemAdd Then    ' defect 7569
                        .CertStartDate = prevCertEndDate
                    End If
                End With
            End If

            ' The contact row is saved before its child rows are written.
            DBHelper.Save(incomeContact)


            Dim incomeContactFoodItems As IncomeItems
            incomeContactFoodItems = incomeContact.IncomeItems
            If Not incomeContactFoodItems Is Nothing Then
                Dim foodItem As IncomeItem
                ' Each income item is passed to CopyObjectAsNew and given the participant's
                ' StateWicId before saving, so the rows belong to this participant whatever id the
                ' item arrived with.
                For Each foodItem In incomeContactFoodItems
                    CopyObjectAsNew(foodItem)
                    foodItem.StateWicId = incomeContact.StateWicId
                    DBHelper.Save(foodItem)
                Next
            End If

            If Not incomeContact.IncomeContactAdjunctiveItems Is Nothing Then
                Dim incomeItemAdj As IncomeContactAdjunctiveItem
                For Each incomeItemAdj In incomeContact.IncomeContactAdjunctiveItems
                    ' Only items carrying the participant's own StateWicId are saved here; items
                    ' of other members in this collection are handled in the household loop. After
                    ' Load, an item reporting IsNew also goes through CopyObjectAsNew before Save.
                    If incomeItemAdj.StateWicId = incomeContact.StateWicId Then
                        DBHelper.Load(incomeItemAdj)
                        If incomeItemAdj.IsNew = True Then
                            CopyObjectAsNew(incomeItemAdj)
                            DBHelper.Save(incomeItemAdj)
                        Else
                            DBHelper.Save(incomeItemAdj)
                        End If
                    End If
                Next
            End If

            'add the last screen date to the admin screen
            If incomeContact.OriginalScreenDate <> Date.Today Then
                ' When the original screen date is not today it is recomputed from the participant
                ' id and both dates, and the contact is saved again so the stored row holds the
                ' new value.
                Dim originalScreenDate As Date = Me.GetOriginalScreenDate(incomeContact.StateWicId, incomeContact.ScreenDate, incomeContact.OriginalScreenDate)
                incomeContact.OriginalScreenDate = originalScreenDate
                DBHelper.Save(incomeContact)
            End If

            Dim participantMember As Member = Me.GetMember(incomeContact.StateWicId)

            ' Having any income item is enough to push the screening to the rest of the household
            ' below.
            If Not incomeContact.IncomeItems Is Nothing AndAlso incomeContact.IncomeItems.Count > 0 Then
                anyEligibleHouseholdMember = True
            End If

            Dim adjunctiveIdList As String = ""
            ' Items not marked IndividualOnly count as household-wide: they also trigger the
            ' household push, and their ids are joined with commas, e.g. ids 2 and 5 give "2,5".
            ' The list being non-empty later triggers @pCode 8.
            If Not incomeContact.IncomeContactAdjunctiveItems Is Nothing AndAlso incomeContact.IncomeContactAdjunctiveItems.Count > 0 Then
                Dim incomeItemAdj As IncomeContactAdjunctiveItem
                For Each incomeItemAdj In incomeContact.IncomeContactAdjunctiveItems
                    If incomeItemAdj.IndividualOnly = False Then
                        If anyEligibleHouseholdMember = False Then
                            anyEligibleHouseholdMember = True
                        End If

                        If adjunctiveIdList = "" Then
                            adjunctiveIdList = CStr(incomeItemAdj.AdjunctiveId)
                        Else
                            adjunctiveIdList = adjunctiveIdList & "," & CStr(incomeItemAdj.AdjunctiveId)
                        End If
                    End If
                    ' A household-wide item with AdjunctiveId 2 selects @pCode 1 instead of 2 in
                    ' the household-level call below.
                    If incomeItemAdj.IndividualOnly = False And incomeItemAdj.AdjunctiveId = 2 Then
                        If anyEligibleContactFoodItems = False Then
                            anyEligibleContactFoodItems = True
                        End If
                    End If

                    ' An individual-only item with AdjunctiveId 3 that belongs to the participant
                    ' can, for a pregnant or infant participant, push data to the household and be
                    ' copied to each member.
                    If incomeItemAdj.IndividualOnly = True And incomeItemAdj.AdjunctiveId = 3 _
                        And incomeItemAdj.StateWicId = incomeContact.StateWicId Then
                        If anyEligibleRIQuestions = False Then
                            anyEligibleRIQuestions = True
                        End If
                    End If
                Next
            End If

            cmd = New SqlClient.SqlCommand("dbo.uspSaveIncomeContact")
            cmd.CommandType = CommandType.StoredProcedure

            ' Both flags are set together: the household loop then runs, and each processed member
            ' gets a copy of the participant's AdjunctiveId 3 items.
            If (participantMember.WicStatusCode = WicStatusCode.Pregnant Or participantMember.WicStatusCode = WicStatusCode.Infant) And anyEligibleRIQuestions Then
                anyEligibleHouseholdMember = True
                copyRIQuestionItems = True
            End If

            If anyEligibleContactFoodItems Then
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar).Value = participantMember.HouseholdId
                cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 1
                ' SqlClient refuses to run a command on a connection with an open transaction
                ' unless the command is bound to it; binding it also lets the rollback in the
                ' Catch undo this call.
                If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

            Else
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar).Value = participantMember.HouseholdId
                cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 2
                If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            End If


            ' When nothing marks the screening as household-wide, @pCode 7 is sent with the
            ' participant's StateWicId once for each other household member returned.
            If Not anyEligibleHouseholdMember Then
                'if no other household members are entered then reset flag
                Dim householdItemList As HouseHoldMemberItems = GetOtherHouseHoldMembers(participantMember.StateWicId, participantMember.HouseholdId, False)
                Dim householdItem As HouseHoldMemberItem
                For Each householdItem In householdItemList
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar).Value = participantMember.StateWicId
                    cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 7
                    If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                Next
            End If
            ' Pending proof alone is also enough to push the screening to the other members.
            anyEligibleHouseholdMember = anyEligibleHouseholdMember Or incomeContact.IsPendingProof
            If anyEligibleHouseholdMember Then
                Dim householdItemList As HouseHoldMemberItems = GetOtherHouseHoldMembers(participantMember.StateWicId, participantMember.HouseholdId, False)

                Dim householdItem As HouseHoldMemberItem
                For Each householdItem In householdItemList
                    ' Members whose AgencyId or ClinicId is "88" get no copy of the contact, no
                    ' certification change and no termination.
                    If householdItem.AgencyId <> "88" And householdItem.ClinicId <> "88" Then
                        ' For a contact not already marked as copied, @pCode 6 returns a screen
                        ' date (DBNull becomes an empty string), and that member's contact for the
                        ' date is read to bring its individual-only items into this save.
                        If incomeContact.IsCopied = False Then
                            isDataAdded = False
                            isDataCopied = False

                            cmd.Parameters.Clear()
                            cmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar).Value = participantMember.StateWicId
                            cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 6
                            If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                            Dim obj As Object = DBUtil.ExecuteScalar(cmd, DBHelper.DatabaseConnection)
                            Dim maxScreenDate As String
                            If Not IsDBNull(obj) Then
                                maxScreenDate = obj.ToString()
                            Else
                                maxScreenDate = ""
                            End If

                            If maxScreenDate <> "" Then
                                dsExistingContact = GetAdjEligContactByStateWicIDandScreenDate(householdItem.StateWicId, CDate(maxScreenDate))

                                If dsExistingContact IsNot Nothing AndAlso dsExistingContact.Tables IsNot Nothing _
                                    AndAlso dsExistingContact.Tables.Count > 0 Then
                                    Dim adjItemRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow
                                    For Each adjItemRow In dsExistingContact.INCOMECONTACTADJUNCTIVEITEM
                                        ' Each individual-only item of the member is added to the
                                        ' participant's collection unless one with the same member
                                        ' id, AdjunctiveId and IndividualOnly flag is already
                                        ' there; added items keep the member's StateWicId with
                                        ' today's screen date, so the member loop below saves them
                                        ' under that member.
                                        If adjItemRow.INDIVIDUALONLY = "Y" Then
                                            Dim adjFilters As New Filters
                                            adjFilters.Add(New Filter("StatewicId", OperatorType.Equal, householdItem.StateWicId), DRALENIA.BPDS.DataAccess.ComparerType.Equal)
                                            adjFilters.Add(New Filter("AdjunctiveId", OperatorType.Equal, adjItemRow.ADJUNCTIVEID), DRALENIA.BPDS.DataAccess.ComparerType.Equal)
                                            adjFilters.Add(New Filter("INDIVIDUALONLY", OperatorType.Equal, True), DRALENIA.BPDS.DataAccess.ComparerType.Equal)
                                            If incomeContact.IncomeContactAdjunctiveItems IsNot Nothing Then
                                                If Not (incomeContact.IncomeContactAdjunctiveItems.Contains(adjFilters)) Then
                                                    Dim newIncomeItemAdj As New IncomeContactAdjunctiveItem
                                                    newIncomeItemAdj.StateWicId = adjItemRow.STATEWICID
                                                    newIncomeItemAdj.ScreenDate = Date.Today
                                                    newIncomeItemAdj.AdjunctiveId = adjItemRow.ADJUNCTIVEID
                                                    newIncomeItemAdj.ProofCode = adjItemRow.PROOFCODE
                                                    newIncomeItemAdj.IndividualOnly = WIC.Common.Utilities.ConvertStringToBoolean(adjItemRow.INDIVIDUALONLY)

                                                    incomeContact.IncomeContactAdjunctiveItems.Add(newIncomeItemAdj)
                                                    isDataAdded = True
                                                End If
                                            Else
                                                Dim newIncomeItemAdj As New IncomeContactAdjunctiveItem
                                                newIncomeItemAdj.StateWicId = adjItemRow.STATEWICID
                                                newIncomeItemAdj.ScreenDate = Date.Today
                                                newIncomeItemAdj.IndividualOnly = WIC.Common.Utilities.ConvertStringToBoolean(adjItemRow.INDIVIDUALONLY)
                                                newIncomeItemAdj.AdjunctiveId = adjItemRow.ADJUNCTIVEID
                                                newIncomeItemAdj.ProofCode = adjItemRow.PROOFCODE
                                                isDataAdded = True
                                                ' With no collection on the contact a new one is
                                                ' created here; items added now stay in
                                                ' incomeContact and are seen again for every later
                                                ' member.
                                                incomeContact.IncomeContactAdjunctiveItems = New IncomeContactAdjunctiveItems
                                                incomeContact.IncomeContactAdjunctiveItems.Add(newIncomeItemAdj)
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                        End If

                        If (anyEligibleHouseholdMember Or isDataAdded) Then
                            Dim cert As New Certification
                            Dim prevCert As New Certification
                            Dim filters1 As New Filters
                            Dim certs As New Certifications
                            Dim certs1 As New Certifications
                            Dim isPseudoAssignNeeded As Boolean

                            ' Finds the member's certification with the latest EffectiveDate. When
                            ' there are several, the second-latest among those sharing its
                            ' StartDate becomes prevCert; e.g. effective dates March, February and
                            ' January where March and February share a StartDate give prevCert =
                            ' the February row.
                            filters1 = New Filters()
                            filters1.Add(New Filter("StateWicId", OperatorType.Equal, householdItem.StateWicId), ComparerType.Equal)
                            DBHelper.Search(CertificationMapping.GetMappings, certs, filters1)
                            certs.Sort("EffectiveDate", SortDirection.Descending)
                            If certs.Count > 0 Then
                                cert = certs(0)
                                If certs.Count > 1 Then
                                    filters1 = New Filters()
                                    filters1.Add(New Filter("StateWicId", OperatorType.Equal, householdItem.StateWicId), ComparerType.Equal)
                                    filters1.Add(New Filter("StartDate", OperatorType.Equal, cert.StartDate), ComparerType.Equal)
                                    certs1 = certs.Search(filters1)
                                    certs1.Sort("EffectiveDate", SortDirection.Descending)
                                    If certs1.Count > 1 Then
                                        prevCert = certs1(1)
                                    End If
                                End If
                            End If

                            ' Derives the member's CertStartDate: an open certification (no
                            ' EndDate and no IneligibleDate) gives its StartDate; an invalid one,
                            ' a pseudo one, or one effective before today gives an unset date; one
                            ' effective today gives its StartDate. One effective after today
                            ' leaves the date unset.
                            prevCertEndDate = Nothing
                            isPseudoAssignNeeded = True
                            If Not cert Is Nothing AndAlso (cert.EndDate = Nothing And cert.IneligibleDate = Nothing) Then
                                isPseudoAssignNeeded = False
                            End If
                            If cert.IsValid = False Then
                                prevCertEndDate = Nothing
                            Else
                                If isPseudoAssignNeeded = True Then
                                    If IsPseudoCert(cert, prevCert, True) Then
                                        prevCertEndDate = Nothing
                                    Else
                                        If cert.IsValid Then
                                            If cert.EffectiveDate = Today Then
                                                prevCertEndDate = cert.StartDate
                                            Else
                                                ' When EffectiveDate is later than today, nothing is
                                                ' assigned. prevCertEndDate then keeps the Nothing
                                                ' set for this household member above.
                                                If cert.EffectiveDate < Today Then
                                                    prevCertEndDate = Nothing
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    prevCertEndDate = cert.StartDate
                                End If
                            End If

                            ' The member's income records for this screen date are cleared first;
                            ' an existing contact for that date is reused, otherwise a new one is
                            ' made, and it is then dated today with the participant's size and
                            ' amounts.
                            DeleteAllExistingIncomeRecords(householdItem.StateWicId, incomeContact.ScreenDate)
                            newIncomeContact = GetIncomeContactByDate(householdItem.StateWicId, incomeContact.ScreenDate)
                            If newIncomeContact Is Nothing Then
                                newIncomeContact = New IncomeContact
                            End If
                            newIncomeContact.StateWicId = householdItem.StateWicId
                            newIncomeContact.ScreenDate = Today
                            newIncomeContact.CertStartDate = prevCertEndDate
                            newIncomeContact.HouseholdSize = incomeContact.HouseholdSize
                            newIncomeContact.AnnualAmount = incomeContact.AnnualAmount
                            newIncomeContact.WeeklyAmount = incomeContact.WeeklyAmount
                            newIncomeContact.MonthlyAmount = incomeContact.MonthlyAmount
                            newIncomeContact.OriginalScreenDate = incomeContact.OriginalScreenDate
                            newIncomeContact.IsPendingProof = incomeContact.IsPendingProof

                            DBHelper.Save(newIncomeContact)


                            ' Makes sure the collection exists, so the Add calls below can run
                            ' even when the loaded contact had no items.
                            If newIncomeContact.IncomeContactAdjunctiveItems Is Nothing Then
                                newIncomeContact.IncomeContactAdjunctiveItems = New IncomeContactAdjunctiveItems
                            End If

                            Dim incomeItemAdj As IncomeContactAdjunctiveItem
                            If Not incomeContact.IncomeContactAdjunctiveItems Is Nothing Then
                                ' Items that already belong to this member are saved and attached
                                ' to the member's contact, depending on IsNew after Load in the
                                ' same way as the participant's items.
                                For Each incomeItemAdj In incomeContact.IncomeContactAdjunctiveItems
                                    If incomeItemAdj.StateWicId = newIncomeContact.StateWicId Then
                                        DBHelper.Load(incomeItemAdj)
                                        If incomeItemAdj.IsNew = True Then
                                            CopyObjectAsNew(incomeItemAdj)
                                            DBHelper.Save(incomeItemAdj)
                                        Else
                                            DBHelper.Save(incomeItemAdj)
                                        End If
                                        newIncomeContact.IncomeContactAdjunctiveItems.Add(incomeItemAdj)
                                    End If

                                    ' Household-level items are copied into a new object for
                                    ' the member, so the items held in incomeContact's
                                    ' collection keep the participant's StateWicId. The
                                    ' AdjunctiveId 3 block below only matches items that are
                                    ' individual-only.
                                    If incomeItemAdj.StateWicId <> newIncomeContact.StateWicId And incomeItemAdj.IndividualOnly = False Then
                                        Dim memberItemAdj As New IncomeContactAdjunctiveItem
                                        memberItemAdj.StateWicId = newIncomeContact.StateWicId
                                        memberItemAdj.ScreenDate = incomeItemAdj.ScreenDate
                                        memberItemAdj.AdjunctiveId = incomeItemAdj.AdjunctiveId
                                        memberItemAdj.ProofCode = incomeItemAdj.ProofCode
                                        memberItemAdj.IndividualOnly = incomeItemAdj.IndividualOnly
                                        ' Household-wide items of another owner are rebuilt for
                                        ' this member and put through CopyObjectAsNew, then
                                        ' loaded; they are saved under the member's own StateWicId
                                        ' and attached to the member's contact.
                                        CopyObjectAsNew(memberItemAdj)
                                        DBHelper.Load(memberItemAdj)
                                        If memberItemAdj.IsNew = True Then
                                            CopyObjectAsNew(memberItemAdj)
                                            DBHelper.Save(memberItemAdj)
                                        Else
                                            DBHelper.Save(memberItemAdj)
                                        End If
                                        newIncomeContact.IncomeContactAdjunctiveItems.Add(memberItemAdj)
                                    End If

                                    ' Runs only when copyRIQuestionItems was set for a pregnant or
                                    ' infant participant; the participant's individual-only
                                    ' AdjunctiveId 3 items are copied to the member in the same
                                    ' way.
                                    If copyRIQuestionItems And incomeItemAdj.StateWicId <> newIncomeContact.StateWicId _
                                        And incomeItemAdj.AdjunctiveId = 3 And incomeItemAdj.IndividualOnly = True Then
                                        Dim memberItemAdj As New IncomeContactAdjunctiveItem
                                        memberItemAdj.StateWicId = newIncomeContact.StateWicId
                                        memberItemAdj.ScreenDate = incomeItemAdj.ScreenDate
                                        memberItemAdj.AdjunctiveId = incomeItemAdj.AdjunctiveId
                                        memberItemAdj.ProofCode = incomeItemAdj.ProofCode
                                        memberItemAdj.IndividualOnly = incomeItemAdj.IndividualOnly
                                        CopyObjectAsNew(memberItemAdj)
                                        DBHelper.Load(memberItemAdj)
                                        If memberItemAdj.IsNew = True Then
                                            CopyObjectAsNew(memberItemAdj)
                                            DBHelper.Save(memberItemAdj)
                                        Else
                                            DBHelper.Save(memberItemAdj)
                                        End If
                                        newIncomeContact.IncomeContactAdjunctiveItems.Add(memberItemAdj)
                                    End If
                                Next
                            End If

                            ' For a pregnant or infant participant each processed member triggers
                            ' @pCode 3 when such AdjunctiveId 3 items exist and @pCode 4
                            ' otherwise, always with the participant's StateWicId.
                            If participantMember.WicStatusCode = WicStatusCode.Pregnant Or participantMember.WicStatusCode = WicStatusCode.Infant Then
                                If anyEligibleRIQuestions Then
                                    cmd.Parameters.Clear()
                                    cmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar).Value = participantMember.StateWicId
                                    cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 3
                                    If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                                Else
                                    cmd.Parameters.Clear()
                                    cmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar).Value = participantMember.StateWicId
                                    cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 4
                                    If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                                End If
                            End If

                            ' Each of the participant's income items is written again as a new row
                            ' for the member, dated with the member contact's screen date (today);
                            ' when any were copied, the member contact is saved a second time.
                            If Not incomeContact.IncomeItems Is Nothing AndAlso incomeContact.IncomeItems.Count > 0 Then

                                Dim sourceItem As IncomeItem
                                For Each sourceItem In incomeContact.IncomeItems
                                    incomeItemFreq = New IncomeItem

                                    With incomeItemFreq
                                        .StateWicId = newIncomeContact.StateWicId
                                        .ScreenDate = newIncomeContact.ScreenDate
                                        .FrequencyCode = sourceItem.FrequencyCode
                                        .Amount = sourceItem.Amount
                                        .ProofOfIncome = sourceItem.ProofOfIncome
                                        .HoursPerWeek = sourceItem.HoursPerWeek
                                        .Duration = sourceItem.Duration
                                    End With
                                    DBHelper.Save(incomeItemFreq)
                                Next
                                newIncomeContact.HouseholdSize = incomeContact.HouseholdSize
                                newIncomeContact.AnnualAmount = incomeContact.AnnualAmount
                                newIncomeContact.WeeklyAmount = incomeContact.WeeklyAmount
                                newIncomeContact.MonthlyAmount = incomeContact.MonthlyAmount
                                newIncomeContact.OriginalScreenDate = incomeContact.OriginalScreenDate
                                newIncomeContact.IsPendingProof = incomeContact.IsPendingProof
                                isDataCopied = True
                            End If
                            If isDataCopied Then
                                DBHelper.Save(newIncomeContact)
                            End If

                            ' A member left with no adjunctive items, not pending proof, with an
                            ' eligibility amount present and not financially eligible has a
                            ' certification ended now with code "3"; the pending one takes
                            ' priority over the current one, and a member with neither is left
                            ' alone.
                            If newIncomeContact.IncomeContactAdjunctiveItems Is Nothing OrElse newIncomeContact.IncomeContactAdjunctiveItems.Count = 0 Then
                                If Not incomeContact.IsPendingProof Then
                                    If Not incomeContact.IncomeEligibilityAmount Is Nothing AndAlso incomeContact.IsFinanciallyEligibile = False Then
                                        Dim householdMember As New Member
                                        householdMember.StateWicId = householdItem.StateWicId
                                        DBHelper.Load(householdMember)

                                        If householdMember.PendingCertificationId > 0 Then
                                            Me.TerminateCertification(householdMember.PendingCertificationId, Now, "3", isInvokedFromCGS)
                                        ElseIf householdMember.CertificationId > 0 Then
                                            Me.TerminateCertification(householdMember.CertificationId, Now, "3", isInvokedFromCGS)
                                        End If

                                        householdMember = Nothing
                                    End If

                                End If
                            End If
                        End If
                    End If
                Next
            End If

            ' With no income items at all, @pCode 5 is sent for the household together with the
            ' screen date.
            If incomeContact.IncomeItems Is Nothing OrElse incomeContact.IncomeItems.Count = 0 Then
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar).Value = participantMember.HouseholdId
                cmd.Parameters.Add("@pScreenDate", SqlDbType.DateTime).Value = incomeContact.ScreenDate
                cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 5
                If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            End If

            ' The same termination rule is applied to the participant, using the member record
            ' loaded before the household loop.
            If incomeContact.IncomeContactAdjunctiveItems Is Nothing OrElse incomeContact.IncomeContactAdjunctiveItems.Count = 0 Then
                If Not incomeContact.IsPendingProof Then
                    If Not incomeContact.IncomeEligibilityAmount Is Nothing AndAlso incomeContact.IsFinanciallyEligibile = False Then
                        If participantMember.PendingCertificationId > 0 Then
                            Me.TerminateCertification(participantMember.PendingCertificationId, Now, "3", isInvokedFromCGS)
                        ElseIf participantMember.CertificationId > 0 Then
                            Me.TerminateCertification(participantMember.CertificationId, Now, "3", isInvokedFromCGS)
                        End If
                        participantMember = Nothing
                    End If

                End If
            End If

            ' @pCode 8 runs only when at least one household-wide adjunctive item was found
            ' earlier.
            If adjunctiveIdList.Trim.Length > 0 Then
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar).Value = participantMember.HouseholdId
                cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 8
                If DBHelper.inTransaction Then cmd.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            End If

            ' Commits only after every member has been processed, so the household is never left
            ' partly updated.
            DBHelper.CommitTrans()

        Catch ex As Exception
            ' The rollback undoes every save and stored-procedure call since BeginTrans, and Throw
            ' without an argument passes the original exception on unchanged.
            DBHelper.RollbackTrans()
            Throw
        Finally
            incomeContactOut = Nothing
            currentIncomeItem = Nothing
            ' Runs after both commit and rollback, so the connection is released on success and on
            ' failure.
            DBUtil.Close(DBHelper)
        End Try

        Return incomeContact
    End Function
    ''' <summary>
    ''' Returns True only when PrevCert has the same StartDate as Cert, ends on Cert's
    ''' EffectiveDate, and took effect no later than Cert; with bCreatedToday (SaveIncomeContact
    ''' passes True) both of those dates must also be today. Example: PrevCert start 1 Jan,
    ''' effective 1 Jan, ending today, with Cert start 1 Jan, effective today, gives True; if both
    ''' dates were yesterday it gives False. A PrevCert of Nothing gives False.
    ''' </summary>
    Private Function IsPseudoCert(ByVal Cert As Certification, ByVal PrevCert As Certification, ByVal bCreatedToday As Boolean) As Boolean
        Try
            If PrevCert Is Nothing Then
                Return False
            End If
            If PrevCert.StartDate = Cert.StartDate AndAlso PrevCert.EndDate = Cert.EffectiveDate AndAlso PrevCert.EffectiveDate <= Cert.EffectiveDate Then
                If bCreatedToday = True Then  ' Changes for TFS ID 218324
                    If PrevCert.EndDate = Today AndAlso Cert.EffectiveDate = Today Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any exception from the comparisons is raised again to the caller.
            Throw ex
        End Try
    End Function

End Class
