' Reprints food instrument sets, marks instruments lost or stolen, and reads outstanding sets,
' household issuances, history and EBT cross-reference data through DBHelper. SaveReprintData is
' the only method here that begins a transaction. It copies each set, its instruments and their
' items as new rows, reserves a print id for each instrument, and queues print inserts that run
' just before commit. It then groups the reprinted sets by StateWicId for the caller. Every method
' closes the shared DBHelper connection in its Finally block only when no transaction is open, so
' a caller's outer transaction keeps its connection.
Imports WIC.Utilities
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.ExtensionMethods
Partial Public Class FoodInstrumentsManager
    Inherits BusinessManagerBase

#Region "Manager and reprint"
    ''' <summary>
    ''' This function issues repritns
    ''' </summary>
    ''' <returns>FoodInstrumentIssuanceList</returns>
    ''' <remarks></remarks>
    Public Function SaveReprintData(ByVal FISets As WIC.FoodInstruments.FoodInstrumentSets, ByVal reprintFoodInstruments As WIC.FoodInstruments.FoodInstruments, ByVal benefitsRePrintReasonEnum As WIC.Common.BenefitsRePrintReasonEnum, ByVal ReplaceSet As Boolean, Optional ByVal voidReprint As Boolean = False) As WIC.FoodInstruments.FoodInstrumentIssuanceList
        ' Everything up to CommitTrans runs in one transaction, so a failure on any set,
        ' instrument, item or print insert undoes the whole reprint before the exception is
        ' rethrown.
        Try
            'start a new database transaction
            DBHelper.BeginTrans()
            Dim sysMgr As New SystemManager
            Dim oldFoodInstrumentId As Integer
            Dim oldFoodInstrumentSetId As Integer
            Dim updateStatement As String
            Dim searchFilters As Filters
            Dim aParticipant As Member
            Dim oldStateWic As String = String.Empty
            Dim updateFlag As String

            searchFilters = New Filters

            Dim FISetIssuanceList As New FoodInstrumentIssuanceList
            Dim FISetIssuance As FoodInstrumentIssuance
            'setIssuanceUpdates
            Dim setIssuanceStatements As New ArrayList
            Dim FIPrintStatements As New ArrayList
            ' Starts at -1 so the first increment gives 0, the index of the first id added to
            ' setIssuanceStatements; for example, the third instrument across all sets gets
            ' FIPrintId 2 and reads setIssuanceStatements(2).
            Dim FIPrintId As Integer = -1
            For Each FoodInstrumentSet As WIC.FoodInstruments.FoodInstrumentSet In FISets
                ' Get original Food Instrument Set
                updateFlag = FoodInstrumentSet.Mailed ' Keep checked print flag

                DBHelper.Load(FoodInstrumentSet)
                ' The original id is kept before the object is turned into a new record, because
                ' the instruments to reprint are still found by the old set id.
                oldFoodInstrumentSetId = FoodInstrumentSet.FoodInstrumentSetID
                CopyObjectAsNew(FoodInstrumentSet)
                ' With the id cleared, the Save below writes a new set, and the instruments and
                ' items are then linked to whatever id that Save leaves on the object.
                FoodInstrumentSet.FoodInstrumentSetID = 0
                FoodInstrumentSet.Mailed = updateFlag
                FoodInstrumentSet.IssuedDate = Date.Today

                ' Either a void reprint or a full replacement marks the new set's UpdateRecord as
                ' "N"; otherwise the value copied from the original set is kept.
                If voidReprint Then
                    FoodInstrumentSet.UpdateRecord = "N"
                End If

                'Voiding assumes are part of the same decision to update 
                If ReplaceSet = True Then
                    'set the update flag on the new FoodInstrumentSet to N
                    FoodInstrumentSet.UpdateRecord = "N"
                End If

                'save the foodInstrumentSet
                DBHelper.Save(FoodInstrumentSet)


                ' Get the line items from the original FoodInstrument set
                searchFilters = New Filters
                searchFilters.Add(New Filter("FoodInstrumentSetId", OperatorType.Equal, oldFoodInstrumentSetId), ComparerType.[And])

                ' A full replacement reloads every instrument of the original set from the
                ' database; otherwise only the instruments in reprintFoodInstruments that belong
                ' to this set are reprinted, so part of a set can be reprinted.
                If ReplaceSet Then
                    FoodInstrumentSet.FoodInstruments = New FoodInstruments
                    DBHelper.Search(Mapping.FoodInstrumentMapping.GetMappings(), FoodInstrumentSet.FoodInstruments, searchFilters)
                Else
                    FoodInstrumentSet.FoodInstruments = reprintFoodInstruments.Search(searchFilters)
                End If
                For Each FoodInstrument As WIC.FoodInstruments.FoodInstrument In FoodInstrumentSet.FoodInstruments
                    FIPrintId = FIPrintId + 1
                    ' The old id is kept so the original instrument's items can still be found
                    ' after the copy clears the id.
                    oldFoodInstrumentId = FoodInstrument.FoodinstrumentId
                    CopyObjectAsNew(FoodInstrument)

                    FoodInstrument.FoodinstrumentId = 0
                    FoodInstrument.FoodinstrumentSetId = FoodInstrumentSet.FoodInstrumentSetID
                    ' The copy starts clean: void, lost and stolen markers are reset to their
                    ' empty values, the e-signature link is cleared and the row is flagged as a
                    ' reprint.
                    FoodInstrument.VoidedDate = Date.MinValue
                    FoodInstrument.VoIdReason = ""
                    FoodInstrument.UpdateRecordCode = "N"
                    FoodInstrument.ReportedLostDate = Date.MinValue
                    FoodInstrument.ReportedStolenDate = Date.MinValue
                    FoodInstrument.FoodInstrumentEsignId = 0
                    FoodInstrument.Reprint = True

                    DBHelper.Save(FoodInstrument)

                    'load and copy all the foodinstrument items
                    searchFilters = New Filters
                    searchFilters.Add(New Filter("FoodInstrumentId", OperatorType.Equal, oldFoodInstrumentId), ComparerType.[And])

                    ' Items are searched by the old instrument id but loaded into the new
                    ' instrument's collection, then relinked to the new instrument and set ids and
                    ' saved together.
                    DBHelper.Search(Mapping.FoodInstrumentItemMapping.GetMappings(), _
                                        FoodInstrument.FoodInstrumentItems, _
                                        searchFilters)
                    For Each item As FoodInstrumentItem In FoodInstrument.FoodInstrumentItems
                        CopyObjectAsNew(item)
                        item.FoodInstrumentId = FoodInstrument.FoodinstrumentId
                        item.FoodInstrumentSetId = FoodInstrumentSet.FoodInstrumentSetID
                    Next
                    DBHelper.Save(FoodInstrument.FoodInstrumentItems)

                    ' These fields are set after the items are saved, so that Save does not write
                    ' them; they fill in the returned objects with serial number, description and
                    ' cash-value flag.
                    For Each item As FoodInstrumentItem In FoodInstrument.FoodInstrumentItems
                        item.SerialNo = FoodInstrument.SerialNo
                        item.Description = GetItemDescriptionWithLinkedItems(item.DistributionItemId, _
                                                item.FoodItemId, Convert.ToDouble(item.ItemQuantity))
                        Dim distributionItems As New FooddistributionItems
                        Dim distributionItemsLdm As New LocalReferenceData
                        ' The distribution item reference data is loaded again for each item and
                        ' then narrowed to this item's DistributionItemId.
                        distributionItemsLdm.GetData(LocalReferenceData.TableEnum.DistributionItems, _
                                            Mapping.FoodDistributionItemMapping.GetMappings(), _
                                            distributionItems, Nothing, False)
                        searchFilters = New Filters
                        searchFilters.Add(New Filter("DistributionItemId", OperatorType.Equal, item.DistributionItemId), ComparerType.[And])
                        distributionItems = distributionItems.Search(searchFilters)
                        ' The flag is set only when exactly one distribution item matches; with
                        ' zero or several matches IsCashValueFoodItem keeps the value copied from
                        ' the original item.
                        If distributionItems.Count = 1 Then
                            ' A BaseFoodCategoryId of "L" sets the flag to True, and any other
                            ' category sets it to False.
                            If distributionItems(0).BaseFoodCategoryId = "L" Then
                                item.IsCashValueFoodItem = True
                            Else
                                item.IsCashValueFoodItem = False
                            End If
                        End If
                    Next
                    Dim fiPrint As New FoodInstrumentPrint
                    ' The machine id has single quotes doubled before it goes into the SQL text.
                    ' The batch declares an output variable, runs the procedure and selects the
                    ' variable, so ExecuteScalar returns the next print id.
                    updateStatement = "Declare @FoodInstrumentPrintId int; " & _
                    " Exec dbo.GetNextFoodInstrumentPrintId '" & GetMachineId().Replace("'", "''") & "', @FoodInstrumentPrintId output; select @FoodInstrumentPrintId"

                    ' The id is reserved inside the transaction and stored at the position
                    ' FIPrintId refers to.
                    setIssuanceStatements.Add(DBHelper.ExecuteScalar(updateStatement))

                    ' Account and transit numbers are read from BusinessRules for each print
                    ' record.
                    Dim accountNumber As String = BusinessRules.GetOnus
                    Dim bankTransitNo As String = BusinessRules.GetTransitNo

                    fiPrint.AccountNumber = accountNumber
                    fiPrint.BankTransitNumber = bankTransitNo
                    fiPrint.FoodInstrumentId = FoodInstrument.FoodinstrumentId
                    fiPrint.MachineId = System.Environment.MachineName
                    fiPrint.PrintReason = benefitsRePrintReasonEnum
                    fiPrint.SerialNumber = FoodInstrument.SerialNo
                    ' The print's user and creator are the instrument's CreateUserId, which was
                    ' copied from the original instrument.
                    fiPrint.UserId = FoodInstrument.CreateUserId
                    fiPrint.CreateUserId = FoodInstrument.CreateUserId
                    fiPrint.CreateDate = Now
                    fiPrint.ModifyUserId = fiPrint.CreateUserId
                    fiPrint.ModifyDate = fiPrint.CreateDate
                    fiPrint.FoodInstrumentPrintId = setIssuanceStatements(FIPrintId)
                    ' Only the insert SQL is built here; it runs at the end of the method, after
                    ' every set, instrument and item has been saved.
                    FIPrintStatements.Add(fiPrint.CreateInsert)
                Next
            Next

            ' Sorting puts each member's sets next to each other, so each change of StateWicId
            ' starts one issuance entry; for example, sets for members A, B, A sort to A, A, B and
            ' give two entries.
            FISets.Sort("StateWicId", SortDirection.Ascending)
            For Each fiSet As WIC.FoodInstruments.FoodInstrumentSet In FISets
                If oldStateWic <> fiSet.StateWicId Then
                    aParticipant = New Member()
                    aParticipant.StateWicId = fiSet.StateWicId
                    DBHelper.Load(aParticipant)
                    FISetIssuance = New FoodInstrumentIssuance()
                    FISetIssuance.FirstName = aParticipant.FirstName
                    FISetIssuance.MI = aParticipant.MiddleInitial
                    FISetIssuance.LastName = aParticipant.LastName
                    searchFilters = New Filters
                    searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, aParticipant.StateWicId), ComparerType.[And])
                    ' The issuance gets all of that member's sets from the sorted FISets list, not
                    ' only the set that triggered the new entry.
                    FISetIssuance.FoodInstrumentSets = FISets.Search(searchFilters)
                    FISetIssuanceList.Add(FISetIssuance)
                    oldStateWic = aParticipant.StateWicId
                End If
            Next
            ' The queued print inserts run in order inside the same transaction, just before
            ' commit.
            For i As Integer = 0 To FIPrintStatements.Count - 1
                DBHelper.ExecuteNonQuery(FIPrintStatements(i))
            Next
            DBHelper.CommitTrans()

            Return FISetIssuanceList

        Catch ex As Exception
            'In case of any errors rollback all changes
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' The connection is closed only when no transaction is still open, so a failed commit
            ' or rollback does not close it here.
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "Lost and Stolen Methods"

    ''' <summary>
    ''' Sets ReportedLostDate to dt on each instrument in a comma-separated list of serial numbers
    ''' and returns True once every save succeeds.
    ''' </summary>
    Public Function MarkFoodInstrumentLost(ByVal serialNumber As String, ByVal dt As Date) As Boolean
        Try
            Dim fis As New FoodInstruments
            Dim i As Integer
            Dim fi As FoodInstrument

            ' Entries are used exactly as Split returns them, without trimming, so text around a
            ' comma stays part of the serial number that is looked up.
            Dim serialNumbers() As String = serialNumber.Split(",")

            For i = 0 To serialNumbers.Length - 1

                fi = GetFoodInstrument(serialNumbers(i))

                fi.ReportedLostDate = dt

                ' Each instrument is saved on its own and no transaction is begun here, so an
                ' instrument already saved stays saved if a later serial number fails.
                DBHelper.Save(fi)

            Next

            Return True

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Works like MarkFoodInstrumentLost but sets ReportedStolenDate, with the same splitting and
    ''' save-per-serial-number behaviour.
    ''' </summary>
    Public Function MarkFoodInstrumentStolen(ByVal serialNumber As String, ByVal dt As Date) As Boolean
        Try
            Dim i As Integer
            Dim fi As FoodInstrument

            Dim serialNumbers() As String = serialNumber.Split(",")

            For i = 0 To serialNumbers.Length - 1

                fi = GetFoodInstrument(serialNumbers(i))

                fi.ReportedStolenDate = dt

                DBHelper.Save(fi)

            Next

            Return True

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region


#Region "Get Outstanding Sets"


    ''' <summary>
    ''' Returns a member's sets whose LastUseDate is on or after asOfDate, sorted by LastUseDate
    ''' descending before the final in-memory search.
    ''' </summary>
    Public Function GetOutStandingSets(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean) As FoodInstrumentSetListItems

        Dim setListItems As New FoodInstrumentSetListItems
        Dim searchFilters As New Filters

        Try
            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.[And])
            searchFilters.Add(New Filter("LastUseDate", OperatorType.GreaterThanEqual, asOfDate), ComparerType.[And])
            ' Only the StateWicId and LastUseDate filters exist when the database is queried.
            DBHelper.Search( _
                                Mapping.FoodInstrumentSetListItemMapping.GetMappings(), _
                                setListItems, _
                                searchFilters)
            ' The void, stolen and lost filters are added to the same Filters after the query, so
            ' they apply only in the in-memory Search at the end, which also applies the first two
            ' filters again.
            If Not includeVoidStolen Then
                ' A set passes only when all three dates equal Date.MinValue.
                searchFilters.Add(New Filter("VoidedDate", OperatorType.Equal, Date.MinValue), ComparerType.[And])
                searchFilters.Add(New Filter("ReportedStolenDate", OperatorType.Equal, Date.MinValue), ComparerType.[And])
                searchFilters.Add(New Filter("ReportedLostDate", OperatorType.Equal, Date.MinValue), ComparerType.[And])
            End If
            setListItems.Sort("LastUseDate", SortDirection.Descending)


            Return setListItems.Search(searchFilters)

        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region "GetMember Issuances"

    ''' <summary>
    ''' Loads every member issuance in a household and fills in each with food prescriptions as of
    ''' today, education contacts, certifications and, for some WIC statuses, pregnancy-related
    ''' details.
    ''' </summary>
    Public Function GetMemberIssuances(ByVal housholdId As String) As MemberIssuanceList
        Dim searchFilters As New Filters
        Try


            Dim issuanceList As New MemberIssuanceList
            searchFilters.Add(New Filter("HouseholdId", OperatorType.Equal, housholdId), ComparerType.[And])

            DBHelper.Search(Mapping.MemberIssuanceMapping.GetMappings(), _
                                issuanceList, _
                                searchFilters)
            ' Each member triggers further lookups, so the number of queries grows with the
            ' household size.
            For Each issuance As MemberIssuance In issuanceList
                issuance.FoodPrescriptions = GetFoodPrescriptions(issuance.StateWicId, Date.Today, issuance.DateOfbirth)

                issuance.EducationContacts = GetEducationContacts(issuance.StateWicId)
                issuance.Certifications = GetCertifications(issuance.StateWicId, False)

                ' Only breastfeeding or pregnant members get the mother-of-multiples flag, and
                ' only breastfeeding members also get the breastfeeding amount taken from linked
                ' infants.
                If issuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Or issuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                    issuance.IsMotherOfMultiples = GetIsMotherOfMultiples(issuance.StateWicId, issuance.WicStatusCode, issuance.PregnancyId)
                    If issuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then
                        issuance.AmountBreastfeedingCode = GetLinkedInfantsBreastfeedingAmount(issuance.StateWicId)
                    End If

                End If
            Next
            Return issuanceList

        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region


