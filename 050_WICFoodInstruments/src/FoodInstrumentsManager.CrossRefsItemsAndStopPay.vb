' Reads and writes the records tied to food instruments: EBT issuance cross-references, instrument
' items and item details, stop-pay flagged instruments, statewide peer-group prices and
' service-site redemptions. Most reads build a Filters tree and pass it with a mapping to
' DBHelper.Search, which fills a typed collection; the cross-ref save and both redemption reads
' instead run stored procedures through SqlCommand on the shared DBHelper.DatabaseConnection. The
' two item reads then add descriptions from the local distribution-item cache or from
' GetItemDescriptionWithLinkedItems. Every method ends by closing that shared connection unless
' DBHelper.inTransaction is set, so a caller running a transaction keeps one open connection
' across calls.
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports System.Linq
Imports WIC.Common
Imports WIC.Common.DBUtil
Imports WIC.LocalCache


Partial Public Class FoodInstrumentsManager
    Inherits BusinessManagerBase

#Region "EBT Issuance Cross-Ref"
    ''' <summary>
    ''' Finds cross-ref rows for a comma-separated list of issuance numbers whose set id passes the
    ''' set-id filter group, and returns Nothing rather than an empty collection when no row
    ''' matches.
    ''' </summary>
    Public Function GetIncompleteEBTIssuanceCrossrefs(IssuanceNumbers As String) As EBTIssuanceCrossRefs
        Try
            Dim crossRefs = New EBTIssuanceCrossRefs()
            Dim searchFilter As Filters = New Filters()
            Dim filterCrossRefs = New Filters()
            ' The two set-id conditions are built in their own Filters group so they are combined
            ' together before being joined with And to the issuance-number condition.
            filterCrossRefs.Add(New Filter("FOODINSTRUMENTSETID", OperatorType.LessThan, 999999), ComparerType.And)
            filterCrossRefs.Add(New Filter("FOODINSTRUMENTSETID", OperatorType.Equal, 0), ComparerType.Or)
            searchFilter.Add(filterCrossRefs, ComparerType.And)
            ' Split does not trim, so "101,102" gives {"101","102"} but "101, 102" gives {"101","
            ' 102"}; a Nothing argument fails here with a NullReferenceException before any query
            ' runs.
            searchFilter.Add(New Filter("EBTISSUANCENBR", OperatorType.[In], IssuanceNumbers.Split(","c)), ComparerType.And)

            DBHelper.Search(Mapping.EBTIssuanceCrossRefMapping.GetMappings(), crossRefs, searchFilter)
            ' Callers must test the result for Nothing, because an empty match never comes back as
            ' an empty collection.
            If crossRefs.Count > 0 Then
                Return crossRefs
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing here outside a transaction lets each call stand alone; inside a transaction
            ' the connection is left open so later calls in the same unit of work share it.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs the update procedure once per cross-ref, in collection order, and returns the same
    ''' collection instance unchanged; an exception on one item stops the loop, leaving earlier
    ''' updates applied unless a surrounding transaction rolls them back.
    ''' </summary>
    Public Function SaveEBTIssuanceCrossrefs(ebtIssuanceCrossRefs As EBTIssuanceCrossRefs) As EBTIssuanceCrossRefs
        Try
            For Each fiItem As EBTIssuanceCrossRef In ebtIssuanceCrossRefs
                ' The command is created without a connection; the shared connection is handed to
                ' DBUtil.ExecuteNonQuery on the next call instead.
                Using command As New SqlClient.SqlCommand("dbo.uspUpdateEBTIssuanceCrossRef")
                    command.CommandType = CommandType.StoredProcedure
                    command.Parameters.Add("@FoodInstrumentSetID", SqlDbType.Int).Value = fiItem.FoodInstrumentSetId
                    ' Both parameters are typed Int, so the set id and issuance number must fit in
                    ' a 32-bit integer.
                    command.Parameters.Add("@IssuanceNumber", SqlDbType.Int).Value = fiItem.EBTIssuanceNumber

                    DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)

                End Using
            Next
            Return ebtIssuanceCrossRefs
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "FoodInstrumentItems"

    ''' <summary>
    ''' Loads every item row of one instrument, then fills in Description for items that point at a
    ''' distribution item.
    ''' </summary>
    Public Function GetFoodInstrumentItems(foodInstrumentId As Integer) As FoodInstrumentItems
        Try
            Dim instrumentItems As New FoodInstrumentItems()
            Dim searchFilters As New Filters()
            searchFilters.Add(New Filter("FoodInstrumentId", OperatorType.Equal, foodInstrumentId), ComparerType.And)
            DBHelper.Search(Mapping.FoodInstrumentItemMapping.GetMappings, instrumentItems, searchFilters)

            For Each ii As FoodInstrumentItem In instrumentItems
                ' Items with a DistributionItemId of zero or less keep whatever Description the
                ' mapping loaded.
                If ii.DistributionItemId > 0 Then
                    Dim distributionItems As New FooddistributionItems()
                    Dim localRefdata As New LocalReferenceData()
                    ' Loads the full distribution-item table from the local cache into the
                    ' collection; the id filter is applied in memory on the following lines, not
                    ' in the cache call.
                    localRefdata.GetData(LocalReferenceData.TableEnum.DistributionItem, Mapping.FoodDistributionItemMapping.GetMappings(), distributionItems, Nothing, False)
                    Dim itemFilters As New Filters()
                    itemFilters.Add(New Filter("DistributionItemId", OperatorType.Equal, ii.DistributionItemId), ComparerType.And)
                    distributionItems = CType(distributionItems.Search(itemFilters), FooddistributionItems)

                    ' Description is replaced only on an exact single match; zero or several
                    ' matching cache rows leave the item's Description as loaded.
                    If distributionItems.Count = 1 Then
                        ii.Description = distributionItems.Item(0).Description
                    End If

                End If
            Next
            Return instrumentItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same item load as GetFoodInstrumentItems, but descriptions come from
    ''' GetItemDescriptionWithLinkedItems, and for EBT instruments each item also gets
    ''' void/replace/return text.
    ''' </summary>
    Public Function GetFoodInstrumentItemsWithLinkedItems(foodInstrumentId As Integer, Optional isEbt As Boolean = False) As FoodInstrumentItems
        Try
            Dim instrumentItems As New FoodInstrumentItems()
            Dim searchFilters As New Filters()
            searchFilters.Add(New Filter("FoodInstrumentId", OperatorType.Equal, foodInstrumentId), ComparerType.And)
            DBHelper.Search(Mapping.FoodInstrumentItemMapping.GetMappings, instrumentItems, searchFilters)

            ' Stays Nothing unless isEbt is True, so for non-EBT calls FoodInstrNodeTextList
            ' receives Nothing for every item.
            Dim fiVoidReplaceReturnInfo As FoodInstrumentVoidReplaceReturn = Nothing

            If (isEbt) Then
                fiVoidReplaceReturnInfo = New FoodInstrumentVoidReplaceReturn(New dsFoodInstrumentVoidReplaceReturn())
                ' Loaded once per call, before the loop, and shared by all items of this
                ' instrument.
                fiVoidReplaceReturnInfo.GetFoodInstrumentVoidReplaceReturns(foodInstrumentId)
            End If

            For Each ii As FoodInstrumentItem In instrumentItems
                If ii.DistributionItemId > 0 Then
                    Dim distributionItemId As String = ii.DistributionItemId.ToString()
                    ' The id is held as a string for FoodInstrNodeTextList and converted back with
                    ' CInt here; ItemQuantity is passed as a Double.
                    Dim itemDescription As String = GetItemDescriptionWithLinkedItems(CInt(distributionItemId), CInt(ii.FoodItemId.ToString()), Convert.ToDouble(ii.ItemQuantity))

                    ' A Nothing or empty description from the helper keeps the Description already
                    ' loaded from the item row.
                    If Not itemDescription Is Nothing AndAlso itemDescription.Length > 0 Then
                        ii.Description = itemDescription
                    End If

                    ii.FoodInstrVoidReplaceReturnInfo = FoodInstrNodeTextList(fiVoidReplaceReturnInfo, distributionItemId)

                End If

            Next
            Return instrumentItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


#End Region

#Region "FoodInstrumentItemDetails"

    ''' <summary>
    ''' Returns detail rows matching both the instrument id and the distribution item id; an empty
    ''' collection, not Nothing, when nothing matches.
    ''' </summary>
    Public Function GetFoodInstrumentItemDetailsByDistributionItemId(foodInstrumentId As Integer, distributionItemId As Integer) As FoodInstrumentItemDetails
        Try
            Dim itemDetails As New FoodInstrumentItemDetails()
            Dim searchFilters As New Filters()
            searchFilters.Add(New Filter("FoodInstrumentId", OperatorType.Equal, foodInstrumentId), ComparerType.And)
            searchFilters.Add(New Filter("DistributionItemId", OperatorType.Equal, distributionItemId), ComparerType.And)
            DBHelper.Search(Mapping.FoodInstrumentItemDetailMapping.GetMappings, itemDetails, searchFilters)
            Return itemDetails
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Has no Catch, so a search failure propagates to the caller as is while the Finally still
    ''' closes the connection.
    ''' </summary>
    Public Function GetFoodInstrumentItemDetails(foodInstrumentId As Integer) As FoodInstrumentItemDetails
        Try
            Dim itemDetails As New FoodInstrumentItemDetails()
            Dim searchFilters As New Filters()
            searchFilters.Add(New Filter("FoodInstrumentId", OperatorType.Equal, foodInstrumentId), ComparerType.And)
            DBHelper.Search(Mapping.FoodInstrumentItemDetailMapping.GetMappings, itemDetails, searchFilters)
            Return itemDetails
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region "StopPayInfo"

    ''' <summary>
    ''' Returns all food instruments whose Updaterecord column equals "U", across every instrument,
    ''' with no other filter.
    ''' </summary>
    Public Function GetStopPayFileInfo() As FoodInstruments
        Dim stopPayInstruments As New FoodInstruments()
        Dim searchFilters As New Filters

        Try
            searchFilters.Add(New Filter("Updaterecord", OperatorType.Equal, "U"), ComparerType.And)
            DBHelper.Search(Mapping.FoodInstrumentMapping.GetMappings, stopPayInstruments, searchFilters)
            Return stopPayInstruments
        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing the local filter reference runs on both the success and failure paths,
            ' before the connection check.
            searchFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Return Statewide LocalPrice base on Food Instrument typecode
    ''' Statewide has a peerGroup of 0 with PriceType of MaxPrice
    ''' </summary>
    ''' <param name="FIType">FoodInstrumentTypeCode</param>
    Public Function GetPeerGroupFITypeStatewidePrice(ByRef FIType As String) As Decimal
        ' Peer group 0 plus the type code select the statewide price row; Load is handed the item
        ' with these two fields set and MaxPrice is read back from it afterwards.
        Try
            Dim priceItem As New PeerGroupFoodInstrumentPriceItem()
            ' CInt("0") yields the integer 0, the statewide peer group.
            priceItem.PeerGroupCode = CInt("0")
            priceItem.FoodInstrumentTypeCode = FIType
            DBHelper.Load(CType(priceItem, DRALENIA.BPDS.BusinessObject))
            ' FIType is declared ByRef but is never reassigned here, so the caller's variable is
            ' not changed.
            Return priceItem.MaxPrice
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Save Food Instruments
    ''' </summary>
    ''' <param name="foodInstruments">FoodInstruments object</param>
    ''' <returns>FoodInstruments object</returns>
    Public Function SaveFoodInstruments(foodInstruments As FoodInstruments) As FoodInstruments
        Try
            ' Saves the whole collection in one DBHelper call and returns the same instance that
            ' was passed in.
            DBHelper.Save(foodInstruments)
            Return foodInstruments
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs uspGetServiceSiteRedemptions with the given search values and maps each result row into
    ''' a ServiceSiteRedemptionItem, in the order the procedure returns them.
    ''' </summary>
    Public Function GetServiceSiteRedemptions(HouseholdId As String, IssuanceNumber As Integer, StateWicId As String,
                                              AgencyId As String, ServiceSiteId As String, BeginDate As Date, EndDate As Date) As ServiceSiteRedemptionItems

        Dim redemptionItems As New ServiceSiteRedemptionItems()
        Dim spName = "uspGetServiceSiteRedemptions"

        Try
            Using cmd As New SqlClient.SqlCommand(spName, DBHelper.DatabaseConnection)

                With cmd
                    .CommandType = CommandType.StoredProcedure
                    ' An empty HouseholdId is sent as SQL NULL; any other value, including
                    ' whitespace, is sent as typed.
                    .Parameters.Add("@HouseholdId", SqlDbType.VarChar).Value = IIf(HouseholdId = "", DBNull.Value, HouseholdId)
                    .Parameters.Add("@IssuanceNumber", SqlDbType.BigInt).Value = IssuanceNumber
                    .Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = StateWicId
                    .Parameters.Add("@AgencyId", SqlDbType.VarChar).Value = AgencyId
                    .Parameters.Add("@ServiceSiteId", SqlDbType.VarChar).Value = ServiceSiteId
                    ' An unset Date equals #12:00:00 AM# (1 January of year 1), which is below the
                    ' SQL DateTime range starting in 1753, so in that case the fixed 1966 start
                    ' date string is sent in its place.
                    .Parameters.Add("@BeginDate", SqlDbType.DateTime).Value = IIf(BeginDate = #12:00:00 AM#, "1/1/1966 00:00:00.000", BeginDate)
                    .Parameters.Add("@EndDate", SqlDbType.DateTime).Value = EndDate
                End With

                ' Rows are read forward one at a time and must be consumed before the reader is
                ' disposed.
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()

                    While reader.Read()

                        Dim redemptionItem As New ServiceSiteRedemptionItem()

                        With redemptionItem
                            .Id = CInt(reader("Id"))
                            .StateWicId = CStr(reader("StateWicId"))
                            .RecipientFirstName = CStr(reader("RecipientFirstName"))
                            ' Middle initial and Note become empty strings when NULL; the other
                            ' string and numeric columns are cast without a null check, so a NULL
                            ' in any of them raises an InvalidCastException that propagates.
                            .RecipientMiddleInitial = CStr(If(IsDBNull(reader("RecipientMiddleInitial")), "", reader("RecipientMiddleInitial")))
                            .RecipientLastName = CStr(reader("RecipientLastName"))
                            .FoodInstrumentId = CInt(reader("FoodInstrumentId"))
                            ' A NULL set id becomes -1, so -1 marks a redemption not tied to a
                            ' food instrument set.
                            .FoodInstrumentSetId = CInt(If(IsDBNull(reader("FoodInstrumentSetId")), -1, reader("FoodInstrumentSetId")))
                            .IssuanceNumber = CInt(reader("IssuanceNumber"))
                            .FoodItemId = CInt(reader("FoodItemId"))
                            .DistributionItemId = CInt(reader("DistributionItemId"))
                            .FoodItemCategory = CStr(reader("FoodItemCategoryCode"))
                            .FoodItemCategoryName = CStr(reader("FoodItemCategoryName"))
                            .FoodItemSubcategory = CStr(reader("FoodItemSubcategoryCode"))
                            .FoodItemSubcategoryName = CStr(reader("FoodItemSubcategoryName"))
                            .FoodItemDescription = CStr(reader("FoodItemDescription"))
                            .Upc = CStr(reader("Upc"))
                            .UpcPackageSizeUnits = CDec(reader("UpcPackageSizeUnits"))
                            .Quantity = CDec(reader("Quantity"))
                            .ClaimAmount = CDec(reader("ClaimAmount"))
                            .PaidAmount = CDec(reader("PaidAmount"))
                            ' A NULL transaction type likewise becomes -1, as a Short.
                            .TransactionTypeId = CShort(If(IsDBNull(reader("TransactionTypeId")), -1, reader("TransactionTypeId")))
                            .Note = CStr(If(IsDBNull(reader("Note")), "", reader("Note")))
                            .AgencyName = CStr(reader("AgencyName"))
                            .ServiceSiteName = CStr(reader("ServiceSiteName"))
                            .CreateUser = CStr(reader("CreateUser"))
                            .CreateDate = CDate(reader("CreateDate"))
                        End With

                        redemptionItems.Add(redemptionItem)
                    End While
                End Using

                ' Returning inside both Using blocks disposes the reader and command first, and
                ' then the Finally decides whether to close the connection.
                Return redemptionItems
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            ' Like the other methods here, this leaves the shared connection open while
            ' DBHelper.inTransaction is set.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            ' Resetting spName in the Finally has no effect outside this call, since the variable
            ' is local.
            spName = String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Same row mapping as GetServiceSiteRedemptions but filtered only by one instrument id; any
    ''' column added to one mapping must be added to the other to keep both result shapes equal.
    ''' </summary>
    Public Function GetServiceSiteRedemptionsByFoodInstrumentId(FoodInstrumentId As String) As ServiceSiteRedemptionItems

        Dim redemptionItems As New ServiceSiteRedemptionItems()
        Dim spName = "uspGetServiceSiteRedemptionsByFoodInstrumentId"

        Try
            Using cmd As New SqlClient.SqlCommand(spName, DBHelper.DatabaseConnection)

                With cmd
                    .CommandType = CommandType.StoredProcedure
                    ' The id is sent as VarChar even though each returned row's FoodInstrumentId
                    ' is read back as an Integer.
                    .Parameters.Add("@FoodInstrumentId", SqlDbType.VarChar).Value = FoodInstrumentId
                End With

                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()

                    While reader.Read()

                        Dim redemptionItem As New ServiceSiteRedemptionItem()

                        With redemptionItem
                            .Id = CInt(reader("Id"))
                            .StateWicId = CStr(reader("StateWicId"))
                            .RecipientFirstName = CStr(reader("RecipientFirstName"))
                            .RecipientMiddleInitial = CStr(If(IsDBNull(reader("RecipientMiddleInitial")), "", reader("RecipientMiddleInitial")))
                            .RecipientLastName = CStr(reader("RecipientLastName"))
                            .FoodInstrumentId = CInt(reader("FoodInstrumentId"))
                            .FoodInstrumentSetId = CInt(If(IsDBNull(reader("FoodInstrumentSetId")), -1, reader("FoodInstrumentSetId")))
                            .IssuanceNumber = CInt(reader("IssuanceNumber"))
                            .FoodItemId = CInt(reader("FoodItemId"))
                            .DistributionItemId = CInt(reader("DistributionItemId"))
                            .FoodItemCategory = CStr(reader("FoodItemCategoryCode"))
                            .FoodItemCategoryName = CStr(reader("FoodItemCategoryName"))
                            .FoodItemSubcategory = CStr(reader("FoodItemSubcategoryCode"))
                            .FoodItemSubcategoryName = CStr(reader("FoodItemSubcategoryName"))
                            .FoodItemDescription = CStr(reader("FoodItemDescription"))
                            .Upc = CStr(reader("Upc"))
                            .UpcPackageSizeUnits = CDec(reader("UpcPackageSizeUnits"))
                            .Quantity = CDec(reader("Quantity"))
                            .ClaimAmount = CDec(reader("ClaimAmount"))
                            .PaidAmount = CDec(reader("PaidAmount"))
                            .TransactionTypeId = CShort(If(IsDBNull(reader("TransactionTypeId")), -1, reader("TransactionTypeId")))
                            .Note = CStr(If(IsDBNull(reader("Note")), "", reader("Note")))
                            .AgencyName = CStr(reader("AgencyName"))
                            .ServiceSiteName = CStr(reader("ServiceSiteName"))
                            .CreateUser = CStr(reader("CreateUser"))
                            .CreateDate = CDate(reader("CreateDate"))
                        End With

                        redemptionItems.Add(redemptionItem)
                    End While
                End Using

                ' Returns an empty collection, not Nothing, when the procedure yields no rows.
                Return redemptionItems
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only outside a transaction, matching every other method in
            ' this class.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            spName = String.Empty
        End Try
    End Function

End Class
