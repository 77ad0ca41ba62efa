' Reads and writes compliance-buy records, compliance-buy lists and their checks, returned
' compliance buys with their violations, and training attendance, all through the shared DBHelper.
' Each save opens a DBHelper transaction and writes a parent follow-up activity or vendor event
' first. It then stores the child rows under the id that save produced and commits, rolling back
' and rethrowing on any exception. Returned compliance buys tie each returned check to a food
' instrument whose set is flagged as a compliance buy, and reconcile the check's violations
' against the code|id pairs recorded earlier, deleting follow-ups for codes no longer selected.
' Most methods close the connection in Finally, and only when DBHelper reports no open
' transaction, so a caller's transaction keeps its connection.
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Compliance Buy"


#Region "Save Compliance Buy"

    ''' <summary>
    ''' Loads the participant whose StateWicId matches the argument; DBHelper.Load fills the other
    ''' fields from the stored row, and any exception is rethrown after the Finally has run.
    ''' </summary>
    Public Function GetComplianceBuyParticipant(ByVal stateWicID As String) As ComplianceBuyParticipant

        Dim foodInstrumentsManager As WIC.FoodInstruments.FoodInstrumentsManager = New FoodInstruments.FoodInstrumentsManager
        Try
            Dim complianceBuyParticipant As ComplianceBuyParticipant = New ComplianceBuyParticipant

            ' Load is given an object that carries only this key, so it must be set before the
            ' call.
            complianceBuyParticipant.StateWicId = stateWicID

            DBHelper.Load(complianceBuyParticipant)

            Return complianceBuyParticipant

        Catch ex As Exception
            Throw ex
        Finally
            'Dispose the WIC.FoodInstruments.FoodInstrumentsManager object
            foodInstrumentsManager = Nothing
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Creates a vendor event and the compliance buy in one transaction. The event is saved first
    ''' so its EventId can become the ComplianceBuyId, which makes the two rows share one id; if
    ''' either save fails, the rollback removes both.
    ''' </summary>
    Public Function SaveComplianceBuy(ByVal startDate As Date, ByVal description As String, ByVal complianceBuy As ComplianceBuy) As VendorEvent

        Dim foodInstrumentsManager As WIC.FoodInstruments.FoodInstrumentsManager = New FoodInstruments.FoodInstrumentsManager
        Try
            DBHelper.BeginTrans()

            Dim vendorEvent As VendorEvent = New VendorEvent()

            With vendorEvent
                .VendorId = complianceBuy.VendorId
                .StartDate = startDate
                .Description = description
                ' Type is always 4 for events created by this method.
                .Type = 4
            End With

            ' The event is reassigned from the return value, so EventId below is read from the
            ' stored event and not from the one built above.
            vendorEvent = SaveEvent(vendorEvent)

            ' Example: if SaveEvent yields EventId 812, the compliance buy is saved with
            ' ComplianceBuyId 812.
            complianceBuy.ComplianceBuyId = vendorEvent.EventId
            DBHelper.Save(complianceBuy)

            DBHelper.CommitTrans()

            Return vendorEvent

        Catch ex As Exception
            ' The rollback undoes the event as well as the compliance buy, since both were written
            ' after BeginTrans.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            'Dispose the WIC.FoodInstruments.FoodInstrumentsManager object
            foodInstrumentsManager = Nothing
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Saves a compliance buy that is not tied to a vendor event. The id and vendor are overwritten
    ''' with fixed values before the save, so whatever the caller put in those two fields is
    ''' discarded, and the same object is returned carrying the fixed values.
    ''' </summary>
    Public Function SaveEBTComplianceBuy(ByVal complianceBuy As ComplianceBuy) As ComplianceBuy
        Try
            DBHelper.BeginTrans()

            complianceBuy.ComplianceBuyId = "0000"
            complianceBuy.VendorId = ""

            DBHelper.Save(complianceBuy)

            DBHelper.CommitTrans()

            Return complianceBuy

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region "Compliance Buy Training"
    ''' <summary>
    ''' Returns the scheduled-training items whose TrainingType and ScheduledDate both equal the
    ''' arguments; the collection is created before the search, so callers receive a collection even
    ''' when nothing matches.
    ''' </summary>
    Public Function GetTrainingScheduledListItems(ByVal trainingType As String, ByVal trainingDate As Date) As TrainingScheduledItems
        Dim trainingScheduledListItems As TrainingScheduledItems
        Try
            trainingScheduledListItems = New TrainingScheduledItems

            Dim filters As New Filters
            filters.Add(New Filter("TrainingType", OperatorType.Equal, trainingType))
            filters.Add(New Filter("ScheduledDate", OperatorType.Equal, trainingDate))

            DBHelper.Search(Mapping.TrainingScheduledListItemMapping.GetMappings, trainingScheduledListItems, filters)
            filters = Nothing
        Catch ex As Exception
            Throw ex
        Finally
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return trainingScheduledListItems
    End Function
#End Region

#Region "Compliance Buy List"

    ''' <summary>
    ''' Builds a compliance-buy list in two reads: first the header row loaded by its id, then every
    ''' check whose ComplianceBuyListId matches, which is attached as Checks.
    ''' </summary>
    Public Function GetComplianceBuyList(ByVal complianceBuyListId As Integer) As ComplianceBuyListItem

        Dim filters As New Filters
        Dim checks As New ComplianceBuyListChecks

        Try
            Dim complianceBuyList As New ComplianceBuyListItem()
            complianceBuyList.ComplianceBuyListId = complianceBuyListId

            DBHelper.Load(complianceBuyList)

            filters.Add(New Filter("ComplianceBuyListId", OperatorType.Equal, complianceBuyListId))

            DBHelper.Search(Mapping.ComplianceBuyListCheckMapping.GetMappings(), checks, filters)

            ' Setting filters and checks to Nothing in Finally only drops these local references;
            ' the list returned still holds the checks collection.
            complianceBuyList.Checks = checks

            Return complianceBuyList
        Catch ex As Exception
            Throw ex
        Finally
            'Release the filters object
            filters = Nothing
            'Release the checks object
            checks = Nothing
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Saves a compliance-buy list as a follow-up activity of type 47, then its checks and header
    ''' under that activity's id, then links it to parentId. All of this runs in one transaction, so
    ''' a failure at any step leaves none of these rows.
    ''' </summary>
    Public Function SaveComplianceBuyList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal complianceBuyList As ComplianceBuyListItem) As FollowupActivity
        Try
            Dim followupActivity As FollowupActivity
            Dim complianceBuyListCheck As ComplianceBuyListCheck

            followupActivity = New FollowupActivity

            DBHelper.BeginTrans()

            With followupActivity
                .VendorId = complianceBuyList.VendorId
                .Type = 47
                .StartDate = startDate
            End With

            ' Reassigned from the return value so FollowUpActivityId holds the id produced by the
            ' save, which every later step keys on.
            followupActivity = SaveFollowupActivity(followupActivity)

            ' The checks are saved under the follow-up activity's id, which is also the list's id.
            For Each complianceBuyListCheck In complianceBuyList.Checks
                ' Any list id already on a check is overwritten with the new activity's id.
                complianceBuyListCheck.ComplianceBuyListId = followupActivity.FollowUpActivityId
                DBHelper.Save(complianceBuyListCheck)
            Next

            complianceBuyList.ComplianceBuyListId = followupActivity.FollowUpActivityId
            DBHelper.Save(complianceBuyList)

            ' The link to the parent is made last, after every row it refers to exists; parentId
            ' and isEvent are passed to SaveRelationship unchanged.
            SaveRelationship(parentId, followupActivity.FollowUpActivityId, isEvent)

            DBHelper.CommitTrans()

            Return followupActivity
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function



