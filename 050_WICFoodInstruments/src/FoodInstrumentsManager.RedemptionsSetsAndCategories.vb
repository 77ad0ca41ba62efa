' Reads and writes food instrument redemptions, peer-group prices, item details, signatures and
' reference lists, all through the shared DBHelper connection. Each public method either runs a
' stored procedure or SQL text, or fills a collection with DBHelper.Search and a Filters set, then
' rethrows any error. Every Finally block closes DBHelper.DatabaseConnection only when
' DBHelper.inTransaction is False, so a caller that holds a transaction keeps one open connection
' across several of these calls. AddPeerGroupFITypePrice is the one computation here: it sums
' prices per peer group, saves one price row per group and returns a single figure derived from
' those rows.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments.Mapping
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Common.modDBHelper

Partial Public Class FoodInstrumentsManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Maps each row from the stored procedure into a ServiceSiteRedemptionItem, in reader order.
    ''' An empty result gives an empty collection. Only the columns wrapped in IsDBNull checks
    ''' tolerate NULL; a NULL in any other column makes its CType throw, which ends the whole read.
    ''' </summary>
    Public Function GetServiceSiteRedemptionsByFoodInstrumentSetId(ByVal FoodInstrumentSetId As String) As ServiceSiteRedemptionItems

        Dim serviceSiteRedemptionItems As New ServiceSiteRedemptionItems
        Dim sql As String = "uspGetServiceSiteRedemptionsByFoodInstrumentSetId"
        Try
            Using command As New SqlClient.SqlCommand(sql, DBHelper.DatabaseConnection)
                With command
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Add("@FoodInstrumentSetId", SqlDbType.VarChar).Value = FoodInstrumentSetId
                End With
                Using reader As SqlDataReader = command.ExecuteReader
                    While reader.Read
                        Dim serviceSiteRedemptionItem As New ServiceSiteRedemptionItem
                        With serviceSiteRedemptionItem
                            .Id = CType(reader("Id"), Integer)
                            .StateWicId = CType(reader("StateWicId"), String)
                            .RecipientFirstName = CType(reader("RecipientFirstName"), String)
                            ' IIf returns Object and evaluates both branches. Reading the column
                            ' twice is harmless here, and the outer CType turns the result back
                            ' into a String.
                            .RecipientMiddleInitial = CType(IIf(IsDBNull(reader("RecipientMiddleInitial")), "", reader("RecipientMiddleInitial")), String)
                            .RecipientLastName = CType(reader("RecipientLastName"), String)
                            .FoodInstrumentId = CType(reader("FoodInstrumentId"), Integer)
                            ' A NULL set id becomes -1, so callers must treat -1 as "no set"
                            ' rather than as a real id.
                            .FoodInstrumentSetId = CType(IIf(IsDBNull(reader("FoodInstrumentSetId")), -1, reader("FoodInstrumentSetId")), Integer)
                            .IssuanceNumber = CType(reader("IssuanceNumber"), Integer)
                            .FoodItemId = CType(reader("FoodItemId"), Integer)
                            .DistributionItemId = CType(reader("DistributionItemId"), Integer)
                            .FoodItemCategory = CType(reader("FoodItemCategoryCode"), String)
                            .FoodItemCategoryName = CType(reader("FoodItemCategoryName"), String)
                            .FoodItemSubcategory = CType(reader("FoodItemSubcategoryCode"), String)
                            .FoodItemSubcategoryName = CType(reader("FoodItemSubcategoryName"), String)
                            .FoodItemDescription = CType(reader("FoodItemDescription"), String)
                            .Upc = CType(reader("Upc"), String)
                            .UpcPackageSizeUnits = CType(reader("UpcPackageSizeUnits"), Decimal)
                            .Quantity = CType(reader("Quantity"), Decimal)
                            .ClaimAmount = CType(reader("ClaimAmount"), Decimal)
                            .PaidAmount = CType(reader("PaidAmount"), Decimal)
                            ' Same -1 convention for a missing transaction type, narrowed to Short
                            ' to match the item's property.
                            .TransactionTypeId = CType(IIf(IsDBNull(reader("TransactionTypeId")), -1, reader("TransactionTypeId")), Short)
                            .Note = CType(IIf(IsDBNull(reader("Note")), "", reader("Note")), String)
                            .AgencyName = CType(reader("AgencyName"), String)
                            .ServiceSiteName = CType(reader("ServiceSiteName"), String)
                            .CreateUser = CType(reader("CreateUser"), String)
                            .CreateDate = CType(reader("CreateDate"), Date)
                        End With
                        serviceSiteRedemptionItems.Add(serviceSiteRedemptionItem)
                    End While
                End Using
                ' The Return sits inside the Using blocks, so the reader and command are disposed
                ' first, and then the Finally below runs.
                Return serviceSiteRedemptionItems
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs after the Return as well. Like the other methods here, it leaves the
            ' shared connection open while DBHelper.inTransaction is set.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            sql = String.Empty
        End Try

    End Function


    ''' <summary>
    ''' Writes one redemption row through the stored procedure. The argument order differs from the
    ''' parameter order below, so parameters are bound by name, not by position.
    ''' </summary>
    Public Sub SaveServiceSiteRedemption(ByVal IssuanceNumber As Long, ByVal FoodItemId As Long, ByVal DistributionItemId As Long, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Quantity As Decimal, ByVal ClaimAmount As Decimal, ByVal UserId As String, ByVal StateWicId As String, ByVal TransactionTypeId As Int16, ByVal Note As String)

        Dim sql As String = "uspSaveServiceSiteRedemption"
        Try
            Using command As New SqlClient.SqlCommand(sql, DBHelper.DatabaseConnection)
                With command
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = StateWicId
                    .Parameters.Add("@DistributionItemId", SqlDbType.BigInt).Value = DistributionItemId
                    .Parameters.Add("@FoodItemID", SqlDbType.BigInt).Value = FoodItemId
                    .Parameters.Add("@Quantity", SqlDbType.Decimal).Value = Quantity
                    .Parameters.Add("@ClaimAmount", SqlDbType.Decimal).Value = ClaimAmount
                    ' PaidAmount is sent the same value as ClaimAmount, so a saved redemption
                    ' records the paid amount equal to the claim.
                    .Parameters.Add("@PaidAmount", SqlDbType.Decimal).Value = ClaimAmount
                    .Parameters.Add("@AgencyId", SqlDbType.VarChar).Value = AgencyId
                    .Parameters.Add("@ServiceSiteId", SqlDbType.VarChar).Value = ServiceSiteId
                    .Parameters.Add("@IssuanceNumber", SqlDbType.BigInt).Value = IssuanceNumber
                    ' The Int16 argument widens into an Int parameter without loss.
                    .Parameters.Add("@TransactionTypeId", SqlDbType.Int).Value = TransactionTypeId
                    .Parameters.Add("@Note", SqlDbType.VarChar).Value = Note
                    .Parameters.Add("@UserId", SqlDbType.VarChar).Value = UserId
                    ' The scalar result is discarded; the call is made only for the procedure's
                    ' side effects.
                    .ExecuteScalar()
                End With
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            sql = String.Empty
        End Try
    End Sub

    ''' <summary>
    ''' Walks the peer-group rows in PeerGroupId order and sums price times quantity for each group.
    ''' For each row, it uses the first food instrument item with the same DistributionItemId. It
    ''' saves one PeerGroupFoodInstrumentPriceItem per group and returns the larger of the highest
    ''' group average and the highest group max. Example: group 1 has item A (avg 2.00, max 2.50,
    ''' qty 3) plus a cash-value item of qty 500. Group 2 has item A (avg 2.20, max 3.00, qty 3).
    ''' Group 1 gives 11.00/12.50 and group 2 gives 6.60/9.00, so the method returns 12.50.
    ''' </summary>
    Public Function AddPeerGroupFITypePrice(ByVal fiTypeCode As Integer, ByVal foodInstrumentItems As FoodInstrumentItems, ByVal peerGroupFoodItems As PeerGroupFoodItems) As Decimal

        Dim peerGroupPrice As Decimal
        Dim totalAve As Decimal
        Dim totalMax As Decimal
        Dim saveIt As Boolean
        Dim entryCount As Boolean
        Try
            Dim lastPeerGroupId = 0
            ' Sorting first is required, because a group is closed as soon as the next row has a
            ' different PeerGroupId. Unsorted rows would split one group into several saved rows.
            peerGroupFoodItems.Sort("PeerGroupId", SortDirection.Ascending)
            Dim peerGroupFoodEnumerator As IEnumerator = peerGroupFoodItems.GetEnumerator

            ' An empty peer-group collection throws instead of returning 0.
            If peerGroupFoodEnumerator.MoveNext Then
                Dim peerGroupFoodItem As PeerGroupFoodItem = CType(peerGroupFoodEnumerator.Current, PeerGroupFoodItem)
                lastPeerGroupId = peerGroupFoodItem.PeerGroupId

                Dim aveAmt As Decimal
                Dim maxAmt As Decimal
                ' The loop bound is one more than the row count, but the loop never reaches it. On
                ' the last row MoveNext fails, which sets entryCount, and the Exit For below
                ' leaves the loop.
                For index = 0 To peerGroupFoodItems.Count
                    Dim foodInstrumentItem As FoodInstrumentItem
                    ' Only the first matching food instrument item counts, because of the Exit
                    ' For. A row with no match adds nothing, but it still belongs to its group, so
                    ' a group with no matches saves zero prices.
                    For Each foodInstrumentItem In foodInstrumentItems
                        If peerGroupFoodItem.DistributionItemId = foodInstrumentItem.DistributionItemId Then
                            If foodInstrumentItem.IsCashValueFoodItem Then

                                ' Cash-value items ignore the peer-group prices. Their quantity is
                                ' divided by 100 and added to both sums, so a quantity of 500 adds
                                ' 5 to average and max alike.
                                aveAmt += CType(foodInstrumentItem.ItemQuantity, Double) / 100
                                maxAmt += CType(foodInstrumentItem.ItemQuantity, Double) / 100
                            Else
                                aveAmt += peerGroupFoodItem.AveragePrice * foodInstrumentItem.ItemQuantity
                                maxAmt += peerGroupFoodItem.MaxPrice * foodInstrumentItem.ItemQuantity
                            End If
                            Exit For
                        End If
                    Next
                    If peerGroupFoodEnumerator.MoveNext Then
                        peerGroupFoodItem = CType(peerGroupFoodEnumerator.Current, PeerGroupFoodItem)
                        ' At this point peerGroupFoodItem already holds the next group's row, but
                        ' lastPeerGroupId still names the group just finished. The save below
                        ' therefore labels the totals with the finished group.
                        If peerGroupFoodItem.PeerGroupId <> lastPeerGroupId Then
                            saveIt = True
                        End If
                    Else
                        ' Running out of rows closes the final group and also marks the loop to
                        ' end after this save.
                        saveIt = True
                        entryCount = True
                    End If

                    If saveIt Then
                        Dim peerGroupPriceItem As New PeerGroupFoodInstrumentPriceItem
                        peerGroupPriceItem.FoodInstrumentTypeCode = CStr(fiTypeCode)
                        peerGroupPriceItem.PeerGroupCode = lastPeerGroupId
                        peerGroupPriceItem.AveragePrice = aveAmt
                        peerGroupPriceItem.MaxPrice = maxAmt
                        ' Each group is persisted as soon as it is complete. If a later step
                        ' throws, the groups already saved stay saved unless the caller holds a
                        ' transaction.
                        DBHelper.Save(peerGroupPriceItem)
                        ' totalAve and totalMax keep the largest per-group values, not sums across
                        ' groups.
                        If totalAve < peerGroupPriceItem.AveragePrice Then
                            totalAve = peerGroupPriceItem.AveragePrice
                        End If
                        If totalMax < peerGroupPriceItem.MaxPrice Then
                            totalMax = peerGroupPriceItem.MaxPrice
                        End If
                        ' Moves on to the group of the row just read. After the last row this
                        ' reassigns the same id, which is harmless because the loop then exits.
                        lastPeerGroupId = peerGroupFoodItem.PeerGroupId
                        ' The sums restart at zero so the next group's totals hold only that
                        ' group's rows.
                        aveAmt = 0
                        maxAmt = 0
                        saveIt = False
                    End If
                    If entryCount Then

                        ' The result is whichever of the two maxima is larger, usually the
                        ' max-price total.
                        If totalAve > totalMax Then
                            peerGroupPrice = totalAve
                        Else
                            peerGroupPrice = totalMax
                        End If
                        Exit For
                    End If
                Next
            Else
                Throw New Exception("There are no entries in PEERGROUPFOODITEM table. Operation cancelled.")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        Return peerGroupPrice
    End Function

    ''' <summary>
    ''' Inserts each detail with its own statement, built by CreateInsert with DBHelper.User. No
    ''' transaction is opened here, so a failure partway leaves the earlier inserts in place unless
    ''' the caller holds one. The input collection is returned as passed.
    ''' </summary>
    Public Function SaveFoodInstrumentItemDetails(ByVal FIDs As FoodInstrumentItemDetails) As FoodInstrumentItemDetails
        Try
            Dim FID As FoodInstrumentItemDetail
            For Each FID In FIDs
                Dim SQLstring As String
                SQLstring = FID.CreateInsert(DBHelper.User)
                DBHelper.ExecuteNonQuery(SQLstring)
            Next

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return FIDs

    End Function

    Public Function GetFoodInstrumentSets(ByVal foodInstrumentSets As FoodInstrumentSets) As FoodInstrumentSets
        Dim filters As New Filters

        Try
            ' Declaring the array with upper bound Count gives Count+1 elements, so one extra
            ' element stays 0 and is included in the InList filter.
            Dim ids(foodInstrumentSets.Count) As Integer
            For i As Int16 = 0 To foodInstrumentSets.Count - 1
                ids(i) = foodInstrumentSets.Item(i).FoodInstrumentSetID
            Next

            ' The parameter is ByVal, so rebinding it to a new collection leaves the caller's
            ' collection untouched. The returned collection holds freshly loaded sets for the
            ' collected ids.
            foodInstrumentSets = New FoodInstrumentSets
            filters.Add(New Filter("FoodInstrumentSetID", OperatorType.InList, ids), ComparerType.AndItem)

            DBHelper.Search(FoodInstrumentSetMapping.GetMappings, foodInstrumentSets, filters)
            Return foodInstrumentSets
        Catch exception As Exception
            Throw exception
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads every food instrument set whose StateWicId equals the given value; no match gives an
    ''' empty collection.
    ''' </summary>
    Public Function GetFoodInstrumentSetsForMember(ByVal stateWicID As String) As FoodInstrumentSets
        Dim filters As New Filters
        Dim foodInstrumentSets As New FoodInstrumentSets
        Try
            filters.Add(New Filter("StateWicId", OperatorType.EqualTo, stateWicID), ComparerType.AndItem)
            DBHelper.Search(FoodInstrumentSetMapping.GetMappings, foodInstrumentSets, filters)

            Return foodInstrumentSets
        Catch exception As Exception
            Throw exception
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sets OriginalValue to Nothing on every field value while keeping the current values. This
    ''' leaves the object with no recorded original state.
    ''' </summary>
    Private Sub CopyObjectAsNew(ByRef bo As BusinessObject)
        For im As Int32 = 0 To bo.FieldValues.Count - 1
            bo.FieldValues.Item(im).OriginalValue = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Loads the whole FOODDISTRIBUTIONITEM table through LocalReferenceData, then filters it in
    ''' memory by DistributionItemId. Returns the first match's Description, or an empty string when
    ''' none matches.
    ''' </summary>
    Private Function GetItemDescription(ByVal distributionItemId As Integer) As String
        Dim foodDistributionItems As New FooddistributionItems
        Dim localReferenceData As New LocalReferenceData
        localReferenceData.GetData(LocalReferenceData.TableEnum.FOODDISTRIBUTIONITEM, FoodDistributionItemMapping.GetMappings, foodDistributionItems, Nothing, False)

        Dim filters As New Filters
        filters.Add(New Filter("DistributionItemId", OperatorType.EqualTo, distributionItemId), ComparerType.AndItem)

        Dim results As New FooddistributionItems
        ' The collection created on the line above is replaced here by the search result.
        results = CType(foodDistributionItems.Search(filters), FooddistributionItems)
        If results.Count > 0 Then
            Return results(0).Description
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Asks the uspGetFoodDistItemDesc procedure for a description, passing all three values inside
    ''' the EXEC text. A Nothing result becomes an empty string.
    ''' </summary>
    Private Function GetItemDescriptionWithLinkedItems(ByVal DistributionItemID As Integer, ByVal FoodItemID As Integer, ByVal Quantity As Double) As String
        'Call the GetFoodDistItemDesc proc to get a string with the DistItem Description adjusted for linked items.

        Dim strDistItemDesc As String = String.Empty

        Try

            ' Quantity is formatted with the invariant culture, so 1.5 is sent as "1.5" rather
            ' than "1,5" under locales that use a decimal comma.
            strDistItemDesc = CType(DBHelper.ExecuteScalar("EXEC dbo.uspGetFoodDistItemDesc " & DistributionItemID.ToString & ", " & FoodItemID.ToString & ", " & Quantity.ToString(System.Globalization.CultureInfo.InvariantCulture)), String)

        Finally

            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        If strDistItemDesc Is Nothing Then
            strDistItemDesc = ""
        End If

        Return strDistItemDesc
    End Function

    ''' <summary>
    ''' Both branches point every foodinstrument row of the set at the signature's id, inside one
    ''' transaction. Only a signature whose id is 0 is saved first. The update then uses
    ''' FoodInstrumentSignatureId as it stands after that save. Any exception rolls back and
    ''' rethrows.
    ''' </summary>
    Public Function SaveFoodInstrumentSignature(ByVal foodInstrumentSetId As Integer, ByRef signature As FoodInstrumentSignature) As FoodInstrumentSignature
        Try
            If signature.FoodInstrumentSignatureId = 0 Then
                DBHelper.BeginTrans()
                DBHelper.Save(signature)
                DBHelper.ExecuteNonQuery("update foodinstrument set FoodInstrumentEsignId=" & signature.FoodInstrumentSignatureId & " where foodinstrumentsetid=" & foodInstrumentSetId)
                DBHelper.CommitTrans()
            Else
                DBHelper.BeginTrans()
                DBHelper.ExecuteNonQuery("update foodinstrument set FoodInstrumentEsignId=" & signature.FoodInstrumentSignatureId & " where foodinstrumentsetid=" & foodInstrumentSetId)
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            ' RollbackTrans runs for any exception in either branch, including one thrown by Save
            ' before the update.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return signature
    End Function

    ''' <summary>
    ''' Loads the print list items whose StateWicId equals the given value.
    ''' </summary>
    Public Function GetFoodInstrumentPrints(ByVal statewicid As String) As FoodInstrumentPrintListItems
        Try
            Dim filters As New Filters
            Dim prints As New FoodInstrumentPrintListItems
            filters.Add(New Filter("StateWicId", OperatorType.EqualTo, statewicid), ComparerType.AndItem)
            DBHelper.Search(FoodInstrumentPrintListItemMapping.GetMappings, prints, filters)
            Return prints

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' No filter is passed, so every base food category row is loaded.
    ''' </summary>
    Public Function GetAllBaseFoodCategories() As BaseFoodCategories

        Dim baseFoodCategories As New BaseFoodCategories
        Try

            DBHelper.Search(BaseFoodCategoryMapping.GetMappings, baseFoodCategories)

            Return baseFoodCategories

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns only the categories referenced by at least one BaseFoodCategoryLimits row with
    ''' Active='Y'. A category whose limits are all inactive, or which has no limits at all, is left
    ''' out.
    ''' </summary>
    Public Function GetAllActiveBaseFoodCategories() As BaseFoodCategories
        Dim baseFoodCategories As New BaseFoodCategories
        Try
            Dim sql As String = "select * from BASEFOODCATEGORY where BASEFOODCATEGORYID in ( select distinct BASEFOODCATEGORYID from BaseFoodCategoryLimits where Active='Y')"
            ' Unlike the Search-based loaders, this one runs raw SQL through the module's Load
            ' helper into the same collection type.
            WIC.Common.modDBHelper.Load(DBHelper, sql, baseFoodCategories)
            Return baseFoodCategories

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads every milk substitution type without a filter.
    ''' </summary>
    Public Function GetAllMilkSubstitutionTypes() As MilkSubstitutionTypes

        Dim milkSubstitutionTypes As New MilkSubstitutionTypes

        Try

            DBHelper.Search(MilkSubstitutionTypeMapping.GetMappings, milkSubstitutionTypes)

            Return milkSubstitutionTypes

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The Return comes after Try/Finally, so an exception skips it and the connection check still
    ''' runs.
    ''' </summary>
    Public Function GetFoodCategoryListItems() As FoodCategoryListItems

        Dim foodCategoryListItems As New FoodCategoryListItems

        Try

            DBHelper.Search(FoodCategoryListItemMapping.GetMappings, foodCategoryListItems)

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return foodCategoryListItems
    End Function

    ''' <summary>
    ''' Returns the first formula found for the food item, or Nothing when there is none, so callers
    ''' must check for Nothing.
    ''' </summary>
    Public Function GetFoodItemFormula(ByVal foodItemId As Integer) As FoodItemFormula
        Dim filters As New Filters
        Try
            Dim foodItemFormulas As New FoodItemFormulas
            filters.Add(New Filter("FoodItemId", OperatorType.EqualTo, foodItemId), ComparerType.AndItem)
            DBHelper.Search(FoodItemFormulaMapping.GetMappings, foodItemFormulas, filters)
            If foodItemFormulas.Count > 0 Then
                Return foodItemFormulas.Item(0)
            Else
                Return Nothing
            End If
        Catch exception As Exception
            Throw exception
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the provided FoodPrescription collection and returns a FoodPrescriptions collection.
    ''' </summary>
    ''' <returns>Returns a FoodPrescriptions collection.</returns>
    Public Function SaveFoodPrescriptions(ByVal foodPrescriptions As FoodPrescriptions) As FoodPrescriptions

        Dim savedFoodPrescriptions As New FoodPrescriptions

        ' Prescriptions without items are skipped. The returned collection can therefore be
        ' shorter than the input, but it keeps the input order.
        For Each foodPrescription As FoodPrescription In foodPrescriptions
            If foodPrescription.FoodPrescriptionItems.Count > 0 Then
                ' Each non-empty prescription goes to SaveFoodPrescription, and whatever that call
                ' returns is what gets collected.
                savedFoodPrescriptions.Add(SaveFoodPrescription(foodPrescription))
            End If
        Next

        Return savedFoodPrescriptions

    End Function

End Class
