' Reads and writes direct-distribution redemptions for a food instrument serial number. The read
' queries, apart from the held-receipt ones, fetch their SQL text from a V_DIRECTDIST view,
' replace tokens such as SELECTEDSERIALNO with the arguments, and map each result row into a
' business object; GetGroceryItems also nests brand food items per row through GetBrandFoodItems.
' SaveDirectDistTrans takes loaded lists back and, in one transaction, writes a header, line
' items, inventory deductions and the food instrument's paid status. All methods except SqlSafe
' close the shared DBHelper connection in Finally only when no transaction is open, so they can
' run inside a caller's transaction.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.Reporting

Public Class RedeemGroceryListManager
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a single-quoted SQL literal, and
    ''' returns Nothing for Nothing. Example: O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlSafe(ByVal Value As String) As String
        If Value Is Nothing Then Return Nothing
        Return Value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns one RedeemGroceryList per row of the stored grocery-list query for SerialNo, each
    ''' carrying the brand food items available at InventoryLocation for its base food category; no
    ''' rows give an empty collection.
    ''' </summary>
    Public Function GetGroceryItems(ByVal SerialNo As String, InventoryLocation As Integer) As RedeemGroceryLists
        Dim RedeemGroceryLists As New RedeemGroceryLists()
        Dim oGroceryManager As New RedeemGroceryListManager
        Try
            ' The query text is read from the SQLTEXT column of this view, and SELECTEDSERIALNO is
            ' a literal token inside that text that is swapped for the escaped serial number.
            Dim SqlString As String = DBHelper.ExecuteScalar("select SQLTEXT from V_DIRECTDIST_REDEEM_GROCERY_LIST")
            SqlString = SqlString.Replace("SELECTEDSERIALNO", SqlSafe(SerialNo))
            Dim ds As DataSet = DBHelper.ExecuteDataSet(SqlString)
            Dim table As DataTable = ds.Tables(0)
            ' The rows are already held in the in-memory DataSet, so the nested GetBrandFoodItems
            ' call closing the connection does not stop this loop.
            For Each dr As DataRow In table.Rows
                Dim oRedeemGroceryList As New RedeemGroceryList()
                oRedeemGroceryList.StateWicID = dr("StateWicID")
                oRedeemGroceryList.SerialNo = dr("SerialNo")
                oRedeemGroceryList.ParticipantName = dr("ParticipantName")
                oRedeemGroceryList.FirstUseDate = dr("FirstUseDate")
                oRedeemGroceryList.LastUseDate = dr("LastUseDate")
                oRedeemGroceryList.DistributionItemDesc = dr("DistributionItemDesc")
                oRedeemGroceryList.ItemQuantity = dr("ItemQuantity")
                oRedeemGroceryList.DistributedQty = dr("DistributedQty")

                oRedeemGroceryList.AvailableQty = dr("AvailableQty")
                ' Keeps a separate integer copy of the loaded AvailableQty, so later changes to
                ' AvailableQty on the object leave this starting figure intact.
                oRedeemGroceryList.InitialAvailableQuantity = CInt(dr("AvailableQty"))
                oRedeemGroceryList.TodayRedemption = dr("TodayRedemption")
                oRedeemGroceryList.PreviousRedemption = dr("PreviousRedemption")
                oRedeemGroceryList.BaseFoodCategoryID = dr("BaseFoodCategoryID")
                oRedeemGroceryList.ProgramCode = dr("ProgramCode")
                oRedeemGroceryList.DeliverySystemType = dr("DeliverySystemType")
                ' This ID is later written to the transaction header and items and used to mark
                ' the food instrument paid in SaveDirectDistTrans.
                oRedeemGroceryList.FoodinstrumentID = dr("FoodInstrumentID")

                oRedeemGroceryList.DistributionItemID = dr("DistributionItemID")
                oRedeemGroceryList.StampNumber = dr("StampNumber")
                oRedeemGroceryList.VendorId = dr("VendorId")
                oRedeemGroceryList.EnablePrintReceipt = dr("EnablePrintReceipt")
                ' PeerGroupCode is the only column checked for DBNull here; a null becomes 0.
                If dr("PeerGroupCode") Is DBNull.Value Then
                    oRedeemGroceryList.PeerGroupCode = 0
                Else
                    oRedeemGroceryList.PeerGroupCode = dr("PeerGroupCode")
                End If

                ' Runs one further query per grocery row, using that row's BaseFoodCategoryID with
                ' the same SerialNo and InventoryLocation; SaveDirectDistTrans later walks these
                ' DistributeFoods to build line items.
                oRedeemGroceryList.DistributeFoods = oGroceryManager.GetBrandFoodItems(oRedeemGroceryList.BaseFoodCategoryID, SerialNo, InventoryLocation)

                If oRedeemGroceryList IsNot Nothing Then RedeemGroceryLists.Add(oRedeemGroceryList)
            Next
            Return RedeemGroceryLists
        Catch Ex As Exception
            Throw Ex

        Finally
            oGroceryManager = Nothing
            ' Closes the shared connection only outside a transaction, so a call made while a
            ' transaction is open leaves the connection open for that transaction.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the brand food items for one base food category, serial number and inventory
    ''' location, one DistributeFood per row, with the NumberUnits column filling Units.
    ''' </summary>
    Public Function GetBrandFoodItems(BaseFoodCategoryID As String, ByVal SerialNo As String, InventoryLocation As Integer) As DistributeFoods
        Dim DistributeFoods As New DistributeFoods()
        Try
            Dim SqlString As String = DBHelper.ExecuteScalar("select SQLTEXT from V_DIRECTDIST_BRAND_FOOD_ITEMS")
            SqlString = SqlString.Replace("SELECTEDSERIALNO", SqlSafe(SerialNo))
            SqlString = SqlString.Replace("SELECTEDBASEFOODCATEGORYID", SqlSafe(BaseFoodCategoryID))
            ' InventoryLocation is an Integer turned into its text form for the replacement, so 12
            ' appears in the SQL as unquoted 12.
            SqlString = SqlString.Replace("SELECTEDINVENTORYLOCATION", InventoryLocation)
            Dim ds As DataSet = DBHelper.ExecuteDataSet(SqlString)
            Dim table As DataTable = ds.Tables(0)
            For Each dr As DataRow In table.Rows
                Dim oDistributeFood As New DistributeFood()
                oDistributeFood.BrandFoodItem = dr("BrandFoodItem")
                oDistributeFood.Units = dr("NumberUnits")
                oDistributeFood.UnitPrice = dr("UnitPrice")
                oDistributeFood.InventoryID = dr("InventoryID")
                oDistributeFood.WICEquivalentPKGUnits = dr("WICEquivalentPKGUnits")
                oDistributeFood.InventoryLocationID = dr("InventoryLocationID")

                If oDistributeFood IsNot Nothing Then DistributeFoods.Add(oDistributeFood)
            Next
            Return DistributeFoods
        Catch Ex As Exception
            Throw Ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Records one completed distribution for the given lists inside a single transaction: a
    ''' header, then a line item and inventory deduction for each priced food, then the food
    ''' instrument's paid amount. Any exception rolls the whole transaction back and is rethrown.
    ''' </summary>
    Public Sub SaveDirectDistTrans(RedeemGroceryLists As RedeemGroceryLists)

        Dim oGroceryManager As New RedeemGroceryListManager
        Dim DirectDistributionTrans As New DirectDistributionTrans()
        Dim DirectDistributionTransItem As New DirectDistributionTransItem()
        Dim InventoryConsigned As New WIC.Inventory.InventoryConsigned()
        Dim FoodInstrument As New FoodInstruments.FoodInstrument()


        ' LineItemSeq starts at 0 and runs across all lists, so items are numbered 1, 2, 3 and so
        ' on under one header; TotalPrice sums UnitPrice times Units over those same items.
        Dim LineItemSeq As Short
        Dim TotalPrice As Decimal
        Dim isFirstItem As Boolean = True

        Try
            DBHelper.BeginTrans()
            For Each SelectedGroceryList As RedeemGroceryList In RedeemGroceryLists

                ' Only the first list builds and saves the header, taking its participant, serial,
                ' food instrument, vendor, peer group and stamp values; later lists add items
                ' under that header. The header is saved even when no item follows.
                If (isFirstItem) Then
                    DirectDistributionTrans = New DirectDistributionTrans()
                    DirectDistributionTrans.TransDT = System.DateTime.Today
                    DirectDistributionTrans.StateWICID = SelectedGroceryList.StateWicID
                    DirectDistributionTrans.ProgramCode = SelectedGroceryList.ProgramCode
                    DirectDistributionTrans.DeliverySystemType = SelectedGroceryList.DeliverySystemType
                    DirectDistributionTrans.SerialNo = SelectedGroceryList.SerialNo
                    DirectDistributionTrans.FoodInstrumentID = SelectedGroceryList.FoodinstrumentID

                    DirectDistributionTrans.Status = "C" 'Complete ..
                    DirectDistributionTrans.VendorId = SelectedGroceryList.VendorId
                    DirectDistributionTrans.PeerGroupCode = SelectedGroceryList.PeerGroupCode
                    DirectDistributionTrans.StampNumber = SelectedGroceryList.StampNumber
                    DBHelper.Save(DirectDistributionTrans)
                    isFirstItem = False
                End If


                For Each SelectedDistributeFood As DistributeFood In SelectedGroceryList.DistributeFoods
                    ' Foods with zero or negative UnitPrice or Units are skipped and get no line
                    ' item, price total or inventory change.
                    If (SelectedDistributeFood.UnitPrice > 0 And SelectedDistributeFood.Units > 0) Then
                        DirectDistributionTransItem = New DirectDistributionTransItem()
                        ' Uses the header's DirectDistributionTransID as it stands after the
                        ' header's Save.
                        DirectDistributionTransItem.DirectDistributionTransID = DirectDistributionTrans.DirectDistributionTransID
                        LineItemSeq = LineItemSeq + 1
                        DirectDistributionTransItem.LineItemSeq = LineItemSeq
                        DirectDistributionTransItem.FoodInstrumentID = SelectedGroceryList.FoodinstrumentID
                        DirectDistributionTransItem.DistributionItemID = SelectedGroceryList.DistributionItemID
                        DirectDistributionTransItem.InventoryID = SelectedDistributeFood.InventoryID
                        DirectDistributionTransItem.InventoryQty = SelectedDistributeFood.Units
                        DirectDistributionTransItem.TotalWICEquivalentUnitsRDMD = SelectedDistributeFood.WICEquivalentPKGUnits
                        DirectDistributionTransItem.ShelfPrice = SelectedDistributeFood.UnitPrice
                        DBHelper.Save(DirectDistributionTransItem)
                        ' Example: 2 units at 3.50 add 7.00 to TotalPrice.
                        TotalPrice = TotalPrice + (SelectedDistributeFood.UnitPrice * SelectedDistributeFood.Units)

                        'Deduct inventory.now
                        InventoryConsigned.InventoryId = SelectedDistributeFood.InventoryID
                        InventoryConsigned.InventoryLocationId = SelectedDistributeFood.InventoryLocationID
                        ' The same InventoryConsigned object is reused for every food: its keys
                        ' are set, its current record loaded, Units subtracted from Quantity and
                        ' the result saved. Example: Quantity 10 and Units 2 leave 8.
                        DBHelper.Load(InventoryConsigned)
                        InventoryConsigned.Quantity = InventoryConsigned.Quantity - SelectedDistributeFood.Units
                        DBHelper.Save(InventoryConsigned)

                    End If
                Next
            Next

            'Update Food Instrument 
            If LineItemSeq > 0 Then
                ' Runs only when at least one line item was written; the food instrument ID comes
                ' from the last saved item, and TotalPrice is converted to Double and added to
                ' PaidAmount.
                FoodInstrument.FoodinstrumentId = DirectDistributionTransItem.FoodInstrumentID
                DBHelper.Load(FoodInstrument)
                FoodInstrument.PaidAmount = FoodInstrument.PaidAmount + Convert.ToDouble(TotalPrice)
                FoodInstrument.IssuedCode = "P" 'Paid
                FoodInstrument.PaidDate = System.DateTime.Today 'Paid
                DBHelper.Save(FoodInstrument)
            End If

            ' With an empty collection no header, item or payment is written and the transaction
            ' is committed with nothing in it.
            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Undoes every save since BeginTrans, inventory deductions included, before the
            ' exception is rethrown.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            oGroceryManager = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Returns past distributions of one distribution item for a serial number, one
    ''' DistributionHistoryItem per row with date, units, prices and distributed quantity.
    ''' </summary>
    Public Function GetDistributionHistory(ByVal SerialNo As String, ByVal DistributionItemID As Integer) As DistributionHistoryItems
        Dim DistributionHistoryItems As New DistributionHistoryItems()
        Try
            Dim SqlString As String = DBHelper.ExecuteScalar("select SQLTEXT from V_DIRECTDIST_VIEW_DIST_HISTORY")
            SqlString = SqlString.Replace("SELECTEDSERIALNO", SqlSafe(SerialNo))
            ' DistributionItemID goes into the SQL as unquoted number text in place of
            ' SELECTEDDISTID.
            SqlString = SqlString.Replace("SELECTEDDISTID", DistributionItemID)

            Dim ds As DataSet = DBHelper.ExecuteDataSet(SqlString)
            Dim table As DataTable = ds.Tables(0)
            For Each dr As DataRow In table.Rows
                Dim oDistributionHistoryItem As New DistributionHistoryItem()
                oDistributionHistoryItem.BrandFoodItem = dr("BrandFoodItem")
                oDistributionHistoryItem.DistributionDate = dr("DistributionDate")
                oDistributionHistoryItem.Units = dr("NumberUnits")
                oDistributionHistoryItem.UnitPrice = dr("UnitPrice")
                oDistributionHistoryItem.DistQty = dr("DistQty")
                oDistributionHistoryItem.TotalPrice = dr("TotalPrice")
                If oDistributionHistoryItem IsNot Nothing Then DistributionHistoryItems.Add(oDistributionHistoryItem)

            Next
            Return DistributionHistoryItems
        Catch Ex As Exception
            Throw Ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Builds a two-level grocery list: one GroceryListDetail per run of consecutive rows sharing
    ''' DistributionItemDetail, each holding a DistributeFood for every non-empty
    ''' BrandFoodItemDetail in that run.
    ''' </summary>
    Public Function GetGroceryListDetail(ByVal SerialNo As String) As GroceryListDetails
        Dim GroceryListDetails As New GroceryListDetails()
        Dim oDistributeFood As New DistributeFoods()
        Try
            Dim SqlString As String = DBHelper.ExecuteScalar("select SQLTEXT from V_DIRECTDIST_GROCERY_LIST_DETAIL")
            SqlString = SqlString.Replace("SELECTEDSERIALNO", SqlSafe(SerialNo))

            Dim ds As DataSet = DBHelper.ExecuteDataSet(SqlString)
            Dim table As DataTable = ds.Tables(0)
            Dim oDistributeFood2 As DistributeFood
            Dim LastDistItemDetail As String = String.Empty
            Dim oGroceryListDetail As New GroceryListDetail()
            For Each dr As DataRow In table.Rows
                ' A new group starts whenever DistributionItemDetail differs from the previous
                ' row, so the query must return each item's rows together; a value that comes back
                ' later starts a second group. Example: rows (A,x), (A,y), (B,empty) give group A
                ' with foods x and y and group B with none.
                If LastDistItemDetail <> dr("DistributionItemDetail") Then
                    oGroceryListDetail = New GroceryListDetail()
                    oGroceryListDetail.GrocerySummaryDetail = dr("GrocerySummaryDetail")
                    oGroceryListDetail.DistributionItemDetail = dr("DistributionItemDetail")
                    oGroceryListDetail.DistributionItemID = dr("DistributionItemID")
                    If oGroceryListDetail IsNot Nothing Then GroceryListDetails.Add(oGroceryListDetail)

                    LastDistItemDetail = dr("DistributionItemDetail")
                End If

                If LastDistItemDetail = dr("DistributionItemDetail") AndAlso dr("BrandFoodItemDetail") <> "" Then
                    oDistributeFood2 = New DistributeFood()
                    oDistributeFood2.BrandFoodItemDetail = dr("BrandFoodItemDetail")
                    If oDistributeFood2 IsNot Nothing Then oGroceryListDetail.DistributeFoods.Add(oDistributeFood2)
                End If

            Next
            Return GroceryListDetails
        Catch Ex As Exception
            Throw Ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the receipt lines for a serial number in query order, one GroceryListReceipt per row
    ''' with no grouping.
    ''' </summary>
    Public Function GetGroceryListReceipts(ByVal SerialNo As String) As GroceryListReceipts
        Dim GroceryListReceipts As New GroceryListReceipts()
        Try
            Dim SqlString As String = DBHelper.ExecuteScalar("select SQLTEXT from V_DIRECTDIST_GROCERY_LIST_RECEIPT")
            SqlString = SqlString.Replace("SELECTEDSERIALNO", SqlSafe(SerialNo))

            Dim ds As DataSet = DBHelper.ExecuteDataSet(SqlString)
            Dim table As DataTable = ds.Tables(0)
            For Each dr As DataRow In table.Rows
                Dim oGroceryListReceipt As New GroceryListReceipt()
                oGroceryListReceipt.ParticipantInfo = dr("ParticipantInfo")
                oGroceryListReceipt.GrocerySummaryDetail = dr("GrocerySummaryDetail")
                oGroceryListReceipt.DistributionItemDetail = dr("DistributionItemDetail")
                oGroceryListReceipt.BrandFoodItemDetail = dr("BrandFoodItemDetail")
                oGroceryListReceipt.TotalLine = dr("TotalLine")
                If oGroceryListReceipt IsNot Nothing Then GroceryListReceipts.Add(oGroceryListReceipt)

            Next
            Return GroceryListReceipts
        Catch Ex As Exception
            Throw Ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#Region " Held Reciepts "
    Public Function GetHeldReciepts() As RedeemedHeldReciepts
        Dim RedeemedHeldReciepts As New RedeemedHeldReciepts()
        Try

            ' Fills the collection through the data access search using the held-receipt mapping
            ' set.
            DBHelper.Search(Mapping.RedeemedHeldRecieptMapping.GetMappings(), RedeemedHeldReciepts)
            Return RedeemedHeldReciepts
        Catch Ex As Exception
            Throw Ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the whole collection in one DBHelper.Save call and returns the same instance; a
    ''' Nothing argument is returned as Nothing without touching the database.
    ''' </summary>
    Public Function SaveHeldReciepts(ByVal HeldReciepts As RedeemedHeldReciepts) As RedeemedHeldReciepts
        Try
            If Not HeldReciepts Is Nothing Then
                DBHelper.Save(HeldReciepts)
            End If
            Return HeldReciepts
        Catch Ex As Exception
            Throw Ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes one held receipt through DBHelper.Delete; any error is rethrown after the connection
    ''' handling in Finally.
    ''' </summary>
    Public Sub DeleteHeldReciept(ByVal RedeemedHeldReciept As RedeemedHeldReciept)
        Try
            DBHelper.Delete(RedeemedHeldReciept)
        Catch Ex As Exception
            Throw Ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region

End Class