#End Region

#Region "Returned Compliance Buy"

    ''' <summary>
    ''' Assembles a returned compliance buy from the header loaded by ReturnedId, its violations,
    ''' its checks, and, for each check, the violations stored under that check's own ReturnedId,
    ''' which costs one extra call per check.
    ''' </summary>
    Public Function GetReturnedComplianceBuy(ByVal followupActivityId As Integer) As ReturnedComplianceBuy

        Try
            Dim returnedComplianceBuy As New ReturnedComplianceBuy()

            returnedComplianceBuy.ReturnedId = followupActivityId

            DBHelper.Load(returnedComplianceBuy)

            With returnedComplianceBuy
                .Violations = GetViolations(followupActivityId, False)
                .ReturnedComplianceBuyChecks = GetReturnedComplianceBuyChecks(followupActivityId)
                For Each returnedComplianceBuyCheck As ReturnedComplianceBuyCheck In .ReturnedComplianceBuyChecks
                    returnedComplianceBuyCheck.ReturnedCompCheckViolations = GetReturnedCompCheckViolations(returnedComplianceBuyCheck.ReturnedId)
                Next

            End With

            Return returnedComplianceBuy
        Catch ex As Exception
            Throw ex
        Finally
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Creates or updates a returned compliance buy as a type 5 follow-up activity, then for each
    ''' returned check verifies its food instrument, saves the check and reconciles its violations.
    ''' A pFollowupActivityId of 0 creates a new activity and links it to parentId; any other value
    ''' loads that activity and rewrites it. All writes share one transaction, so a wrong serial
    ''' number or any other exception rolls back the activity, the header and every check saved so
    ''' far.
    ''' </summary>
    Public Function SaveReturnedComplianceBuy(ByVal startDate As Date, _
                                              ByVal parentId As Integer, _
                                              ByVal isParentEvent As Boolean, _
                                              ByVal NOTUSED_eventId As Integer, _
                                              ByVal pFollowupActivityId As Integer, _
                                              ByVal returnedComplianceBuy As ReturnedComplianceBuy, _
                                              ByVal Edited As Boolean) As FollowupActivity


        ' True by default, so only a brand-new activity is linked to its parent; an edit keeps its
        ' existing link.
        Dim allowSaveRelationship As Boolean = True

        Try

            Dim returnedOn As Date
            Dim returnedFIOK As Boolean

            Dim vListOfViolationTypeCodes() As String
            Dim vViolationTypeCode As String
            Dim vViolationId As Integer
            Dim viccs As Integer
            Dim vReturnViolationTypeCodes() As String

            Dim vListOfViolationTypeCodesInFollowUpActivity As System.Collections.Generic.List(Of String)
            Dim vListOfFollowUpActivityViolationId As System.Collections.Generic.List(Of Integer)
            Dim vListOfViolationTypeCodesInReturnedComplianceBuyCheckByDetails As System.Collections.Generic.List(Of String)

            Dim vLinkedFollowupActivity As FollowupActivity

            ' The inner Try rolls back on failure and rethrows; the outer Finally then closes the
            ' connection, so closing always happens after any rollback.
            Try
                DBHelper.BeginTrans()
                Dim vFollowupActivity As FollowupActivity = New FollowupActivity

                If pFollowupActivityId <> 0 Then
                    allowSaveRelationship = False
                    vFollowupActivity.FollowUpActivityId = pFollowupActivityId
                    ' Loading first keeps the stored fields that the With block below does not
                    ' overwrite.
                    DBHelper.Load(vFollowupActivity)
                End If

                With vFollowupActivity
                    .StartDate = startDate
                    .Type = 5
                    .VendorId = returnedComplianceBuy.VendorId
                    ' Points are reset and then summed over every violation on the returned buy,
                    ' so totals never pile up across edits. Example: violations of 3 and 2 points
                    ' give 5, whatever the activity held before.
                    .SanctionPoints = 0

                    If returnedComplianceBuy.Violations IsNot Nothing Then
                        For Each violation As Violation In returnedComplianceBuy.Violations
                            .SanctionPoints += violation.SanctionPoints
                        Next
                    End If

                    .CreateUserId = returnedComplianceBuy.CreateUserId
                    .ModifyUserId = returnedComplianceBuy.ModifyUserId
                End With

                vFollowupActivity = SaveFollowupActivity(vFollowupActivity)

                ' The header shares the follow-up activity's id, as the checks do through
                ' ReturnedComplianceBuyId below.
                returnedComplianceBuy.ReturnedId = vFollowupActivity.FollowUpActivityId
                DBHelper.Save(returnedComplianceBuy)

                ' Holds the food-instrument set of the first check; every later check must belong
                ' to the same set or the save is aborted. Example: checks in sets 7 and 7 pass;
                ' checks in sets 7 and 9 fail on the second.
                Dim foodInstrumentSetId As Integer = 0
                For Each returnedComplianceBuyCheck As ReturnedComplianceBuyCheck In returnedComplianceBuy.ReturnedComplianceBuyChecks

                    ' Reset for each check so that a success on an earlier check cannot carry
                    ' over.
                    returnedFIOK = False

                    returnedComplianceBuyCheck.ReturnedComplianceBuyId = vFollowupActivity.FollowUpActivityId
                    Dim filters As New Filters
                    Dim foodInstruments As New FoodInstruments.FoodInstruments
                    ' The instrument is matched on serial number, program code and delivery system
                    ' together, and only the first match is used.
                    filters.Add(New Filter("SerialNo", OperatorType.Equal, returnedComplianceBuyCheck.SerialNo))
                    filters.Add(New Filter("ProgramCode", OperatorType.Equal, returnedComplianceBuyCheck.ProgramCode))
                    filters.Add(New Filter("DeliverySystemType", OperatorType.Equal, returnedComplianceBuyCheck.DeliverySystemType))
                    DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentMapping.GetMappings, foodInstruments, filters)
                    If foodInstruments.Count > 0 Then
                        filters = New Filters
                        Dim foodInstrumentSets As New FoodInstruments.FoodInstrumentSets
                        filters.Add(New Filter("FoodinstrumentSetId", OperatorType.Equal, foodInstruments(0).FoodinstrumentSetId))
                        ' The set must be flagged as a compliance buy; an instrument from any
                        ' other set leaves returnedFIOK False.
                        filters.Add(New Filter("IsComplianceBuy", OperatorType.Equal, True))
                        DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentSetMapping.GetMappings, foodInstrumentSets, filters)
                        If foodInstrumentSets.Count > 0 Then
                            returnedComplianceBuyCheck.FoodInstrumentId = foodInstruments(0).FoodinstrumentId
                            ' Overwritten on each matched check, so the value that reaches
                            ' ModifyDate comes from the last check processed.
                            returnedOn = foodInstrumentSets.Item(0).FirstUseDate

                            If foodInstrumentSetId = 0 Then
                                foodInstrumentSetId = foodInstruments(0).FoodinstrumentSetId
                                returnedFIOK = True
                            ElseIf foodInstrumentSetId <> 0 AndAlso foodInstrumentSetId = foodInstruments(0).FoodinstrumentSetId Then
                                returnedFIOK = True
                            End If
                        End If
                    End If
                    If returnedFIOK = False Then
                        ' Throwing here rolls back everything saved in this call, including the
                        ' activity and the header.
                        Throw New Exception("The Serial/Voucher Number entered is wrong.")
                    End If

                    DBHelper.Save(returnedComplianceBuyCheck)

                    ' The three lists are rebuilt for each check so codes from one check never
                    ' affect another.
                    vListOfViolationTypeCodesInFollowUpActivity = New System.Collections.Generic.List(Of String)
                    vListOfFollowUpActivityViolationId = New System.Collections.Generic.List(Of Integer)
                    vListOfViolationTypeCodesInReturnedComplianceBuyCheckByDetails = New System.Collections.Generic.List(Of String)

                    ' Create Followup Activity List for this Compliance Buy Check
                    If returnedComplianceBuyCheck.OriginalViolationTypeCodeActivityPairs <> String.Empty Then
                        'Split OriginalViolationTypeCodeActivityPairs into list of Activity breaks down, first is ViolationTypeCode and the second is ActivityId
                        vListOfViolationTypeCodes = returnedComplianceBuyCheck.OriginalViolationTypeCodeActivityPairs.Split(",")
                        ' Each comma-separated entry must have the form code|id with an Int32 id.
                        ' An entry without the separator or with a non-numeric id raises an
                        ' exception and rolls back the save. Example: "A|101,B|102" gives codes A
                        ' and B with ids 101 and 102.
                        If vListOfViolationTypeCodes.Length > 0 Then
                            For vI As Integer = 0 To vListOfViolationTypeCodes.Length - 1
                                vViolationTypeCode = String.Empty
                                vViolationId = 0
                                vReturnViolationTypeCodes = vListOfViolationTypeCodes(vI).Split("|")
                                If vReturnViolationTypeCodes.Length > 0 Then
                                    vViolationTypeCode = vReturnViolationTypeCodes(0)
                                    vViolationId = Convert.ToInt32(vReturnViolationTypeCodes(1))
                                    ' The two lists are parallel: position i of the codes list
                                    ' belongs to position i of the ids list, which the removal and
                                    ' lookup steps below rely on.
                                    vListOfViolationTypeCodesInFollowUpActivity.Add(vViolationTypeCode)
                                    vListOfFollowUpActivityViolationId.Add(vViolationId)
                                End If

                            Next
                        End If
                    End If

                    ' Check if ReturnedComplianceBuyCheckViolations has details
                    If returnedComplianceBuyCheck.ReturnedCompCheckViolations IsNot Nothing Then

                        ' Check if the violation and Activity is still there, If not, remove it, else update it
                        If vListOfViolationTypeCodesInFollowUpActivity.Count > 0 Then
                            ' Create the ViolationTypeCode List
                            For Each returnedCompCheckViolation As ReturnedCompCheckViolation In returnedComplianceBuyCheck.ReturnedCompCheckViolations
                                ' Collects the codes still selected for this check.
                                vListOfViolationTypeCodesInReturnedComplianceBuyCheckByDetails.Add(returnedCompCheckViolation.ViolationTypeCode)
                            Next

                            ' Any earlier code missing from the current selection is undone: its
                            ' follow-up and descendants are deleted, then its check-violation row.
                            ' Example: earlier pairs A|101 and B|102 with only B now selected
                            ' delete follow-up 101 and the A row.
                            For vI As Integer = 0 To vListOfViolationTypeCodesInFollowUpActivity.Count - 1
                                If Not vListOfViolationTypeCodesInReturnedComplianceBuyCheckByDetails.Contains(vListOfViolationTypeCodesInFollowUpActivity(vI)) Then
                                    viccs = vListOfFollowUpActivityViolationId(vI)
                                    'remove the Violation, Activity and Sub Activities and get rid of its child
                                    DeleteFollowupWithChildren(viccs)

                                    ' remove Violation from ReturnedCompCheckViolation
                                    Dim vDeleteReturnedCompCheckViolation As ReturnedCompCheckViolation = New ReturnedCompCheckViolation
                                    vDeleteReturnedCompCheckViolation.ReturnedId = returnedComplianceBuyCheck.ReturnedId
                                    vDeleteReturnedCompCheckViolation.ViolationTypeCode = vListOfViolationTypeCodesInFollowUpActivity(vI)
                                    vDeleteReturnedCompCheckViolation.ViolationId = viccs
                                    DBHelper.Load(vDeleteReturnedCompCheckViolation)
                                    DBHelper.Delete(vDeleteReturnedCompCheckViolation)

                                    vDeleteReturnedCompCheckViolation = Nothing
                                End If
                            Next
                        End If

                        ' Each still-selected violation is saved through SaveViolation as a child
                        ' of the returned buy's follow-up, reusing the earlier violation id when
                        ' its code appeared in the pairs. The check-violation row is then written
                        ' only if it differs from the stored one.
                        For Each vReturnedCompCheckViolation As ReturnedCompCheckViolation In returnedComplianceBuyCheck.ReturnedCompCheckViolations
                            vReturnedCompCheckViolation.ReturnedId = returnedComplianceBuyCheck.ReturnedId

                            vLinkedFollowupActivity = Nothing
                            ' Because of the Exit For, only the first violation whose serial
                            ' number and code both match this check is used.
                            For Each violation As Violation In returnedComplianceBuy.Violations
                                If violation.SerialNumber = returnedComplianceBuyCheck.SerialNo And
                                    violation.ViolationTypeCode = vReturnedCompCheckViolation.ViolationTypeCode Then
                                    If vListOfViolationTypeCodesInFollowUpActivity.Count > 0 AndAlso _
                                        vListOfViolationTypeCodesInFollowUpActivity.Contains(violation.ViolationTypeCode) Then
                                        Dim vIndex As Integer = 0
                                        For vI As Integer = 0 To vListOfViolationTypeCodesInFollowUpActivity.Count - 1
                                            If vListOfViolationTypeCodesInFollowUpActivity(vI) = violation.ViolationTypeCode Then
                                                ' The stored id is put on the violation before
                                                ' SaveViolation, so that call receives the id of the
                                                ' earlier follow-up for this code.
                                                violation.ViolationId = vListOfFollowUpActivityViolationId(vI)
                                                Exit For
                                            End If

                                        Next

                                    End If
                                    ' The follow-up returned by SaveViolation is also added to the
                                    ' FollowupActivities collection of the activity handed back to
                                    ' the caller.
                                    vLinkedFollowupActivity = SaveViolation(startDate, vFollowupActivity.FollowUpActivityId, False, violation, String.Empty, 0, False)
                                    vFollowupActivity.FollowupActivities.Add(vLinkedFollowupActivity)
                                    Exit For
                                End If

                            Next


                            ' When no violation matched, the row keeps whatever ViolationId it
                            ' arrived with.
                            If vLinkedFollowupActivity IsNot Nothing Then
                                vReturnedCompCheckViolation.ViolationId = vLinkedFollowupActivity.FollowUpActivityId
                            End If
                            Dim vSaveNew As Boolean = True
                            Dim vOriginalReturnedCompCheckViolation As ReturnedCompCheckViolation = New ReturnedCompCheckViolation
                            With vOriginalReturnedCompCheckViolation
                                .ReturnedId = vReturnedCompCheckViolation.ReturnedId
                                .ViolationTypeCode = vReturnedCompCheckViolation.ViolationTypeCode
                            End With

                            DBHelper.Load(vOriginalReturnedCompCheckViolation)

                            ' A save is skipped only when the stored row has the same ReturnedId,
                            ' code and ViolationId; any difference, including a new violation id
                            ' from SaveViolation, leads to a save.
                            If vOriginalReturnedCompCheckViolation.ReturnedId = vReturnedCompCheckViolation.ReturnedId AndAlso vOriginalReturnedCompCheckViolation.ViolationTypeCode = vReturnedCompCheckViolation.ViolationTypeCode AndAlso vOriginalReturnedCompCheckViolation.ViolationId = vReturnedCompCheckViolation.ViolationId Then
                                vSaveNew = False
                            End If

                            vOriginalReturnedCompCheckViolation = vReturnedCompCheckViolation

                            If vSaveNew Then
                                DBHelper.Save(vReturnedCompCheckViolation)
                            End If
                        Next

                    Else ' If ReturnedComplianceBuyCheckByDetails does not have a record, meaning the user unchecked all the Violations
                        ' This should remove all the Violations associated to that Clinic 

                        If vListOfViolationTypeCodesInFollowUpActivity.Count > 0 Then
                            'remove the Violation, Activity and Sub Activities and get rid of its child

                            For vI As Integer = 0 To vListOfViolationTypeCodesInFollowUpActivity.Count - 1
                                ' No selected violations remain for this check, so every code from
                                ' the earlier pairs is undone as above: first the follow-up tree,
                                ' then the check-violation row.
                                viccs = vListOfFollowUpActivityViolationId(vI)
                                DeleteFollowupWithChildren(viccs)

                                ' remove Violation from ReturnedCompCheckViolation
                                Dim vDeleteReturnedCompCheckViolation As ReturnedCompCheckViolation = New ReturnedCompCheckViolation
                                vDeleteReturnedCompCheckViolation.ViolationId = viccs
                                vDeleteReturnedCompCheckViolation.ReturnedId = returnedComplianceBuyCheck.ReturnedId
                                vDeleteReturnedCompCheckViolation.ViolationTypeCode = vListOfViolationTypeCodesInFollowUpActivity(vI)
                                DBHelper.Load(vDeleteReturnedCompCheckViolation)
                                DBHelper.Delete(vDeleteReturnedCompCheckViolation)

                                vDeleteReturnedCompCheckViolation = Nothing
                            Next
                        End If
                    End If
                Next
                ' Only a newly created activity, with pFollowupActivityId 0, is linked to parentId
                ' here.
                If allowSaveRelationship Then
                    SaveRelationship(parentId, vFollowupActivity.FollowUpActivityId, isParentEvent)
                End If
                DBHelper.CommitTrans()

                ' Set after the commit and only on the returned object; it holds the first-use
                ' date of the matched set, or the default Date value when the buy has no checks.
                vFollowupActivity.ModifyDate = returnedOn

                Return vFollowupActivity
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            End Try
        Finally
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Looks up a serial number and, when its first matching food instrument belongs to a set
    ''' flagged as a compliance buy, returns a new check prefilled with the instrument id, delivery
    ''' system, paid amount and paid date; otherwise it returns Nothing. The search uses the serial
    ''' number alone, so the first match across program codes and delivery systems is taken.
    ''' </summary>
    Public Function CheckReturnBuyComplianceBuySerialNo(ByVal SerialNo As String) As ReturnedComplianceBuyCheck
        Dim returnedComplianceBuyCheck As ReturnedComplianceBuyCheck = Nothing
        Try
            Dim filters As New Filters
            Dim foodInstruments As New FoodInstruments.FoodInstruments
            filters.Add(New Filter("SerialNo", OperatorType.Equal, SerialNo))
            DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentMapping.GetMappings, foodInstruments, filters)
            If foodInstruments.Count > 0 Then
                filters = New Filters
                Dim foodInstrumentSets As New FoodInstruments.FoodInstrumentSets
                filters.Add(New Filter("FoodinstrumentSetId", OperatorType.Equal, foodInstruments(0).FoodinstrumentSetId))
                filters.Add(New Filter("IsComplianceBuy", OperatorType.Equal, True))
                DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentSetMapping.GetMappings, foodInstrumentSets, filters)
                If foodInstrumentSets.Count > 0 Then
                    returnedComplianceBuyCheck = New ReturnedComplianceBuyCheck
                    returnedComplianceBuyCheck.FoodInstrumentId = foodInstruments(0).FoodinstrumentId
                    returnedComplianceBuyCheck.DeliverySystemType = foodInstruments(0).DeliverySystemType
                    If foodInstruments(0).PaidAmount <> String.Empty Then
                        ' PaidAmount is a string; it is converted only when non-empty, and CDec
                        ' raises on text that is not a number.
                        returnedComplianceBuyCheck.RedeemedAmount = CDec(foodInstruments(0).PaidAmount)
                    End If
                    returnedComplianceBuyCheck.BankDate = foodInstruments(0).PaidDate
                    ' The status code is set to "10" only when the paid amount is positive and the
                    ' paid date is later than Date.MinValue; otherwise it is left as constructed.
                    ' Example: PaidAmount "0" leaves it unset.
                    If foodInstruments(0).PaidAmount <> String.Empty AndAlso CDbl(foodInstruments(0).PaidAmount) > 0 AndAlso foodInstruments(0).PaidDate > Date.MinValue Then
                        returnedComplianceBuyCheck.ReturnedStatusCode = CStr(10)
                    End If
                Else
                    returnedComplianceBuyCheck = Nothing
                End If
            Else
                returnedComplianceBuyCheck = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return returnedComplianceBuyCheck
    End Function

    ''' <summary>
    ''' Returns the FoodInstrumentId of the first check stored under the given returned compliance
    ''' buy, or 0 when there is none.
    ''' </summary>
    Public Function GetReturnedFIByComplianceBuyReturnedId(ByVal ReturnedComplianceBuyId As Integer) As Integer
        Dim foodInstrumentId As Integer = 0
        Try
            Dim filters As New Filters
            Dim returnedComplianceBuyChecks As New ReturnedComplianceBuyChecks
            filters.Add(New Filter("ReturnedComplianceBuyId", OperatorType.Equal, ReturnedComplianceBuyId))
            DBHelper.Search(Mapping.ReturnedComplianceBuyCheckMapping.GetMappings(), returnedComplianceBuyChecks, filters)
            If returnedComplianceBuyChecks.Count > 0 Then
                foodInstrumentId = returnedComplianceBuyChecks(0).FoodInstrumentId
            End If
        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return foodInstrumentId
    End Function
#End Region

#End Region


#Region "Training Attended"

    ''' <summary>
    ''' Records training outcomes for a list of scheduled items in one transaction. An attended item
    ''' becomes a follow-up activity whose type depends on its TrainingType, plus a
    ''' TrainingAttendedItem keyed by that activity's id. A missed item, when violationType is
    ''' given, becomes a type 13 follow-up carrying that violation type's sanction points, plus a
    ''' Violation row. Each follow-up is then tied to the item's TrainingId through an
    ''' EventRelationship.
    ''' </summary>
    Public Sub SaveTrainingAttended(trainingScheduledListItems As TrainingScheduledItems, _
                                     ByVal trainingDescription As String, _
                                     violationType As String, _
                                     violationDescription As String, _
                                     ByVal trainingType As String, _
                                     ByVal userId As String)
        Try
            Dim trainingAttendedListItems As TrainingAttendedItems
            trainingAttendedListItems = New TrainingAttendedItems()

            Dim followupActivity As FollowupActivity
            Dim trainingscheduledListItem As TrainingScheduledItem
            Dim trainingAttendedListItem As TrainingAttendedItem
            Dim followupActivityType As Integer

            DBHelper.BeginTrans()

            For Each trainingscheduledListItem In trainingScheduledListItems
                Dim violation As Violation
                followupActivity = New FollowupActivity

                If trainingscheduledListItem.IsAttended Then
                    With followupActivity
                        .VendorId = trainingscheduledListItem.VendorId
                        .StartDate = trainingscheduledListItem.ScheduledDate

                        ' Each of the four training types maps to its own follow-up type code:
                        ' annual 41, interactive 45, new vendor 43, special 39.
                        Select Case trainingscheduledListItem.TrainingType
                            Case CInt(TrainingTypeEnum.ttAnnualTraining)
                                followupActivityType = 41
                            Case CInt(TrainingTypeEnum.ttInteractiveTraining)
                                followupActivityType = 45
                            Case CInt(TrainingTypeEnum.ttNewVendorTraining)
                                followupActivityType = 43
                            Case CInt(TrainingTypeEnum.ttSpecialTraining)
                                followupActivityType = 39
                        End Select

                        .Type = followupActivityType
                        .SanctionPoints = 0
                    End With
                    followupActivity = SaveFollowupActivity(followupActivity)

                    trainingAttendedListItem = New TrainingAttendedItem
                    With trainingAttendedListItem
                        .TrainingId = followupActivity.FollowUpActivityId
                        .VendorId = trainingscheduledListItem.VendorId
                        ' This TrainingType comes from the trainingType argument, while the
                        ' follow-up type above comes from the item itself.
                        .TrainingType = trainingType
                        .Attended = True
                        .AttendedDate = trainingscheduledListItem.ScheduledDate
                        ' The fiscal year is the current one at save time, not one derived from
                        ' the attended date.
                        .FiscalYear = WIC.Common.Utilities.GetCurrentFiscalYear
                    End With
                    DBHelper.Save(trainingAttendedListItem)
                Else
                    ' When violationType is Nothing, a missed item writes no rows.
                    If violationType IsNot Nothing Then
                        With followupActivity
                            .Type = "13"
                            .VendorId = trainingscheduledListItem.VendorId
                            .SanctionPoints = GetSanctionPoints(violationType)
                            ' The start date comes from the first item in the list, while
                            ' OccurredDate below uses this item's own date.
                            .StartDate = trainingScheduledListItems.Item(0).ScheduledDate
                        End With

                        SaveFollowupActivity(followupActivity)

                        violation = New Violation
                        With violation
                            ' The violation shares the follow-up activity's id, read from the
                            ' object after SaveFollowupActivity.
                            .ViolationId = followupActivity.FollowUpActivityId
                            .ViolationTypeCode = violationType
                            .SanctionPoints = followupActivity.SanctionPoints
                            .VendorId = trainingscheduledListItem.VendorId
                            .OccurredDate = trainingscheduledListItem.ScheduledDate
                            ' Category comes from ViolationTypeCategory as it stands; source and
                            ' user come from the arguments.
                            .Category = ViolationTypeCategory
                            .ViolationSource = trainingDescription
                            .UserId = userId
                        End With

                        DBHelper.Save(violation)

                    End If

                End If

                ' The relationship is written only when the follow-up has a nonzero id, so missed
                ' items without a violation type get no link.
                If followupActivity.FollowUpActivityId <> 0 Then
                    Dim eventRelationship As New EventRelationship
                    eventRelationship.EventId = trainingscheduledListItem.TrainingId
                    eventRelationship.FollowupActivityId = followupActivity.FollowUpActivityId
                    DBHelper.Save(eventRelationship)
                End If

            Next


            DBHelper.CommitTrans()

        Catch ex As Exception
            ' A failure on any item rolls back the rows of every item in the list.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            'Close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

#End Region

End Class