#Region "EBT Methods"
    ''' <summary>
    ''' Builds a filter only from the arguments that are filled in, so an empty id or agency, or a
    ''' date of Date.MinValue, leaves that condition out of the search.
    ''' </summary>
    Public Function GetFisByLastUseDate(ByVal householdId As String, ByVal stateWicId As String, ByVal dt As Date, ByVal agencyId As String) As FoodInstrumentListItems
        Try
            Dim FoodInstrumentListItems As New FoodInstrumentListItems
            Dim searchFilters As New Filters
            If householdId.Length > 0 Then
                searchFilters.Add(New Filter("HouseholdId", OperatorType.Equal, householdId), ComparerType.[And])
            End If
            If stateWicId.Length > 0 Then
                searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.[And])
            End If
            If dt > Date.MinValue Then
                searchFilters.Add(New Filter("LastUseDate", OperatorType.GreaterThanEqual, dt), ComparerType.[And])
            End If
            ' The agency id is trimmed before the length check, so whitespace alone counts as
            ' empty, but the untrimmed value is used in the filter.
            If agencyId.Trim.Length > 0 Then
                searchFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.[And])

            End If
            DBHelper.Search(Mapping.FoodInstrumentListItemMapping.GetMappings(), _
                                FoodInstrumentListItems, _
                                searchFilters)

            Dim item As FoodInstrumentListItem
            ' Each instrument found gets its items, with linked items, from a separate lookup.
            For Each item In FoodInstrumentListItems

                item.FoodInstrumentItems = Me.GetFoodInstrumentItemsWithLinkedItems(item.FoodInstrumentId, False)
            Next


            Return FoodInstrumentListItems

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the set history rows for one member, with no date or status filtering.
    ''' </summary>
    Public Function GetFISetHistory(ByVal stateWicId As String) As FISetHistoryItems
        Try

            Dim items As New FISetHistoryItems
            Dim searchFilters As New Filters


            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.[And])

            DBHelper.Search(Mapping.FISetHistoryItemMapping.GetMappings(), items, searchFilters)

            Return items

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the instrument history rows for one member, with no date or status filtering.
    ''' </summary>
    Public Function GetFIHistory(ByVal stateWicId As String) As FIHistoryItems
        Try

            Dim items As New FIHistoryItems
            Dim searchFilters As New Filters

            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.[And])

            DBHelper.Search(Mapping.FIHistoryItemMapping.GetMappings(), items, searchFilters)

            Return items

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' StateWicId is always filtered; category and date filters are added only when they differ
    ''' from their default values.
    ''' </summary>
    Public Function GetEBTFoodSets(ByVal stateWicId As String, _
                                   Optional ByVal BaseFoodCategoryID As String = "", _
                                   Optional ByVal AsofDate As Date = #1/1/1900# _
                                   ) As EBTFoodSets
        Try
            Dim myEBTFoodSets As New EBTFoodSets
            Dim searchFilters As New Filters
            searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.[And])
            If BaseFoodCategoryID <> "" Then
                searchFilters.Add(New Filter("BASEFOODCATEGORYID", OperatorType.Equal, BaseFoodCategoryID), ComparerType.[And])
            End If
            ' Nothing for a Date is Date.MinValue, so either that value or the declared default
            ' leaves out the LastUseDate filter.
            If AsofDate <> Nothing AndAlso AsofDate <> #1/1/1900# Then
                searchFilters.Add(New Filter("Lastusedate", OperatorType.GreaterThanEqual, AsofDate), ComparerType.[And])
            End If
            DBHelper.Search(Mapping.EBTFoodSetMapping.GetMappings(), _
                            myEBTFoodSets, _
                            searchFilters)

            Return myEBTFoodSets

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Matches EBT food sets whose issuance number is any value in the given integer array.
    ''' </summary>
    Public Function GetEBTFoodSetsByIssuanceNumbers(ByVal EBTIssuanceNumbers As Integer()) As EBTFoodSets
        Try
            Dim myEBTFoodSets As New EBTFoodSets
            Dim searchFilters As New Filters
            searchFilters.Add(New Filter("EBTISSUANCENBR", OperatorType.IsOneOf, EBTIssuanceNumbers), ComparerType.[And])
            DBHelper.Search(Mapping.EBTFoodSetMapping.GetMappings(), _
                            myEBTFoodSets, _
                            searchFilters)

            Return myEBTFoodSets

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Returns the cross-reference only when exactly one matches the set id; zero or several
    ''' matches both return Nothing.
    ''' </summary>
    Public Function GetEBTIssuanceCrossRef(ByVal foodInstrumentSetId As Integer) As EBTIssuanceCrossRef
        Try

            Dim xRefs As New EBTIssuanceCrossRefs
            Dim myXRef As New EBTIssuanceCrossRef
            Dim searchFilters As New Filters
            searchFilters.Add(New Filter("FoodInstrumentSetId", OperatorType.Equal, foodInstrumentSetId), ComparerType.[And])
            DBHelper.Search(Mapping.EBTIssuanceCrossRefMapping.GetMappings(), _
                                    xRefs, _
                                    searchFilters)
            If xRefs.Count = 1 Then
                Return xRefs(0)
            Else
                Return Nothing
            End If


        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' this method starts with a list of issuance numbers
    ''' if a benefit has been voided before the food instrumentsets
    ''' are moved to the historytable then
    ''' there is a specific cross ref record relating EBT Issuance numbers 999 to 
    ''' the voided eft Issuance Nbr
    ''' </summary>
    ''' <param name="IssuanceNumbers"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEBTIssuanceCrossrefs(ByVal IssuanceNumbers As String) As EBTIssuanceCrossRefs
        Try

            Dim xRefs As New EBTIssuanceCrossRefs
            Dim searchFilters As New Filters
            ' The comma-separated numbers are split without trimming and matched as strings; when
            ' nothing matches, the method returns Nothing rather than an empty collection.
            searchFilters.Add(New Filter("EBTISSUANCENBR", OperatorType.IsOneOf, CType(IssuanceNumbers.Split(","), String())), ComparerType.[And])
            DBHelper.Search(Mapping.EBTIssuanceCrossRefMapping.GetMappings(), _
                                    xRefs, _
                                    searchFilters)
            If xRefs.Count > 0 Then
                Return xRefs
            Else
                Return Nothing
            End If


        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region


 End Class
