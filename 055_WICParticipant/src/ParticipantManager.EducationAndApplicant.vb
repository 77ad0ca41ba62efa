' Partial ParticipantManager methods that read lookup and participant data and write education
' contacts, goals and new applicants through the shared DBHelper. Most read methods build a
' Filters set, call DBHelper.Search with a mapping, and in Finally close the connection only when
' no transaction is open, so a caller's transaction keeps its connection. The education and goal
' saves turn the business object into a DataSet, pass its XML with row and column patterns to a
' stored procedure, then copy current keys into the original keys. SaveApplicant and
' InsertApplicant write the household, the member and the status-specific woman, pregnancy,
' postpartum or child rows inside one transaction, committing at the end of the try block.
#Region " Imports "

Imports WIC.Breastfeeding
Imports WIC.CaseloadMgmt
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports WIC.Common
Imports WIC.PrineTix
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports WIC.Common.Mapping
Imports WIC.Common.Enums
Imports WIC.Participant.Mapping
Imports cUtility = WIC.Common.Utilities
Imports WIC.Charting
Imports WIC.Common.EventLogging

#End Region

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase


    ''' <summary>
    ''' Returns the certification's risk factor list items, each carrying the same RiskFactors
    ''' collection. A certificationId of 0 throws before any query runs.
    ''' </summary>
    Public Function GetCertRiskFactorsListItems(ByVal certificationId As Integer) As CertRiskFactorListItems

        Dim certRiskFactor As CertRiskFactorListItem
        Dim certRiskFactors As New CertRiskFactorListItems
        Dim filters As Filters
        Dim riskFactors As New RiskFactorListItems

        filters = New Filters

        Try

            If certificationId = 0 Then
                Throw New Exception("CertificationId is required. Operation cancelled.")
            End If

            ' This one Filters object feeds both searches below, so the risk factor search is also
            ' restricted by CertificationId.
            filters.Add(New Filter("CertificationId", OperatorType.Equal, certificationId), ComparerType.And)

            DBHelper.Search(CertRiskFactorListItemMapping.GetMappings, certRiskFactors, filters)
            DBHelper.Search(RiskFactorListItemMapping.GetMappings, riskFactors, filters)

            'link riskfactors to certrisklistfactors because there is no FK
            For Each certRiskFactor In certRiskFactors
                ' Every item gets a reference to the same collection object, so a change made
                ' through one item's RiskFactors is seen by all the others.
                certRiskFactor.RiskFactors = riskFactors
            Next

        Catch ex As Exception
            Throw
        Finally
            riskFactors = Nothing
            filters = Nothing
            certRiskFactor = Nothing
            ' The connection is closed only when no transaction is open; closing it
            ' mid-transaction would break the caller's later statements.
            If Not Me.DBHelper.inTransaction AndAlso _
                Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return certRiskFactors

    End Function

    ''' <summary>
    ''' Saves the education contact and its education items.
    ''' </summary>
    ''' <param name="educationContact">The contact to be saved.</param>
    Public Function SaveEducationContact(ByVal educationContact As EducationContact, ByVal typeCode As String) As EducationContact

        ' A Nothing contact skips all database work and is returned as Nothing.
        If educationContact IsNot Nothing Then
            Try
                Dim contactXml As String = Nothing
                Dim contactColumns As String
                Dim itemXml As String = Nothing
                Dim contactRowElement As String = Nothing
                Dim itemRowElement As String = Nothing
                Dim itemColumns As String
                'add any fields here that should not be updated
                contactColumns = "StateWicId,ContactDate,CertStartDate,ContactMethod,ContactType,WICStatus,Refused,NoShow"
                ' The item list repeats the contact's key columns and adds TopicCd.
                itemColumns = "StateWicId,ContactDate,CertStartDate,ContactMethod,ContactType,TopicCd"


                'translate the business object to xml
                Using ds As DataSet = WIC.Common.ObjectTranslator.toDataSet(educationContact, GetType(EducationContacts), GetType(EducationContact))
                    contactXml = ds.GetXml
                    ' The row pattern is a path built from the DataSet and first-table names; a
                    ' DataSet named A whose first table is B yields "/A/B". Only Tables(0) is
                    ' used.
                    contactRowElement = "/" & ds.DataSetName & "/" & ds.Tables(0).TableName
                End Using

                ' Items are translated into their own DataSet, giving the procedure a second XML
                ' document and row pattern alongside the contact's.
                Using ds As DataSet = WIC.Common.ObjectTranslator.toDataSet(educationContact.EducationContactItems, GetType(EducationContactItems), GetType(EducationContactItem))
                    itemXml = ds.GetXml
                    itemRowElement = "/" & ds.DataSetName & "/" & ds.Tables(0).TableName
                End Using


                'now call the proc
                Using cmd As New SqlClient.SqlCommand("dbo.uspEducationContactItemsSave")
                    cmd.CommandType = CommandType.StoredProcedure

                    AddParameter(cmd, "@pModifyUserID", educationContact.ModifyUserId)

                    Try
                        ' @pOriginalDate carries ContactDate as it was before edits. If reading it
                        ' or the CDate conversion fails, the parameter is left off the command
                        ' instead of failing the save.
                        AddParameter(cmd, "@pOriginalDate", CDate(WIC.Common.Utilities.GetOriginalValue(educationContact, "ContactDate")))
                    Catch ex As Exception
                        'hide errors
                    End Try

                    AddParameter(cmd, "@pContactXml", contactXml)
                    AddParameter(cmd, "@pContactRowPattern", contactRowElement)
                    ' Each column set is sent twice: once as a column list and once as typed
                    ' declarations, both derived from the business type and the column string
                    ' above.
                    AddParameter(cmd, "@pContactColumnPattern", DBUtil.GetXmlColumnList(GetType(EducationContact), Nothing, contactColumns, ""))
                    AddParameter(cmd, "@pContactColumnDeclaration", DBUtil.GetXmlColumnTypes(GetType(EducationContact), Nothing, contactColumns, ""))

                    AddParameter(cmd, "@pContactItemXml", itemXml)
                    AddParameter(cmd, "@pContactItemRowPattern", itemRowElement)
                    AddParameter(cmd, "@pContactItemColumnPattern", DBUtil.GetXmlColumnList(GetType(EducationContactItem), Nothing, itemColumns, ""))
                    AddParameter(cmd, "@pContactItemColumnDeclaration", DBUtil.GetXmlColumnTypes(GetType(EducationContactItem), Nothing, itemColumns, ""))

                    ExecuteNonQueryUpdate(cmd, DBHelper)

                    ' Once the procedure succeeds, the stored values become the originals, so a
                    ' later save of the same object starts from what was just written. This runs
                    ' for the contact and for its item collection.
                    CopyCurrentKeysToOriginalKeys(educationContact)
                    CopyCurrentKeysToOriginalKeys(educationContact.EducationContactItems)
                End Using

            Catch ex As Exception
                ' On any failure the helper is rolled back and the exception rethrown through the
                ' shared utility; Close still runs in Finally.
                Rollback(DBHelper)
                WIC.Common.Utilities.Rethrow(ex)
            Finally
                Close(DBHelper)
            End Try
        End If

        Return educationContact

    End Function


    ''' <summary>
    ''' Deletes the education contact and its education items.
    ''' </summary>
    ''' <param name="educationContact">The contact to be deleted.</param>
    Public Sub DeleteEducationContact(ByVal educationContact As EducationContact)
        ' Deletes the contact's items and then the contact inside one transaction, so a failure
        ' partway rolls all of them back.
        Dim loDBHelper As DRALENIA.BPDS.DataAccess.DBHelper
        Try
            loDBHelper = Me.DBHelper
            loDBHelper.BeginTrans()

            ' Items are deleted before their parent contact while the transaction begun above is
            ' open.
            For Each item As EducationContactItem In educationContact.EducationContactItems
                DeleteEducationContactItem(item)
            Next

            If educationContact IsNot Nothing Then
                Me.DBHelper.Delete(educationContact)
            End If
            loDBHelper.CommitTrans()
            loDBHelper = Nothing
        Catch ex As Exception
            Me.DBHelper.RollbackTrans()
            Throw

        Finally
            ' Unlike the read methods, the connection here is closed whenever it is open, without
            ' checking for a transaction.
            If Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves a goal contact through the same XML-to-procedure path as SaveEducationContact, with
    ''' one table and no items. A Nothing goal is returned unchanged.
    ''' </summary>
    Public Function SaveGoal(ByVal goalContact As GoalContact) As GoalContact

        If goalContact IsNot Nothing Then
            Try
                Dim contactXml As String = Nothing
                Dim contactColumns As String
                Dim contactRowElement As String = Nothing

                'add any fields here that should not be updated
                contactColumns = "StateWicId,ContactDate,Goal,CertStartDate,WicStatus,GoalResult"

                'translate the business object to xml
                Using ds As DataSet = WIC.Common.ObjectTranslator.toDataSet(goalContact, GetType(GoalContacts), GetType(GoalContact))
                    contactXml = ds.GetXml
                    contactRowElement = "/" & ds.DataSetName & "/" & ds.Tables(0).TableName
                End Using

                'now call the proc
                Using cmd As New SqlClient.SqlCommand("dbo.uspGoalContactItemsSave")
                    cmd.CommandType = CommandType.StoredProcedure

                    AddParameter(cmd, "@pModifyUserID", goalContact.ModifyUser)
                    ' The original ContactDate goes in with an explicit DateTime type and no
                    ' guard, so a failure in reading it takes the rollback path.
                    AddParameter(cmd, "@pOriginalDate", WIC.Common.Utilities.GetOriginalValue(goalContact, "ContactDate"), GetType(DateTime))
                    AddParameter(cmd, "@pContactXml", contactXml)
                    AddParameter(cmd, "@pContactRowPattern", contactRowElement)
                    AddParameter(cmd, "@pContactColumnPattern", DBUtil.GetXmlColumnList(GetType(GoalContact), Nothing, contactColumns, ""))
                    AddParameter(cmd, "@pContactColumnDeclaration", DBUtil.GetXmlColumnTypes(GetType(GoalContact), Nothing, contactColumns, ""))

                    ExecuteNonQueryUpdate(cmd, Me.DBHelper)

                    CopyCurrentKeysToOriginalKeys(goalContact)
                End Using

            Catch ex As Exception
                Rollback(Me.DBHelper)
                WIC.Common.Utilities.Rethrow(ex)

            Finally
                Close(Me.DBHelper)
            End Try
        End If

        Return goalContact

    End Function

    ''' <summary>
    ''' Deletes one goal with no transaction of its own; if a caller already has one open, the
    ''' connection is left open for it.
    ''' </summary>
    Public Sub DeleteGoal(ByVal goalContact As GoalContact)

        Try
            Me.DBHelper.Delete(goalContact)
        Catch ex As Exception
            Throw
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
                Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Loads every education topic and every class type, then gives topics with TypeCode 2 and
    ''' MethodCode 2 the reminder interval of the class type whose topic matches their description.
    ''' </summary>
    Public Function GetEducationTopics() As EducationTopics

        Dim educationTopics As New EducationTopics
        Dim classTypes As New ClassTypes

        Try
            DBHelper.Search(EducationTopicMapping.GetMappings(), educationTopics)

            DBHelper.Search(WIC.Common.Mapping.ClassTypeMapping.GetMappings, classTypes)

            For Each topic As EducationTopic In educationTopics
                ' VB And evaluates both comparisons; only topics where both codes equal 2 are
                ' matched against class types.
                If topic.TypeCode = 2 And topic.MethodCode = 2 Then
                    For Each classType As ClassType In classTypes
                        ' The match ignores case, so a topic "Infant Feeding" picks up the
                        ' interval from a class type "INFANT FEEDING". If several class types
                        ' match, the last one in the list wins.
                        If classType.Topic.ToUpper() = topic.Description.ToUpper() Then
                            topic.ClassReminderInterval = classType.ClassReminderInterval
                        End If
                    Next
                End If
            Next

        Catch ex As Exception
            Throw
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
                Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return educationTopics

    End Function

    ''' <summary>
    ''' Returns all breastfeeding contact topics with no filter.
    ''' </summary>
    Public Function GetBFContactTopics() As BFContactTopics

        Dim bfcontacttopics As New BFContactTopics
        Dim classTypes As New ClassTypes
        Try
            DBHelper.Search(WIC.Breastfeeding.Mapping.BFContactTopicMapping.GetMappings(), bfcontacttopics)
        Catch ex As Exception
            Throw
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
                Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return bfcontacttopics
    End Function

    ''' <summary>
    ''' Finds the diet intake age category for a WIC status, an age method and an age.
    ''' </summary>
    Public Function GetDietIntakeAgeCategory(ByVal wicStatusCode As String, ByVal ageMethodCode As String, _
        ByVal age As Integer) As DietIntakeAgeCategory

        Dim filters As New Filters

        Try
            Dim categories As New DietIntakeAgeCategories

            filters.Add(New Filter("WicStatusCode", OperatorType.Equal, wicStatusCode), ComparerType.And)
            filters.Add(New Filter("AgeMethodCode", OperatorType.Equal, ageMethodCode), ComparerType.And)
            ' The range is half-open: MinAge <= age < MaxAge. With categories 0–12 and 12–24, an
            ' age of 12 falls only in the second.
            filters.Add(New Filter("MinAge", OperatorType.LessThanOrEqualTo, age), ComparerType.And)
            filters.Add(New Filter("MaxAge", OperatorType.GreaterThan, age), ComparerType.And)

            DBHelper.Search(DietIntakeAgeCategoryMapping.GetMappings(), categories, filters)

            ' Exactly one match is required. No match, or overlapping ranges that return two rows,
            ' gives Nothing. The Finally block still runs after these Returns.
            If categories.Count = 1 Then
                Return categories.Item(0)
            Else
                Return Nothing
            End If


        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If Not Me.DBHelper.inTransaction AndAlso _
                Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns a participant's initial contacts ordered newest first by CreateDate.
    ''' </summary>
    Public Function GetInitialContacts(ByVal StateWICID As String) As InitialContacts
        Dim filters As New Filters
        Dim _initialContacts As New InitialContacts
        Try
            filters.Add(New Filter("Statewicid", OperatorType.Equal, StateWICID), ComparerType.And)
            DBHelper.Search(WIC.Participant.Mapping.InitialContactMapping.GetMappings, _initialContacts, filters)
            ' Sorting is skipped for an empty result, which is returned as an empty collection.
            If _initialContacts.Count > 0 Then
                _initialContacts.Sort("CreateDate", SortDirection.Descending)
            End If

        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If Not Me.DBHelper.inTransaction AndAlso _
                Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return _initialContacts
    End Function

    ''' <summary>
    ''' Returns the first state profile row; an empty table throws, and any extra rows are ignored.
    ''' </summary>
    Public Function GetStateProfile() As WIC.Common.StateProfile
        Dim stateProfiles As New StateProfiles
        Try
            DBHelper.Search(StateProfileMapping.GetMappings, stateProfiles)

            If stateProfiles.Count = 0 Then
                Throw New Exception("State Profile record cannot be found in the database.")
            End If

        Catch ex As Exception
            Throw

        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
                Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return stateProfiles.Item(0)
    End Function

    ''' <summary>
    ''' Save the member, household, woman, pregnancy, and postpartum.
    ''' </summary>
    ''' <param name="member">The member to be saved.</param>
    ''' <param name="household">The household that the member will be a member of.</param>
    ''' <returns>The member object.</returns>
    Public Function SaveApplicant(ByVal member As Member, _
                           ByVal household As Household, ByVal bfAmount As String, _
                           ByVal ExpectedDeliveryDate As DateTime, ByVal LMPStartDate As DateTime, _
                            ByVal ActualDeliveryDate As DateTime, ByVal Priority As Integer) As Member
        ' Saves a new applicant's household, member and status-specific rows in one transaction,
        ' copies the household's income contact onto the member, and for locally originated
        ' applicants creates a certification after commit.
        Dim islocal As Boolean
        Dim ispregponly As Boolean
        Dim certduedate As DateTime
        Dim child As Child
        Dim pp As Postpartum
        Dim pregnancy As Pregnancy
        Dim woman As Woman
        Try
            ' Everything up to CommitTrans, including SaveIncomeContactForMember, runs inside this
            ' transaction.
            DBHelper.BeginTrans()
            ' HasVocDocument marks the applicant as local. The flag is cleared and CertDueDate is
            ' stashed and blanked, so the member row is written without them; the stashed date is
            ' used by CertifyFromVoc after commit.
            If member.HasVocDocument Then
                islocal = True
                member.HasVocDocument = False
                certduedate = member.CertDueDate
                member.CertDueDate = Nothing
                ' For a DateTime, Nothing is the default value Date.MinValue, so an unset date
                ' reaches CertifyFromVoc as Date.MinValue. IIf evaluates both branches and returns
                ' Object.
                ExpectedDeliveryDate = IIf(ExpectedDeliveryDate = Nothing, Date.MinValue, ExpectedDeliveryDate)
                LMPStartDate = IIf(LMPStartDate = Nothing, Date.MinValue, LMPStartDate)
                ActualDeliveryDate = IIf(ActualDeliveryDate = Nothing, Date.MinValue, ActualDeliveryDate)
            End If
            ' The household is saved first because the member row needs its HouseholdId.
            household = SaveHousehold(household)
            member.HouseholdId = household.HouseholdId
            member = SaveMember(member)
            Dim memnerOtherInfo As New MemberOtherInfo
            memnerOtherInfo.StateWicId = member.StateWicId
            ' A MemberOtherInfo row holding only the StateWicId is created for every applicant;
            ' the cast selects the BusinessObject Save overload.
            DBHelper.Save(DirectCast(memnerOtherInfo, DRALENIA.BPDS.BusinessObject))

            ' Breastfeeding, non-breastfeeding and pregnant members get a Woman row. Infants and
            ' children get a Child row instead, and other statuses get neither.
            If member.WicStatusCode = WicStatusCode.BreastFeeding Or _
                member.WicStatusCode = WicStatusCode.NonBreastFeeding Or _
                member.WicStatusCode = WicStatusCode.Pregnant Then

                woman = New Woman
                woman.StateWicId = member.StateWicId
                woman = SaveWoman(woman)

                ' Local applicants get no pregnancy or postpartum row here.
                If Not islocal Then
                    pregnancy = New Pregnancy
                    pregnancy.PregRecordedDate = System.DateTime.Today
                    pregnancy.StateWicId = member.StateWicId
                    ' Only smoking codes "1", "2" and "9" are copied from the household; any other
                    ' value leaves the new record's HouseholdSmokingCode as it was created.
                    If household.SmokingEnvironmentCode = "1" Then
                        pregnancy.HouseholdSmokingCode = "1"
                    ElseIf household.SmokingEnvironmentCode = "2" Then
                        pregnancy.HouseholdSmokingCode = "2"
                    ElseIf household.SmokingEnvironmentCode = "9" Then
                        pregnancy.HouseholdSmokingCode = "9"
                    End If
                    pregnancy = SavePregnancy(pregnancy)
                End If
            ElseIf member.WicStatusCode = WicStatusCode.Infant Or _
                member.WicStatusCode = WicStatusCode.Child Then

                child = New Child
                child.StateWicId = member.StateWicId
                ' New infant and child records start with AmountBreastfeedingCode "4".
                child.AmountBreastfeedingCode = "4"
                If household.SmokingEnvironmentCode = "1" Then
                    child.HouseholdSmokingCode = "1"
                ElseIf household.SmokingEnvironmentCode = "2" Then
                    child.HouseholdSmokingCode = "2"
                ElseIf household.SmokingEnvironmentCode = "9" Then
                    child.HouseholdSmokingCode = "9"
                End If

                child = SaveChild(child)
            End If

            ' Breastfeeding and non-breastfeeding members also get a postpartum row; pregnant
            ' members do not.
            If member.WicStatusCode = WicStatusCode.BreastFeeding Or _
                member.WicStatusCode = WicStatusCode.NonBreastFeeding Then
                If Not islocal Then

                    pp = New Postpartum
                    pp.StateWicId = member.StateWicId
                    If household.SmokingEnvironmentCode = "1" Then
                        pp.HouseholdSmokingCode = "1"
                    ElseIf household.SmokingEnvironmentCode = "2" Then
                        pp.HouseholdSmokingCode = "2"
                    ElseIf household.SmokingEnvironmentCode = "9" Then
                        pp.HouseholdSmokingCode = "9"
                    End If

                    SavePostpartum(pp)
                End If
            End If

            ' Income data is copied inside the transaction, so a failure there rolls back the
            ' whole applicant.
            SaveIncomeContactForMember(member.HouseholdId, member.StateWicId)

            ' Commit comes before CertifyFromVoc, so the certification step works on applicant
            ' rows that are already committed.
            DBHelper.CommitTrans()

            'if the client came locally then create a certification 
            If islocal Then
                If member.WicStatusCode = WicStatusCode.Pregnant Then
                    ' ispregponly is True only for a pregnant local applicant and is passed on to
                    ' the certification.
                    ispregponly = True
                End If
                CertifyFromVoc(member.StateWicId, member.WicStatusCode, certduedate, _
                    bfAmount, ispregponly, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority, False)
            End If

        Catch ex As Exception
            ' CertifyFromVoc runs after commit, so an error there may find no open transaction;
            ' rollback is attempted only when one is open.
            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw

        Finally
            woman = Nothing
            child = Nothing
            pregnancy = Nothing
            pp = Nothing
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

        Try
            ' For local applicants the member is reloaded so the returned object carries the
            ' CertificationId created by CertifyFromVoc; the Participant object only holds the
            ' reloaded member. Other applicants are returned as saved.
            If islocal Then
                Dim participant As New Participant
                participant.StateWicId = member.StateWicId
                participant.Member = GetMember(member.StateWicId)
                member.CertificationId = participant.Member.CertificationId
            End If
        Catch ex As Exception
            Throw
        End Try
        Return member
    End Function
    ''' <summary>
    ''' Copies the household's current income contact, its income items and its household-wide
    ''' adjunctive eligibility items onto a newly added member.
    ''' </summary>
    Private Sub SaveIncomeContactForMember(ByVal householdId As String, ByVal NewMemberWicId As String)
        Dim sqlCmd As SqlClient.SqlCommand
        Dim sIncomeContactId As String
        Dim objAdjEligibleContact As AdjunctiveEligibilityContact
        Dim loIncomeContactRow As IncomeContact
        Dim loIncomeItem As IncomeItem
        Dim loIncomeAdjunctiveItemRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow
        Dim loIncomeContactAdjunctiveItem As IncomeContactAdjunctiveItem

        Try
            sIncomeContactId = String.Empty
            sqlCmd = Nothing
            ' The procedure returns, as a scalar, the StateWicId whose income contact is used as
            ' the source.
            sqlCmd = New SqlClient.SqlCommand("dbo.uspSaveIncomeContactForMember")
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar, 8).Value = householdId.Trim()
            ' Enlisting in the open transaction lets these reads and writes run alongside
            ' SaveApplicant's uncommitted rows.
            If DBHelper.inTransaction Then
                sqlCmd.Transaction = DBHelper.Transaction
            End If

            sIncomeContactId = DBUtil.ExecuteScalar(sqlCmd, DBHelper.DatabaseConnection)

            ' A Nothing or blank result means the household has nothing to copy, and the method
            ' writes nothing.
            If sIncomeContactId IsNot Nothing AndAlso sIncomeContactId.Trim().Length > 0 Then
                loIncomeContactRow = GetIncomeContactByDate(sIncomeContactId, Date.Today)
                ' The contact loaded for today is passed to CopyObjectAsNew, then given the new
                ' member's StateWicId and a cleared CertStartDate before it is saved.
                CopyObjectAsNew(DirectCast(loIncomeContactRow, DRALENIA.BPDS.BusinessObject))
                loIncomeContactRow.StateWicId = NewMemberWicId
                loIncomeContactRow.CertStartDate = Nothing
                DBHelper.Save(loIncomeContactRow)

                If Not loIncomeContactRow.IncomeItems Is Nothing AndAlso loIncomeContactRow.IncomeItems.Count > 0 Then
                    ' Each income item goes through the same CopyObjectAsNew step and is re-keyed
                    ' to the new member.
                    For Each loIncomeItem In loIncomeContactRow.IncomeItems
                        CopyObjectAsNew(DirectCast(loIncomeItem, DRALENIA.BPDS.BusinessObject))
                        loIncomeItem.StateWicId = NewMemberWicId
                        DBHelper.Save(loIncomeItem)
                    Next
                End If
                objAdjEligibleContact = New AdjunctiveEligibilityContact
                objAdjEligibleContact.DataSet = GetAdjEligContactByStateWicIDandScreenDate(sIncomeContactId, Date.Today)
                If Not objAdjEligibleContact Is Nothing _
                    AndAlso Not objAdjEligibleContact.DataSet Is Nothing _
                    AndAlso objAdjEligibleContact.DataSet.Tables.Count > 0 Then


                    For Each loIncomeAdjunctiveItemRow In objAdjEligibleContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                        'Save All records except individual only = "Y"
                        If loIncomeAdjunctiveItemRow.INDIVIDUALONLY.ToUpper() = "N" Then
                            loIncomeContactAdjunctiveItem = New IncomeContactAdjunctiveItem()
                            loIncomeContactAdjunctiveItem.StateWicId = NewMemberWicId
                            loIncomeContactAdjunctiveItem.ScreenDate = loIncomeAdjunctiveItemRow.SCREENDATE
                            loIncomeContactAdjunctiveItem.AdjunctiveId = loIncomeAdjunctiveItemRow.ADJUNCTIVEID
                            loIncomeContactAdjunctiveItem.ProofCode = loIncomeAdjunctiveItemRow.PROOFCODE
                            ' INDIVIDUALONLY is converted from the "N" string to a Boolean for the
                            ' business object.
                            loIncomeContactAdjunctiveItem.IndividualOnly = WIC.Common.Utilities.ConvertStringToBoolean(loIncomeAdjunctiveItemRow.INDIVIDUALONLY)
                            DBHelper.Save(loIncomeContactAdjunctiveItem)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' On failure DBUtil.Rollback is called on the shared helper and the exception is
            ' rethrown, so SaveApplicant's catch handles it too.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Sub


    ''' <summary>
    ''' Insert a member that has an id that is not in sync with the database server. 
    ''' Save the member, household, woman, pregnancy, and postpartum.
    ''' </summary>
    ''' <param name="member">The member to be saved.</param>
    ''' <param name="household">The household that the member will be a member of.</param>
    ''' <returns>The member object.</returns>
    Public Function InsertApplicant(ByVal member As Member, _
                           ByVal household As Household) As Member

        ' Inserts a household, member and status-specific rows using the objects' own Insert
        ' methods, in one transaction. It copies no smoking codes or income data and does no
        ' local-certification handling.
        Dim child As Child
        Dim postpartum As Postpartum
        Dim pregnancy As Pregnancy
        Dim woman As Woman
        Dim memnerOtherInfo As MemberOtherInfo
        Try
            Try
                DBHelper.BeginTrans()


                'Saving household first as we need household id to save member record
                household.Insert(DBHelper)
                member.HouseholdId = household.HouseholdId

                member.Insert(DBHelper)


                memnerOtherInfo = New MemberOtherInfo
                memnerOtherInfo.StateWicId = member.StateWicId
                DBHelper.Save(memnerOtherInfo)


                If member.WicStatusCode = WicStatusCode.BreastFeeding Or _
                    member.WicStatusCode = WicStatusCode.NonBreastFeeding Or _
                    member.WicStatusCode = WicStatusCode.Pregnant Then

                    woman = New Woman
                    woman.StateWicId = member.StateWicId
                    woman = SaveWoman(woman)


                    ' Unlike SaveApplicant, every woman status, including breastfeeding and
                    ' non-breastfeeding, gets a pregnancy row here.
                    pregnancy = New Pregnancy
                    pregnancy.PregRecordedDate = System.DateTime.Today
                    pregnancy.StateWicId = member.StateWicId
                    pregnancy = SavePregnancy(pregnancy)

                ElseIf member.WicStatusCode = WicStatusCode.Infant Or _
                    member.WicStatusCode = WicStatusCode.Child Then

                    child = New Child
                    child.StateWicId = member.StateWicId

                    child = SaveChild(child)
                End If

                If member.WicStatusCode = WicStatusCode.BreastFeeding Or _
                    member.WicStatusCode = WicStatusCode.NonBreastFeeding Then

                    postpartum = New Postpartum
                    postpartum.StateWicId = member.StateWicId
                    SavePostpartum(postpartum)
                End If

                DBHelper.CommitTrans()

            Catch ex As Exception
                ' Rollback is unconditional here, since every statement in this block runs before
                ' the commit.
                DBHelper.RollbackTrans()
                Throw

            End Try

        Finally
            ' The outer Finally closes the connection whether the inner block committed or
            ' rethrew.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

        Return member
    End Function


End Class
