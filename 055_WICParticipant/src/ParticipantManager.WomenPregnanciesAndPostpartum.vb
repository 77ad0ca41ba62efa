'===============================================================================
' Class Name:	ParticipantManager
'-------------------------------------------------------------------------------
' Inherits:     BusinessManagerBase
'-------------------------------------------------------------------------------
' Description:
' This is a business layer manager class which centralizes access to all of the 
' Participant data objects and does some of the business logic work.
'===============================================================================
Imports WIC.Participant.PartWarnings

Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping
Imports WIC.LocalCache
Imports System.Data.SqlClient

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region " Postpartum Methods "

    ''' <summary>
    ''' Looks up the postpartum key for a StateWicId through a stored procedure, then loads the full
    ''' record by that key. Unlike the search-based readers below, a failure here triggers a
    ''' rollback on the shared DBHelper before rethrowing.
    ''' </summary>
    Private Function GetPostpartum(ByVal stateWicId As String) As Postpartum
        Dim thisPostpartum As Postpartum
        Dim Postpartums As New Postpartums
        thisPostpartum = New Postpartum
        Try
            ' A blank or whitespace-only id is rejected with a generic exception. Because that
            ' exception is raised inside the Try, it also passes through the rollback in the Catch
            ' block.
            If stateWicId.Trim().Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")

            ' Execute Stored Procedure
            Dim PostpartumId As Integer
            Using cmd As New SqlCommand("dbo.uspGetPostpartum")
                cmd.CommandType = CommandType.StoredProcedure
                ' The check above has already rejected empty and whitespace-only ids, so the
                ' parameter is always added when execution reaches this point.
                If Not String.IsNullOrEmpty(stateWicId) Then
                    cmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar).Value = stateWicId
                End If

                ' Enlisting the command in the open transaction lets the lookup run on the
                ' caller's connection and see rows the caller has written but not yet committed.
                If DBHelper.inTransaction Then
                    cmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)

                End If

                ' The single scalar the procedure returns is treated as the postpartum key. Any
                ' value of zero or below is read as "no postpartum on record".
                PostpartumId = CInt(WIC.Common.DBUtil.ExecuteScalar(cmd, CType(DBHelper.DatabaseConnection, SqlConnection)))

            End Using

            ' If PostpartumId > 0 get postpartum for that PostpartumId
            If PostpartumId > 0 Then
                ' This calls the Integer overload in the Participant Methods region, which builds
                ' a Postpartum with this key and loads it. That overload can itself return Nothing
                ' if no row matches the key.
                thisPostpartum = GetPostpartum(PostpartumId)
                Return (thisPostpartum)
            Else
                Return Nothing
            End If
        Catch ex As System.Exception
            ' Every exception reaches this rollback, including the missing-id exception. A
            ' caller's open transaction is therefore rolled back even when the input was only
            ' invalid.
            Common.DBUtil.Rollback(DBHelper)
            Throw
        Finally
            ' Cleanup is delegated to DBUtil.Close here, rather than using the inline "close only
            ' when no transaction is open" pattern the other methods use.
            Common.DBUtil.Close(DBHelper)
        End Try

    End Function

#End Region

#Region " Pregnancy Methods "

    ''' <summary>
    ''' This is a public entry point that simply forwards to the private GetPregnancy. The result is
    ''' the pregnancy with the highest PregnancyId, or Nothing.
    ''' </summary>
    Public Function GetPregnancyByStateWICID(ByVal stateWicId As String) As Pregnancy

        Dim thisPregnancy As Pregnancy = GetPregnancy(stateWicId)
        Return thisPregnancy

    End Function

    ''' <summary>
    ''' Searches every pregnancy for the StateWicId and returns the one with the highest
    ''' PregnancyId. It returns Nothing when the participant has none.
    ''' </summary>
    Private Function GetPregnancy(ByVal stateWicId As String) As Pregnancy
        Dim searchFilters As Filters
        Dim Pregnancies As New Pregnancies
        searchFilters = New Filters
        Try
            If stateWicId.Trim().Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")

            ' A single equality filter is applied, so every pregnancy row for the participant is
            ' loaded before one is chosen.
            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(PregnancyMapping.GetMappings(), _
                            Pregnancies, _
                            searchFilters)

            If Pregnancies.Count > 0 Then
                If Pregnancies.Count > 1 Then
                    ' The sort runs only when there is more than one row. For example, rows with
                    ' PregnancyId 3 and 7 end up ordered 7, 3, so index 0 returns the pregnancy
                    ' with id 7.
                    Pregnancies.Sort("PregnancyId", SortDirection.DESC)
                End If
                Return (Pregnancies(0))
            Else
                Return Nothing
            End If
        Catch ex As System.Exception
            Throw
        Finally
            ' The connection is closed only when no transaction is open. Inside a caller's
            ' transaction it stays open, so that later calls in the same unit of work can still
            ' use it. This same pattern is repeated in most methods below.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Finds every postpartum record for the StateWicId through the mapping-based search. It leaves
    ''' the choice of which one to return to the collection.
    ''' </summary>
    Public Function GetPostpartumByStatewicid(ByVal stateWicId As String) As Postpartum
        Dim searchFilters As Filters
        Dim PostpartumCollection As New Postpartums
        searchFilters = New Filters
        Try
            If stateWicId.Trim().Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")
            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)

            DBHelper.Search(PostpartumMapping.GetMappings(), _
                            PostpartumCollection, _
                            searchFilters)

            If PostpartumCollection.Count > 0 Then
                ' The collection's LatestPostPartum property decides which record is returned. A
                ' Nothing result is produced only when the search finds no rows.
                Return (PostpartumCollection.LatestPostPartum)
            Else
                Return Nothing
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region " Participant Methods "

    ''' <summary>
    ''' Gets the Postpartum based on the PostpartumID
    ''' </summary>
    ''' <param name="postpartumId"></param>
    ''' <returns>Postpartum</returns>
    ''' <remarks></remarks>
    Public Function GetPostpartum(ByVal postpartumId As Integer) As Postpartum
        Try
            Dim thisPostpartum As Postpartum
            thisPostpartum = New Postpartum
            thisPostpartum.PostpartumId = postpartumId
            ' Load fills the object using the PostpartumId set just above. If the object still
            ' reports IsNew afterwards, no stored row matched, and the caller receives Nothing
            ' instead of an empty Postpartum.
            DBHelper.Load(thisPostpartum)
            If thisPostpartum.IsNew() Then
                Return Nothing
            Else
                Return thisPostpartum
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Gets the woman based on the woman's StateWicId
    ''' </summary>
    ''' <param name="stateWicId">the woman's StateWicId</param>
    ''' <returns>Woman</returns>
    ''' <remarks></remarks>
    Public Function GetWoman(ByVal stateWicId As String) As Woman
        Dim womanFilters As New Filters

        Try
            Dim thisWoman As Woman
            thisWoman = New Woman
            ' The woman is loaded with StateWicId as her key. This method does no blank-id check,
            ' so an empty id simply goes to Load and normally comes back as not found.
            thisWoman.StateWicId = stateWicId
            DBHelper.Load(thisWoman)
            ' IsNew remaining True after Load is the not-found signal. In that case Nothing is
            ' returned rather than a blank Woman.
            If thisWoman.IsNew() Then
                Return Nothing
            Else
                Return thisWoman
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Saves a fixed location list item and turns known database errors into user-facing messages.
    ''' On success it returns the same instance it was passed.
    ''' </summary>
    Public Function SaveFixedLocationListItem(ByVal fixedLocationListItem As FixedLocationListItem) As FixedLocationListItem
        Try
            DBHelper.Save(fixedLocationListItem)
        Catch ex As System.Exception
            ' Errors are recognised by searching the full exception text. A mention of the unique
            ' index IX_FIXEDLOCATION_1 becomes "<Description> already exists.", and a NULL-insert
            ' error becomes a required-field message. Any other error is rethrown unchanged, with
            ' its stack intact.
            If ex.ToString.IndexOf("IX_FIXEDLOCATION_1") >= 0 Then
                Throw New System.Exception(fixedLocationListItem.Description + " already exists.")
            ElseIf ex.ToString.IndexOf("insert the value NULL") >= 0 Then
                Throw New System.Exception("Fixed Location is a required field.")
            Else
                Throw
            End If
        Finally
            ' The Finally block runs after the translated or rethrown exception as well. The
            ' connection is therefore released on both the success path and the failure path.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fixedLocationListItem
    End Function
    ''' <summary>
    ''' Saves a peer counselor discussion topic. It uses the same text matching as
    ''' SaveFixedLocationListItem, including the IX_FIXEDLOCATION_1 index name, but with a
    ''' topic-specific required-field message.
    ''' </summary>
    Public Function SaveBFContactTopic(ByVal BFContactTopic As WIC.Breastfeeding.BFContactTopic) As WIC.Breastfeeding.BFContactTopic
        Try
            DBHelper.Save(BFContactTopic)
        Catch ex As System.Exception
            If ex.ToString.IndexOf("IX_FIXEDLOCATION_1") >= 0 Then
                Throw New System.Exception(BFContactTopic.Description + " already exists.")
            ElseIf ex.ToString.IndexOf("insert the value NULL") >= 0 Then
                Throw New System.Exception("Breastfeeding Peer Counselor Discussion Topic is a required field.")
            Else
                Throw
            End If
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BFContactTopic
    End Function
    ''' <summary>
    ''' This methods saves the InitialContact objects.
    ''' A transaction is initiated before the Save method is called and commited
    ''' if successful or rolled back if there are errors
    ''' </summary>
    ''' <param name="InitialContactTemp"></param>
    ''' <returns>If successful, this function returns the supplied InitialContact after it has been saved to the database. </returns>
    Public Function SaveInitialContact(ByVal InitialContactTemp As InitialContact) As InitialContact
        Try
            ' This method owns its own transaction: begin, save, commit. Any exception rolls the
            ' transaction back before it is rethrown.
            DBHelper.BeginTrans()
            DBHelper.Save(InitialContactTemp)
            DBHelper.CommitTrans()
            Return InitialContactTemp
        Catch ex As System.Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' This close is unconditional, unlike the other methods, because after the commit or
            ' rollback above no transaction of this method's own remains open.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Gets the childbreastfeeding Stop reasons
    ''' </summary>
    ''' <param name="stateWicId"></param>
    ''' <returns>ChildBfStopReasons</returns>
    ''' <remarks></remarks>
    Public Function GetChildBfStopReasons(ByVal stateWicId As String) As ChildBfStopReasons
        Dim searchFilters As New Filters

        ' This check sits outside the Try, so a rejected id never reaches the Finally cleanup.
        ' Only an empty string is rejected; a whitespace-only id is passed on to the search.
        If CStr(stateWicId).Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")

        Try
            Dim childbfStopReasons As New ChildBfStopReasons

            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            ' The search fills the ChildBfStopReasons collection through ChildBfMapping. When
            ' nothing matches, the caller gets an empty collection, never Nothing.
            DBHelper.Search(ChildBfMapping.GetMappings(), childbfStopReasons, searchFilters)
            Return childbfStopReasons
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the participant's education contacts and then attaches each contact's items. It needs
    ''' one extra query per contact.
    ''' </summary>
    Public Function GetEducationContacts(ByVal stateWicId As String) As EducationContacts
        Dim EducationContacts As New EducationContacts
        Dim educationContactsFilters As New Filters
        Try
            If stateWicId.Trim().Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")

            educationContactsFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)

            DBHelper.Search(EducationContactMapping.GetMappings(), EducationContacts, educationContactsFilters)

            ' Each item lookup is matched on the contact's StateWicId, ContactDate, MethodCode and
            ' TypeCode together. If any of these is empty, or the date is Date.MinValue,
            ' GetEducationContactItems throws and the whole load fails.
            For Each EducationContact As EducationContact In EducationContacts
                EducationContact.EducationContactItems = GetEducationContactItems(EducationContact.StateWicId, _
                                                                                  EducationContact.ContactDate, _
                                                                                  EducationContact.MethodCode, _
                                                                                  EducationContact.TypeCode)

            Next

            Return EducationContacts

        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every diet intake row for the participant, as an empty collection when there are
    ''' none. As in GetChildBfStopReasons, only an empty id is rejected, and that happens before the
    ''' Try.
    ''' </summary>
    Private Function GetDietIntakeContacts(ByVal stateWicID As String) As DietIntakes
        Dim searchFilters As New Filters
        Dim dietIntakeContacts As DietIntakes

        If CStr(stateWicID).Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")

        Try
            dietIntakeContacts = New DietIntakes

            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicID), ComparerType.And)
            DBHelper.Search(DietIntakeMapping.GetMappings(), dietIntakeContacts, searchFilters)

            Return dietIntakeContacts

        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Gets the Infant Breastfeeding Stop reasons
    ''' </summary>
    ''' <param name="postpartumId"></param>
    ''' <returns>PostpartumInfantBfStopReasons</returns>
    ''' <remarks></remarks>
    Private Function GetPostpartumInfantBfStopReasons(ByVal postpartumId As Integer, _
                Optional ByVal infantNo As Integer = (-1)) As PostpartumInfantBfStopReasons
        Dim searchFilters As New Filters
        Dim op As PostpartumInfantBfStopReasons

        ' Only zero is rejected as a missing key; negative ids are passed on to the search. The
        ' default infantNo of -1 means "all infants".
        If postpartumId = 0 Then Throw New System.Exception("postpartumId is required. Operation cancelled.")

        Try
            op = New PostpartumInfantBfStopReasons

            searchFilters.Add(New Filter("PostpartumId", OperatorType.Equal, postpartumId), ComparerType.And)
            ' A specific infant number narrows the search. For example, postpartumId 12 with
            ' infantNo 2 matches only rows where PostpartumId = 12 and InfantNumber = 2.
            If infantNo <> -1 Then
                searchFilters.Add(New Filter("InfantNumber", OperatorType.Equal, infantNo), ComparerType.And)
            End If
            DBHelper.Search(PostpartumInfantBfStopReasonMapping.GetMappings(), op, searchFilters)

            Return op
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Creates a new Certification form the previous involved risk factors.
    ''' </summary>
    ''' <param name="certificationId">Certification of the previous certification</param>
    ''' <param name="wicCategoryCode">New wicCategory</param>
    ''' <param name="stateWicId">StateWicId for this Certification</param>
    ''' <param name="createDefaultFP">Flag to create the default Food Prescription when creating the certifications.</param>
    ''' <param name="invokedByCGS">'Added a parameter to lessen the database overhead on the Child Growth Screen</param>
    ''' <param name="wicStatusChange">Flag showing whether to assign a new Add-Set or not</param>
    ''' <returns>Certification</returns>
    ''' <remarks></remarks>
    Public Function CreatePsuedoCertification(ByVal certificationId As String, _
                                              ByVal wicCategoryCode As String, _
                                              ByVal stateWicId As String, _
                                              ByVal dateOfBirth As Date, _
                                              Optional ByVal agencyId As String = "", _
                                              Optional ByVal serviceSiteId As String = "", _
                                              Optional ByVal createDefaultFP As Boolean = True, _
                                              Optional ByVal invokedByCGS As Boolean = False, _
                                              Optional ByVal wicStatusChange As Boolean = False, _
                                              Optional ByVal vocCount As Integer = (-1)) As Certification
        Dim currentRiskFactors As RiskFactors
        Dim categoryRiskFactors As RiskFactorReferences
        Dim resultRiskFactors As RiskFactorReferences
        Dim result As Certification
        Dim fpMgr As FoodInstruments.FoodInstrumentsManager
        Dim fp As FoodInstruments.FoodPrescription
        Dim fpCollection As FoodInstruments.FoodPrescriptions


        ' There are two phases. The first carries the risk factors from the prior certification
        ' that are valid for the new category into a new certification. The second, optionally,
        ' prepares a default food prescription for certain categories.
        Try
            ' Begin copy risk factors
            If Not invokedByCGS Then
                ' With invokedByCGS set, the prior certification is never read here or further
                ' down. In that case certificationId only has to be numeric when invokedByCGS is
                ' False, since CInt would otherwise fail.
                currentRiskFactors = GetCertificationRiskFactors(CInt(certificationId))
            Else
                currentRiskFactors = New RiskFactors()
            End If

            ' Gets the risk factor references that apply to the new WIC category for this date of
            ' birth. The intersection below keeps only prior risk factors that also appear in this
            ' list.
            categoryRiskFactors = GetRiskFactorReferences(wicCategoryCode, "", "", dateOfBirth)


            ' This intersection function returns all risk factors that are in both lists.  Because they are a join of two tables
            ' the riskfactor may exist more than once, so we get the distinct list after the intersection.  Because the exam
            ' risk factors should be first, this ensures that the exam risk factor with its benefit type is returned.
            resultRiskFactors = categoryRiskFactors.GetIntersection(currentRiskFactors, False, False)

            ' Save copied risk factors.
            result = AssignRiskFactors(stateWicId, _
                                       resultRiskFactors, _
                                       DBHelper.Transaction, wicCategoryCode, agencyId, serviceSiteId, wicStatusChange)

            ' The default vocCount of -1 leaves VOCCount as AssignRiskFactors set it. Any value of
            ' zero or more overwrites it.
            If vocCount >= 0 Then result.VOCCount = vocCount

            If Not invokedByCGS Then
                'this is a hack to bring back the indicator that the risks were copied from another
                'certification.  Since the call to AssignRiskFactors has always returned nothing
                'if the risks were successfully copied, this hack retains this behavior.
                result.AddSetId = GetCertification(CInt(certificationId)).AddSetId
            End If
            '  End copy risk factors

            ' Default the Food Prescription to the most recent one with the new WicCategory
            If createDefaultFP Then
                ' Child always qualifies for the default food prescription. BreastFeeding and
                ' NonBreastFeeding qualify only when wicStatusChange is True. Every other category
                ' skips the food prescription step entirely.
                If wicCategoryCode = Enums.WicStatusCode.Child _
                        OrElse (wicCategoryCode = Enums.WicStatusCode.BreastFeeding AndAlso wicStatusChange = True) _
                        OrElse (wicCategoryCode = Enums.WicStatusCode.NonBreastFeeding AndAlso wicStatusChange) Then
                    fpMgr = New FoodInstruments.FoodInstrumentsManager
                    fpCollection = New FoodInstruments.FoodPrescriptions
                    ' Handing over this manager's DBHelper makes the food prescription reads,
                    ' deletes and saves use the same connection and any open transaction.
                    fpMgr.DBHelper = DBHelper
                    fp = New FoodInstruments.FoodPrescription
                    ' Get most recent Food Prescription with the new WicStatusCode
                    fpCollection = fpMgr.GetFoodPrescriptions(stateWicId, Date.Today, dateOfBirth)
                    If fpCollection.Count > 0 Then
                        ' Sorting newest first lets the loop below stop at the first past-dated
                        ' prescription.
                        fpCollection.Sort("PrescriptionDate", SortDirection.DESC)

                        'the calling function 'CoerceCertificationStatus' in the Security tier already deletes the current/future food prescriptions
                        If Not invokedByCGS Then
                            'delete the current/future food prescriptions
                            For Each fp In fpCollection
                                ' Prescriptions dated today or later are deleted until the first
                                ' one dated before today. For example, with prescriptions dated
                                ' tomorrow, today and last week, the first two are deleted and the
                                ' loop exits at last week's.
                                If fp.PrescriptionDate < Date.Today Then Exit For
                                ' Delete the FoodPrescription
                                fpMgr.DeleteFoodPrescription(stateWicId, fp.PrescriptionDate)
                            Next
                        End If
                    End If
                    ' Default the Food Prescription to the most recent one with the new WicStatusCode
                    ' We store the default in the DB and it's left in the current date.
                    fp = fpMgr.GetDefaultFoodPrescription(stateWicId)
                    ' The default prescription is saved under the new status only when it has
                    ' items and fpCollection is empty, meaning the earlier fetch found no
                    ' prescriptions for this participant.
                    If fp IsNot Nothing Then
                        If fp.FoodPrescriptionItems IsNot Nothing AndAlso _
                           fp.FoodPrescriptionItems.Count > 0 AndAlso _
                           fpCollection.Count = 0 Then
                            fp.WicStatusCode = wicCategoryCode
                            fpMgr.SaveFoodPrescription(fp)
                        End If
                    End If
                End If
            End If

            Return result

        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the pregnancy with the latest PregRecordedDate. Unlike GetPregnancy, it returns a
    ''' new, empty Pregnancy rather than Nothing when none exist.
    ''' </summary>
    Private Function GetPreviousPregnancy(ByVal stateWicId As String) As Pregnancy
        Dim previousPregnancy As New Pregnancy
        Dim prevPregnancies As New Pregnancies
        Dim pregnancyFilters As Filters
        pregnancyFilters = New Filters
        pregnancyFilters.Add(New Filter("StateWicID", OperatorType.Equal, stateWicId), ComparerType.And)
        ' There is no Catch here, so search errors propagate directly. The Finally still applies
        ' the usual connection-close rule.
        Try
            DBHelper.Search(PregnancyMapping.GetMappings(), _
                            prevPregnancies, _
                            pregnancyFilters)

        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        If prevPregnancies.Count > 0 Then
            If prevPregnancies.Count > 1 Then
                ' Ordering is by recorded date here, not by PregnancyId. As a result, this method
                ' and GetPregnancy can pick different rows for the same participant.
                prevPregnancies.Sort("PregRecordedDate", SortDirection.DESC)
            End If
            previousPregnancy = prevPregnancies(0)
        End If
        Return (previousPregnancy)
    End Function

    ''' <summary>
    ''' Gets an Pregnancies business object.
    ''' </summary>
    ''' <param name="statewicid">The unique identifier for a Pregnancies object.</param>
    ''' <returns>If successful, this function returns a Pregnancies object filled from the database. If not, it raises an error condition.</returns>
    Public Function GetPregnancies(ByVal statewicid As String) As Pregnancies
        ' Returns every pregnancy for the participant in the order the search produces, without
        ' sorting. The result is an empty collection when there are none.
        Dim pregnancyCollection As New Pregnancies
        Dim pregnancyFilters As Filters
        pregnancyFilters = New Filters

        Try
            If statewicid.Trim().Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")

            pregnancyFilters.Add(New Filter("StateWicId", OperatorType.Equal, statewicid), ComparerType.And)

            DBHelper.Search(PregnancyMapping.GetMappings(), _
                            pregnancyCollection, _
                            pregnancyFilters)
            Return pregnancyCollection
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Retrieves the Breastfeeding Amount Code from the active child between 1 and 11 months.
    ''' </summary>
    ''' <param name="ForParticipant"></param>
    ''' <returns></returns>
    Public Function GetBreastfeedingAmount(ByVal ForParticipant As Participant) As String

        ' If no participant is specified, then return default value.
        If ForParticipant Is Nothing OrElse ForParticipant.Member Is Nothing Then
            Return "4"
        End If

        ' The result depends on the member's WIC status. Only infants and breastfeeding women can
        ' yield something other than the default code "4".
        Select Case ForParticipant.Member.WicStatusCode
            Case Enums.WicStatusCode.Child, _
                 Enums.WicStatusCode.Pregnant, _
                 Enums.WicStatusCode.NonBreastFeeding
                Return ("4")
            Case Enums.WicStatusCode.Infant
                ' If the participant does not have a child record associated with it or the child record does not
                ' have AmountBreastfeedingCode set, then not enough information is available to determine the BF amount
                ' so it is assumed to be None.
                If ForParticipant.Child Is Nothing OrElse String.IsNullOrEmpty(ForParticipant.Child.AmountBreastfeedingCode) Then
                    Return ("4")
                Else
                    ' The child's code is returned as stored.
                    Return (ForParticipant.Child.AmountBreastfeedingCode)
                End If

            Case Enums.WicStatusCode.BreastFeeding
                ' If the participant is a BF woman, then return her BF amount which may be specific to how many infants
                ' select it.
                Dim foodMgr As New FoodInstruments.FoodInstrumentsManager
                ' A fresh FoodInstrumentsManager is created here without being given this
                ' manager's DBHelper, unlike the one set up in CreatePsuedoCertification.
                Return (foodMgr.GetLinkedInfantsBreastfeedingAmount(ForParticipant.Member.StateWicId))

            Case Else
                Return ("4")
        End Select
    End Function

    ''' <summary>
    ''' Returns all immunization dose items for the StateWicId. There is no id validation, so an
    ''' empty id simply runs the search.
    ''' </summary>
    Private Function GetImmunizationDoses(ByVal stateWicId As String) As ImmunizationDoseItems

        Dim immunizationDoses As New ImmunizationDoseItems
        Dim immunizationDoseFilters As New Filters

        Try
            immunizationDoseFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(ImmunizationDoseItemMapping.GetMappings(), immunizationDoses, immunizationDoseFilters)
            Return immunizationDoses

        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The collection is returned after the Try block. A participant with no certifications
    ''' therefore gets an empty Certifications object rather than Nothing.
    ''' </summary>
    Public Function GetCertifications(ByVal stateWicId As String) As Certifications
        Dim Certifications As New Certifications
        Dim CertificationFilters As New Filters

        Try
            If stateWicId.Trim().Length = 0 Then Throw New System.Exception("StateWicId is required. Operation cancelled.")

            CertificationFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(CertificationMapping.GetMappings(), _
                            Certifications, _
                            CertificationFilters)
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return Certifications
    End Function

    Private Function GetEducationContactItems(ByVal stateWicId As String, ByVal contactDate As Date, ByVal contactMethodCode As String, ByVal contactTypeCode As String) As EducationContactItems
        Dim EducationContactItemsFilters As New Filters
        Dim EducationContactItems As New EducationContactItems

        Try
            ' In Visual Basic, comparing a string with "" with = is also True when the string is
            ' Nothing, so both missing and empty values are rejected. Date.MinValue is treated as
            ' an unset contact date.
            If stateWicId = "" Then Throw New System.Exception("StateWicId not specified.Operation cancelled.")
            If contactDate = Date.MinValue Then Throw New System.Exception("Contact Date not specified.Operation calcelled.")
            If contactMethodCode = "" Then Throw New System.Exception("Contact Method Code not specified.Operation calcelled.")
            If contactTypeCode = "" Then Throw New System.Exception("Contact Type Code not specified.Operation calcelled.")

            ' All four filters are combined with And, so only items recorded for exactly this
            ' contact, on this date with this method and type, are returned.
            EducationContactItemsFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            EducationContactItemsFilters.Add(New Filter("ContactDate", OperatorType.Equal, contactDate), ComparerType.And)
            EducationContactItemsFilters.Add(New Filter("MethodCode", OperatorType.Equal, contactMethodCode), ComparerType.And)
            EducationContactItemsFilters.Add(New Filter("TypeCode", OperatorType.Equal, contactTypeCode), ComparerType.And)

            DBHelper.Search(EducationContactItemMapping.GetMappings(), EducationContactItems, EducationContactItemsFilters)


        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return EducationContactItems
    End Function

    Private Sub DeleteEducationContactItem(ByVal itemToDelete As EducationContactItem)
        Try
            ' Deletes only the single item passed in. The connection is released afterwards unless
            ' a caller's transaction is open.
            DBHelper.Delete(itemToDelete)
            Return
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Private Function GetGoals(ByVal stateWicId As String) As GoalContacts
        Dim goalContactsFilters As New Filters
        Dim goalContactCollection As New GoalContacts

        Try
            ' Both Nothing and an empty id are rejected here, through Visual Basic's string
            ' equality.
            If stateWicId = "" Then Throw New System.Exception("StateWicId not specified.Operation cancelled.")
            goalContactsFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(GoalContactMapping.GetMappings(), _
                            goalContactCollection, _
                            goalContactsFilters)
            Return goalContactCollection
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function SaveWoman(ByVal womanToSave As Woman) As Woman
        Try
            ' Saves the woman and returns the same instance, which now holds whatever the save
            ' wrote back to it.
            DBHelper.Save(womanToSave)
            Return womanToSave
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function GetWaitingListAgeCategory(ByVal wicStatusCode As String, ByVal dateOfBirth As Date) As String
        Dim ageCategoryFilters As Filters
        Dim ageCategory As AgeCategories

        ageCategoryFilters = New Filters
        Try
            Dim val As Integer
            ageCategory = New AgeCategories
            ' Conversion.Val reads the leading number in the descriptive age text. For example,
            ' text that begins "14" gives 14, and text with no leading digits gives 0.
            val = CInt(Conversion.Val(WIC.Common.Utilities.DescriptiveValueOfAge(dateOfBirth, wicStatusCode, Date.Today, False, False, False)))
            ageCategoryFilters.Add(New Filter("WicStatusCode", OperatorType.Equal, wicStatusCode), ComparerType.And)
            ' A category matches when its MinAge is at or below val and its MaxAge is at or above
            ' it. With val = 14, a category with a range of 12 to 23 for the same status code
            ' matches.
            ageCategoryFilters.Add(New Filter("MinAge", OperatorType.LessThanOrEqualTo, val), ComparerType.And)
            ageCategoryFilters.Add(New Filter("MaxAge", OperatorType.GreaterThanOrEqualTo, val), ComparerType.And)

            DBHelper.Search(WIC.Common.Mapping.AgeCategoryMapping.GetMappings(), _
                            ageCategory, _
                            ageCategoryFilters)
            ' Exactly one match is required. Both no match and overlapping matches return Nothing,
            ' rather than an arbitrary category.
            If ageCategory.Count = 1 Then
                Return (ageCategory(0).AgeCategoryId.ToString)
            Else
                Return Nothing
            End If
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

End Class
