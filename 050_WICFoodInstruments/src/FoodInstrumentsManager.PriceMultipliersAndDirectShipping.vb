' Stores vendor food price multipliers, food item definitions with their default food items, and
' voided food instruments, and reads back multiplier checks, valid base food category limits,
' same-day issuance, direct-shipped items, shipment notifications and whole food instrument sets.
' Every method works through the shared DBHelper connection and transaction: a command is attached
' to the open transaction when one exists, a failure rolls that transaction back and rethrows, and
' the connection is closed in Finally only when no transaction is still pending. This lets a
' caller wrap several of these calls in one outer transaction. SaveFoodItemInfo is the exception,
' since it always opens and commits its own transaction, and GetValidBaseFoodCategoryLimits closes
' the connection without checking for one.
Option Strict Off

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports Wic.LocalCache
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class FoodInstrumentsManager
    Inherits BusinessManagerBase

#Region "Save"

    ''' <summary>
    ''' Picks a save mode from the first row only: a non-empty DistributionItemId wins over UPCCode,
    ''' a key of "-1" means delete active records, and any other value sends the whole dataset as
    ''' XML for the stored procedure to read. If there are no rows, or both keys are empty, the
    ''' procedure is called with no parameters at all. The dataset is returned as passed in.
    ''' </summary>
    Public Function SaveVendorDistPriceMultiplier(ByVal dsPriceMultiplier As dsDistFoodPriceMultiplier) As dsDistFoodPriceMultiplier

        Dim cmSaveMultiplier As SqlCommand = Nothing
        Dim vDeleteActiveRows As Boolean
        Dim vColumnPattern As String
        Dim vColumnDeclaration As String
        Try

            Dim vUsePriceSurveyByDistributionItem As Boolean = False
            Dim vUsePriceSurveyByUPC As Boolean = False
            Dim vDistributionItemId As String
            Dim vUPCCode As String
            Dim vXml As String
            Dim vRowPattern As String
            vDeleteActiveRows = False
            vXml = Nothing
            vRowPattern = Nothing
            vColumnPattern = Nothing
            vColumnDeclaration = Nothing

            If (dsPriceMultiplier.FoodPriceMultiplier.Rows.Count > 0) Then
                ' Concatenating with "" turns Nothing into an empty string, so the IsNullOrEmpty
                ' tests below treat a missing key and a blank key the same way.
                vDistributionItemId = "" & dsPriceMultiplier.FoodPriceMultiplier(0).DistributionItemId
                vUPCCode = "" & dsPriceMultiplier.FoodPriceMultiplier(0).UPCCode

                ' Example: DistributionItemId "12" with UPCCode "0001" takes this branch and
                ' ignores the UPC, while an empty DistributionItemId with UPCCode "-1" falls
                ' through to the UPC branch in delete mode.
                If (Not String.IsNullOrEmpty(vDistributionItemId)) Then
                    vUsePriceSurveyByDistributionItem = True
                    If (vDistributionItemId = "-1") Then
                        vDeleteActiveRows = True
                    Else
                        'Generate the XML string & XML Template
                        dsPriceMultiplier.Namespace = Nothing
                        vXml = dsPriceMultiplier.GetXml()
                        ' The row pattern is "/" + DataSetName + "/" + TableName, the element path
                        ' of each row in the XML from GetXml.
                        vRowPattern = "/" & dsPriceMultiplier.DataSetName & "/" & dsPriceMultiplier.FoodPriceMultiplier.TableName
                        With dsPriceMultiplier.FoodPriceMultiplier
                            ' The column list and the type declaration below must name the same
                            ' columns in the same order, because each name is paired with a SQL
                            ' type by position.
                            vColumnPattern = .DistributionItemIdColumn.ColumnName & "," _
                            & .ChildDistributionItemIdColumn.ColumnName & "," _
                            & .MultiplierColumn.ColumnName & "," _
                            & .UserIdColumn.ColumnName
                            ' Both IDs are declared as whole numbers, NUMERIC(38, 0), and the
                            ' multiplier keeps 17 decimal places.
                            vColumnDeclaration = .DistributionItemIdColumn.ColumnName & " NUMERIC(38, 0)," _
                            & .ChildDistributionItemIdColumn.ColumnName & " NUMERIC(38, 0)," _
                            & .MultiplierColumn.ColumnName & " NUMERIC(38, 17)," _
                            & .UserIdColumn.ColumnName & " VARCHAR(50)"
                        End With
                    End If
                ElseIf (Not String.IsNullOrEmpty(vUPCCode)) Then
                    vUsePriceSurveyByUPC = True
                    If (vUPCCode = "-1") Then
                        vDeleteActiveRows = True
                    Else
                        'Generate the XML string & XML Template
                        dsPriceMultiplier.Namespace = Nothing
                        vXml = dsPriceMultiplier.GetXml()
                        vRowPattern = "/" & dsPriceMultiplier.DataSetName & "/" & dsPriceMultiplier.FoodPriceMultiplier.TableName
                        With dsPriceMultiplier.FoodPriceMultiplier
                            ' The UPC mode also sends StateCode and declares it as VARCHAR(2). UPC
                            ' codes are declared as text, not numbers.
                            vColumnPattern = .UPCCodeColumn.ColumnName & "," _
                            & .ChildUPCCodeColumn.ColumnName & "," _
                            & .MultiplierColumn.ColumnName & "," _
                            & .UserIdColumn.ColumnName & "," _
                            & .StateCodeColumn.ColumnName
                            vColumnDeclaration = .UPCCodeColumn.ColumnName & " VARCHAR(50)," _
                            & .ChildUPCCodeColumn.ColumnName & " VARCHAR(50)," _
                            & .MultiplierColumn.ColumnName & " NUMERIC(38, 17)," _
                            & .UserIdColumn.ColumnName & " VARCHAR(50)," _
                            & .StateCodeColumn.ColumnName & " VARCHAR(2)"
                        End With
                    End If
                End If
            End If

            cmSaveMultiplier = New SqlCommand("dbo.uspVendorFoodPriceSaveMultipliers")
            cmSaveMultiplier.CommandType = CommandType.StoredProcedure

            If (vUsePriceSurveyByDistributionItem) Then
                ' In VB True is -1, so True And 1 is 1 and CByte gives 1. The flag parameters are
                ' only added when true and are otherwise left to the procedure's defaults.
                cmSaveMultiplier.Parameters.Add("@pUsePriceSurveyByDistributionItem", SqlDbType.Bit).Value = CByte(vUsePriceSurveyByDistributionItem And 1)
            End If
            If (vUsePriceSurveyByUPC) Then
                cmSaveMultiplier.Parameters.Add("@pUsePriceSurveyByUPC", SqlDbType.Bit).Value = CByte(vUsePriceSurveyByUPC And 1)
            End If
            ' Delete mode sends only the flags. XML, row pattern and column parameters are each
            ' added only when non-empty, so the no-row case sends none of them.
            If (vDeleteActiveRows) Then
                cmSaveMultiplier.Parameters.Add("@pDeleteActiveRecords", SqlDbType.Bit).Value = CByte(vDeleteActiveRows And 1)
            Else
                If (Not String.IsNullOrEmpty(vXml)) Then
                    cmSaveMultiplier.Parameters.Add("@pXml", SqlDbType.VarChar).Value = vXml
                End If
                If (Not String.IsNullOrEmpty(vRowPattern)) Then
                    cmSaveMultiplier.Parameters.Add("@pRowPattern", SqlDbType.VarChar).Value = vRowPattern
                End If
                If (Not String.IsNullOrEmpty(vColumnPattern)) Then
                    cmSaveMultiplier.Parameters.Add("@pColumnPattern", SqlDbType.VarChar).Value = vColumnPattern
                End If
                If (Not String.IsNullOrEmpty(vColumnDeclaration)) Then
                    cmSaveMultiplier.Parameters.Add("@pColumnDeclaration", SqlDbType.VarChar).Value = vColumnDeclaration
                End If
            End If

            ' With no outer transaction the method begins and commits its own. Otherwise it joins
            ' the caller's transaction and leaves the commit to the caller.
            If Not DBHelper.inTransaction Then
                cmSaveMultiplier.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(cmSaveMultiplier, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()
            Else
                cmSaveMultiplier.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(cmSaveMultiplier, DBHelper.DatabaseConnection)
            End If
        Catch ex As Exception
            ' This rolls back whatever transaction is active, including one opened by the caller.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' A connection belonging to a pending outer transaction is left open so later calls
            ' can keep using it.
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If cmSaveMultiplier IsNot Nothing Then cmSaveMultiplier.Dispose()
        End Try
        Return dsPriceMultiplier
    End Function

    ''' <summary>
    ''' Blocks inactivation of an item that still belongs to a food package. It then saves the item,
    ''' its formula, its purchase sizes and its default food items in one transaction, and returns
    ''' the same FoodItemInfo with the saved objects swapped in.
    ''' </summary>
    Public Function SaveFoodItemInfo(ByVal foodItemInfo As FoodItemInfo) As FoodItemInfo

        Try
            ' This check runs before BeginTrans. Its exception goes to the Catch, which rolls back
            ' only if some transaction is already active.
            If (foodItemInfo.FoodItem.IsActive = False) Then
                Dim ds As New DataSet

                ' Each distinct package description is written on its own line in the message
                ' after the explanatory sentence.
                ds = DBHelper.ExecuteDataSet("select DISTINCT FP.DESCRIPTION FROM FOODPACKAGE FP INNER JOIN FOODPACKAGEITEM FPI ON FP.FOODPACKAGEID=FPI.FOODPACKAGEID WHERE FPI.FOODITEMID=" & foodItemInfo.FoodItem.FoodItemId)
                If ds IsNot Nothing Then
                    If ds.Tables IsNot Nothing Then
                        If ds.Tables.Count > 0 Then
                            If ds.Tables(0).Rows.Count > 0 Then
                                Dim messageText As New StringBuilder
                                messageText.Append("The food item, ")
                                messageText.Append(foodItemInfo.FoodItem.Description)
                                messageText.Append(", cannot be inactivated because it is included in at least one default food package. Please remove the food item from the following default food package(s) before attempting to inactivate it:")
                                messageText.Append(vbCrLf)

                                For Each dr As DataRow In ds.Tables(0).Rows
                                    messageText.Append(dr(0))
                                    messageText.Append(vbCrLf)
                                Next

                                Throw New Exception(messageText.ToString)
                            End If
                        End If
                    End If
                End If
            End If

            Dim vMaxFoodItemSortOrder As Integer

            ' Every save from here to CommitTrans shares this transaction, so a failure at any
            ' step undoes the item, formula, purchase size and default food item changes together.
            DBHelper.BeginTrans()
            With foodItemInfo

                'FoodItem
                If (Not .FoodItem Is Nothing) Then
                    If (.FoodItem.IsNew() Or .FoodItem.PropertyValuesHaveChanged()) Then

                        ' A new or changed item is placed last in its base food category. For
                        ' example, a current maximum of 4 gives sort order 5, and an empty
                        ' category gives 0 + 1 = 1. Existing items that changed are moved to the
                        ' end as well.
                        vMaxFoodItemSortOrder = GetMaxFoodItemSortOrder(.FoodItem.BaseFoodCategoryId)
                        .FoodItem.SortOrder = vMaxFoodItemSortOrder + 1


                        ' The FoodItemId used by the formula, purchase sizes and default food
                        ' items below is read from the object returned here.
                        .FoodItem = SaveFoodItem(.FoodItem)
                    End If

                End If

                'FormulaClassifications
                If (Not foodItemInfo.FoodItemFormula Is Nothing) Then
                    ' In VB a Nothing string compares equal to String.Empty, so the formula is
                    ' skipped whether Classification is Nothing or blank.
                    If (foodItemInfo.FoodItemFormula.Classification <> String.Empty) Then
                        If (.FoodItemFormula.IsNew() Or .FoodItemFormula.PropertyValuesHaveChanged()) Then

                            ' FoodItem must be set at this point, since its ID is copied onto the
                            ' formula.
                            .FoodItemFormula.FoodItemId = .FoodItem.FoodItemId
                            .FoodItemFormula = SaveFoodItemFormula(.FoodItemFormula)
                        End If
                    End If
                End If
                'ItemPurchaseSizes
                If (Not foodItemInfo.ItemPurchaseSizes Is Nothing) Then
                    ' Every purchase size gets the parent ID before they are all saved in one
                    ' call.
                    For Each purchase As ItemPurchaseSize In .ItemPurchaseSizes
                        purchase.FoodItemId = .FoodItem.FoodItemId
                    Next
                    .ItemPurchaseSizes = SaveItemPurchaseSizes(.ItemPurchaseSizes)
                End If
            End With

            ' The three filters are built once and reused. The loop overwrites their values by
            ' position, so the order of these Add calls fixes which value goes into Item(0),
            ' Item(1) and Item(2).
            Dim defaultFoodItemFilters As Filters = New Filters
            Dim matchingDefaultFoodItems As DefaultFoodItems = New DefaultFoodItems

            defaultFoodItemFilters.Add(New Filter("BaseFoodCategoryId", OperatorType.Like, ""), ComparerType.And)
            defaultFoodItemFilters.Add(New Filter("WicStatusCode", OperatorType.Like, ""), ComparerType.And)
            defaultFoodItemFilters.Add(New Filter("AgeCategoryId", OperatorType.Like, ""), ComparerType.And)

            For Each currentDefaultFoodItem As DefaultFoodItem In foodItemInfo.DefaultFoodItems
                defaultFoodItemFilters.Item(0).Value = currentDefaultFoodItem.BaseFoodCategoryId
                defaultFoodItemFilters.Item(1).Value = currentDefaultFoodItem.WicStatusCode
                defaultFoodItemFilters.Item(2).Value = currentDefaultFoodItem.AgeCategoryId

                DBHelper.Search(WIC.FoodInstruments.Mapping.DefaultFoodItemMapping.GetMappings, matchingDefaultFoodItems, defaultFoodItemFilters)

                If matchingDefaultFoodItems.Count > 0 Then
                    For Each dfi As DefaultFoodItem In matchingDefaultFoodItems
                        ' Matching records with the same category, status and age category that
                        ' run into the new effective date are cut off the day before it. For
                        ' effective day D, an expiration on or after D becomes D minus one day.
                        ' Each match is saved, changed or not.
                        If dfi.ExpirationDate >= currentDefaultFoodItem.EffectiveDate Then
                            dfi.ExpirationDate = currentDefaultFoodItem.EffectiveDate.Subtract(New TimeSpan(1, 0, 0, 0))
                        End If

                        DBHelper.Save(dfi)
                    Next
                End If

                ' Only new default food items are linked to the food item. Existing ones keep
                ' their FoodItemId.
                If currentDefaultFoodItem.IsNew Then
                    currentDefaultFoodItem.FoodItemId = foodItemInfo.FoodItem.FoodItemId
                End If

                ' A not-allowed entry expires today. Otherwise it expires 7300 days after its
                ' effective date.
                If currentDefaultFoodItem.IsNotAllowed = True Then
                    currentDefaultFoodItem.ExpirationDate = Date.Today
                Else
                    ' Default food items expire 7300 days (365 * 20) after the effective date
                    currentDefaultFoodItem.ExpirationDate = currentDefaultFoodItem.EffectiveDate.Add(New TimeSpan(7300, 0, 0, 0))
                End If

                DBHelper.Save(currentDefaultFoodItem)
            Next

            DBHelper.CommitTrans()
            Return foodItemInfo
        Catch ex As Exception
            If (DBHelper.inTransaction) Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' This runs after the commit or the rollback, so inTransaction is normally false and
            ' the connection is closed.
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region

#Region " Nutrition Explorer "
    ''' <summary>
    ''' Sends the primary and secondary distribution item ID lists as strings and leaves out each
    ''' one that is empty. It returns the procedure's result, or Nothing when no DataSet comes back.
    ''' </summary>
    Public Function CheckVendorFoodPriceMultipliers(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String) As DataSet
        Dim cmGet As SqlCommand = Nothing
        Try
            cmGet = New SqlCommand("dbo.uspVendorFoodPriceCheckMultipliers")
            cmGet.CommandType = CommandType.StoredProcedure
            If (Not String.IsNullOrEmpty(pPrimaryDistributionItemIDs)) Then
                cmGet.Parameters.Add("@pPrimaryDistributionItemIDs", SqlDbType.VarChar).Value = pPrimaryDistributionItemIDs
            End If
            If (Not String.IsNullOrEmpty(pSecondaryDistributionItemIDs)) Then
                cmGet.Parameters.Add("@pSecondaryDistributionItemIDs", SqlDbType.VarChar).Value = pSecondaryDistributionItemIDs
            End If

            Dim ds As DataSet = Nothing
            ' The command is attached to the shared transaction only when one is active, so the
            ' read sees that transaction's uncommitted work.
            If Not DBHelper.inTransaction Then
                ds = DBUtil.ExecuteDataSet(cmGet, DBHelper.DatabaseConnection)
            Else
                cmGet.Transaction = DBHelper.Transaction
                ds = DBUtil.ExecuteDataSet(cmGet, DBHelper.DatabaseConnection)
            End If
            If (Not ds Is Nothing) Then
                ' Renaming the dataset to "Results" and the first table to "Result", with no
                ' namespace, gives the result fixed names whatever the procedure returns.
                ds.DataSetName = "Results"
                ds.Namespace = Nothing
                If (ds.Tables.Count > 0) Then
                    ds.Tables(0).TableName = "Result"
                End If
                Return ds
            End If

        Catch ex As Exception
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If cmGet IsNot Nothing Then cmGet.Dispose()
        End Try
        ' This is reached only when the procedure produced no DataSet.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the distinct IDs of base food categories with Active = 'Y' in a new DataSet. The
    ''' result is an empty DataSet, not Nothing, when none match.
    ''' </summary>
    Public Function GetValidBaseFoodCategoryLimits() As DataSet
        Dim ds As New DataSet
        Try
            Dim selectQuery As String = "select distinct bcl.BASEFOODCATEGORYID from BaseFoodCategoryLimits bcl  " & vbCrLf & _
                    "where  Active = 'Y' " & vbCrLf

            Using command As New SqlCommand(selectQuery, DBHelper.DatabaseConnection)
                Using adapter As New SqlDataAdapter(command)
                    adapter.SelectCommand = command
                    adapter.Fill(ds)
                End Using
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed here without checking inTransaction, so a pending outer
            ' transaction's connection is closed too.
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return ds
    End Function

#End Region

#Region "Check/Voucher on the same day"

    ''' <summary>
    ''' Counts sets whose ISSUEDDATE equals today's date, formatted with ToShortDateString for the
    ''' current culture. Quotes in statewicid are doubled before it is put into the SQL text. Any
    ''' count above zero returns True.
    ''' </summary>
    Public Function HasChecksIssuedToday(ByVal statewicid As String) As Boolean
        Try
            Dim issuedcount As Integer = CInt(DBHelper.ExecuteScalar("select count(*) from foodinstrumentset where ISSUEDDATE='" & DateTime.Today.ToShortDateString() & "' and statewicid='" & Replace(statewicid, "'", "''") & "'"))
            If issuedcount > 0 Then
                Return True
            End If

            Return False
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#End Region

    Public Function GetMaxFoodItemSortOrder(ByVal Basefoodcategoryid As String) As Integer
        Try
            Dim vMaxSortOrder As Integer = 0
            ' COALESCE turns an empty category into 0, so callers adding 1 start at sort order 1.
            vMaxSortOrder = CInt(DBHelper.ExecuteScalar("select coalesce(max(sortorder),0) from fooditem where basefoodcategoryid='" & Replace(Basefoodcategoryid, "'", "''") & "'"))
            Return vMaxSortOrder
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Each criterion that is given adds one AND filter, and a blank or missing one is left out.
    ''' The row limit is set to the business maximum for this search only, and the connection is
    ''' closed afterwards unless a transaction is pending.
    ''' </summary>
    Public Function SearchDirectShippedItems(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As DateTime, ByVal issueTo As DateTime, ByVal paidFrom As DateTime, ByVal paidTo As DateTime, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean) As DirectShippedItems
        Dim searchFilters As Filters = New Filters
        Dim shippedItems As DirectShippedItems
        shippedItems = New DirectShippedItems
        Try
            ' Trim of Nothing yields an empty string in VB, so a Nothing or all-space ID adds no
            ' filter.
            If Trim(stateWICID).Length > 0 Then
                searchFilters.Add(New Filter("StateWicId", OperatorType.Like, stateWICID), ComparerType.And)
            End If
            If Trim(householdID).Length > 0 Then
                searchFilters.Add(New Filter("HouseholdID", OperatorType.Like, householdID), ComparerType.And)
            End If
            If Trim(benefitNumber).Length > 0 Then
                searchFilters.Add(New Filter("BenefitNumber", OperatorType.Like, benefitNumber), ComparerType.And)
            End If
            ' For a DateTime, Nothing is DateTime.MinValue, so both tests check the same thing and
            ' an unset date means MinValue.
            If issueFrom <> DateTime.MinValue AndAlso issueFrom <> Nothing Then
                searchFilters.Add(New Filter("IssuedDate", OperatorType.GreaterThanOrEqual, issueFrom), ComparerType.And)
            End If
            If issueTo <> DateTime.MinValue AndAlso issueTo <> Nothing Then
                searchFilters.Add(New Filter("IssuedDate", OperatorType.LessThanOrEqual, issueTo), ComparerType.And)
            End If
            If paidFrom <> DateTime.MinValue AndAlso paidFrom <> Nothing Then
                searchFilters.Add(New Filter("PaidDate", OperatorType.GreaterThanOrEqual, paidFrom), ComparerType.And)
            End If
            If paidTo <> DateTime.MinValue AndAlso paidTo <> Nothing Then
                searchFilters.Add(New Filter("PaidDate", OperatorType.LessThanOrEqual, paidTo), ComparerType.And)
            End If
            ' With no paid date range and includeNullPaidDate False, only items that have a
            ' PaidDate are returned.
            If (paidFrom = DateTime.MinValue OrElse paidFrom = Nothing) And (paidTo = DateTime.MinValue OrElse paidTo = Nothing) AndAlso Not includeNullPaidDate Then
                searchFilters.Add(New Filter("PaidDate", OperatorType.IsNotNull), ComparerType.And)
            End If
            ' Zero or a negative distribution item ID means no filter on that field.
            If foodDistributionItemID > 0 Then
                searchFilters.Add(New Filter("DistributionItemID", OperatorType.Like, foodDistributionItemID), ComparerType.And)
            End If
            ' When set, only items whose PaidAmount matches 0 are returned.
            If onlyShowZeroPaidAmount Then
                searchFilters.Add(New Filter("PaidAmount", OperatorType.Like, 0), ComparerType.And)
            End If

            ' The shared row limit is saved, replaced for this search, and restored in the inner
            ' Finally. Any error while restoring is swallowed so it cannot replace an exception
            ' from the search.
            Dim previousRowsToReturn As Long = DBHelper.RowstoReturn
            Try
                DBHelper.RowstoReturn = BusinessRules.GetMaxSearchRowsAllowed()
                DBHelper.Search(WIC.FoodInstruments.Mapping.DirectShippedItemMapping.GetMappings(), shippedItems, searchFilters)
            Finally
                Try
                    DBHelper.RowstoReturn = previousRowsToReturn
                Catch exRestore As Exception
                End Try
            End Try
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return shippedItems
    End Function

    ''' <summary>
    ''' Lists direct shipment order notifications, optionally for one serial number. The select
    ''' column list is built from the DirectShipmentNotificationItem type, and the dataset and first
    ''' table are renamed after the collection and item type names.
    ''' </summary>
    Public Function GetDirectShipmentOrderNotifications(Optional ByVal pSerialNumber As String = Nothing) As DataSet
        Dim ds As DataSet = Nothing
        Try
            Using cmGet As New SqlCommand("dbo.uspDirectShipmentGetOrderNotifications")
                cmGet.CommandType = CommandType.StoredProcedure
                If (Not String.IsNullOrEmpty(pSerialNumber)) Then
                    cmGet.Parameters.Add("@pSerialNumber", SqlDbType.VarChar).Value = pSerialNumber
                End If
                cmGet.Parameters.Add("@pViewSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetXmlSelectColumns(GetType(DirectShipmentNotificationItem), Nothing, "", "")
                If DBHelper.inTransaction Then
                    cmGet.Transaction = DBHelper.Transaction
                    ds = DBUtil.ExecuteDataSet(cmGet, DBHelper.DatabaseConnection)
                Else
                    ds = DBUtil.ExecuteDataSet(cmGet, DBHelper.DatabaseConnection)
                End If
                If ds IsNot Nothing Then
                    ds.DataSetName = GetType(DirectShipmentNotificationItems).Name
                    If ds.Tables.Count > 0 Then
                        ds.Tables(0).TableName = GetType(DirectShipmentNotificationItem).Name
                    End If
                End If
            End Using
        Catch ex As Exception
            ' Rollback and close go through DBUtil with the shared helper. The bare Throw rethrows
            ' the original exception with its stack trace.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Loads the set by its ID, searches all instruments in that set, and loads each instrument's
    ''' items with one separate call per instrument. FoodInstruments is assigned only when at least
    ''' one instrument is found.
    ''' </summary>
    Public Function GetFISet(ByVal foodinstrumentsetid As Integer) As FoodInstrumentSet
        Dim fiFilters As Filters = New Filters
        Try
            Dim fiSet As FoodInstrumentSet
            Dim fiList As FoodInstruments

            fiSet = New FoodInstrumentSet
            fiSet.FoodInstrumentSetID = foodinstrumentsetid
            DBHelper.Load(CType(fiSet, DRALENIA.BPDS.BusinessObject))

            fiList = New FoodInstruments
            fiFilters.Add(New Filter("FoodinstrumentSetId", OperatorType.Like, fiSet.FoodInstrumentSetID), ComparerType.And)
            DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentMapping.GetMappings(), fiList, fiFilters)
            If fiList.Count > 0 Then
                For Each fi As FoodInstrument In fiList
                    fi.FoodInstrumentItems = GetFoodInstrumentItems(fi.FoodinstrumentId)
                Next
                fiSet.FoodInstruments = fiList
            End If
            Return fiSet
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            fiFilters = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Splits the comma-separated IDs without trimming, so "1, 2" looks up "1" and " 2". Each
    ''' instrument is loaded, stamped with the void date and reason, and saved on its own. No
    ''' transaction is opened here, so saves that finish before a failure stay unless the caller's
    ''' transaction is rolled back.
    ''' </summary>
    Public Sub VoidFoodInstruments(ByVal foodInstrumentIDs As String, ByVal voidDate As DateTime, ByVal reasonCode As String)
        Try
            Dim ids As String()
            Dim fi As FoodInstrument
            ids = foodInstrumentIDs.Split(","c)
            For Each id As String In ids
                fi = GetFoodInstrumentEbt(id)
                fi.VoidedDate = voidDate
                fi.VoIdReason = reasonCode
                DBHelper.Save(fi)
            Next
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

End Class
